''' <summary>
''' Writes one HTML page per season and an index page that links to those pages, reading seasons,
''' teams, games, goals, players and result fields through shared query objects. OutputSeasonToHtml
''' loads the season and then its team, and points the query objects at that season. It then calls
''' three private builders, each returning a StringBuilder of table markup, and writes their output
''' inside a common style block. It returns a clsIndexOutput record for each season. Callers collect
''' these records and pass them to OutputIndexFile, which sums the won, lost and tied counts.
''' Colours and the output directory must be set before any output call, because they are read when
''' the output is written.
''' </summary>
Public Class clsSeasonToFile
    Dim BackgroundColor As Drawing.Color
    Dim TextColor As Drawing.Color
    Dim HeadColor As Drawing.Color
    Dim HeadTextColor As Drawing.Color
    ''' <summary>
    ''' These query objects are shared by every method. OutputSeasonToHtml sets their Season_ID, and
    ''' the builders then set Game_ID or Player_ID on goal before each query, so the builders only
    ''' work after that setup has run.
    ''' </summary>
    Dim season As New clsSeasons
    Dim team As New clsTeams
    Dim game As New clsGames
    Dim goal As New clsGoals
    Dim player As New clsPlayers
    Dim util As New clsUtilityLib
    ''' <summary>
    ''' Joined to file names with a backslash and no check, so it should name an existing folder and
    ''' have no trailing separator.
    ''' </summary>
    Dim sOutDir As String
    ''' <summary>
    ''' Decides whether OutputGamesForSeason adds a Comments row under each game.
    ''' </summary>
    Dim bIncComments As Boolean
    Dim bIncIndex As Boolean

    Public Sub New()
        Try
            ' Default scheme: white page, black text, blue headings and header cells with white
            ' header text; the colour properties can replace each one.
            BackgroundColor = Drawing.Color.White
            TextColor = Drawing.Color.Black
            HeadColor = Drawing.Color.Blue
            HeadTextColor = Drawing.Color.White
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.New->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the page for one season and returns its name, file name and record for the index
    ''' page.
    ''' </summary>
    Public Function OutputSeasonToHtml(ByVal iSeasonID As Integer) As clsIndexOutput
        Dim tw As System.IO.StreamWriter = Nothing
        Try
            Dim sFileName As String = ""
            Dim sb, sbGoals, sbTeamsGoals As System.Text.StringBuilder
            Dim io As New clsIndexOutput
            Dim iWon, iLost, iTied As Integer
            iWon = 0 : iLost = 0 : iTied = 0

            sb = New System.Text.StringBuilder
            sbGoals = New System.Text.StringBuilder
            sbTeamsGoals = New System.Text.StringBuilder

            'Gather the season and team data
            season.Season_ID = iSeasonID
            ' Order matters: the season has to be loaded first because it supplies the Team_ID
            ' used to load the team.
            season.GetSeasonForSeasonID()
            ' Spaces become underscores, so a season named "Fall League" is written to
            ' Fall_League.html; the index links to this same name.
            sFileName = season.Season_Name.Replace(" ", "_") & ".html"
            team.Team_ID = season.Team_ID
            team.GetTeamForID()
            game.Season_ID = iSeasonID
            goal.Season_ID = iSeasonID
            player.Season_ID = iSeasonID
            ' A new StreamWriter on this path replaces any existing file with the same name.
            tw = New System.IO.StreamWriter(sOutDir & "\" & sFileName)
            tw.WriteLine("<html>")
            tw.WriteLine("<head><title>Season Results</title></head>")
            tw.WriteLine(AddHtmlStyles())
            tw.WriteLine("<body>")

            tw.WriteLine("<center><h1>" & team.Team_Name & "</h1></center>")
            tw.WriteLine("<center><h2>" & season.Season_Name & "</h2></center>")

            ' The game tables are built before the record table because they produce the won, lost
            ' and tied counts; their markup is held in sb and written last, below the summaries.
            sb = OutputGamesForSeason(bIncComments, iWon, iLost, iTied)
            tw.WriteLine("<center><table border='1'>")
            tw.WriteLine("<tr><th>Won</th><th>Lost</th><th>Tied</th></tr>")
            tw.WriteLine("<tr><strong><td>" & CStr(iWon) & "</td><td>" & CStr(iLost) & "</td><td>" & CStr(iTied) & "</td></strong></tr>")
            tw.WriteLine("</table></center>")
            tw.WriteLine("<br /><br />")

            sbTeamsGoals = OutputTeamGoalsByBreak()
            tw.WriteLine("<center>")
            tw.WriteLine(sbTeamsGoals.ToString)
            tw.WriteLine("</center>")
            tw.WriteLine("<br /><br />")

            sbGoals = OutputPlayerGoalsForSeason()
            tw.WriteLine("<center>")
            tw.WriteLine(sbGoals.ToString)
            tw.WriteLine("</center>")
            tw.WriteLine("<br /><br />")

            tw.WriteLine(sb.ToString)
            tw.WriteLine("<br /><br />")
            tw.WriteLine("</body>")
            tw.WriteLine("</html>")
            tw.Close()
            tw.Dispose()

            ' The counters were filled by reference inside OutputGamesForSeason, so they hold the
            ' totals for the whole season.
            io.SeasonName = season.Season_Name
            io.HtmlFile = sFileName
            io.Won = iWon
            io.Lost = iLost
            io.Tied = iTied
            Return io
        Catch ex As Exception
            ' A failure part way through still closes the file.
            If tw IsNot Nothing Then tw.Dispose()
            Throw New Exception("clsSeasonToFile.OutputSeasonToHtml->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns one table per game and adds one to exactly one of iWon, iLost or iTied for each
    ''' game. The counters are never reset here, so the caller must pass them in as zero.
    ''' </summary>
    Private Function OutputGamesForSeason(ByVal bIncComments As Boolean, ByRef iWon As Integer, ByRef iLost As Integer, ByRef iTied As Integer) As System.Text.StringBuilder
        Try
            Dim i, j, k, iColWidth As Integer
            Dim sBreak As String = "Half "
            Dim dt, dtGoals As DataTable
            Dim sGoals As String
            Dim iGoalVal, iFieldVal As Integer
            Dim sb As New System.Text.StringBuilder
            Dim iTotalGoals, iTotalOpp As Integer

            iGoalVal = 0 : iTotalGoals = 0

            ' A season with exactly 2 breaks gets "Half" headings; any other count, including 3 or
            ' 4, gets "Quarter".
            sBreak = IIf(season.Number_Of_Breaks = 2, "Half ", "Quarter ")

            ' Space is split between the label column, the break columns and the total column.
            ' With 2 breaks: 100 / 4 = 25. With 4 breaks: 100 / 6 = 16.67, which rounds to 17 when
            ' stored as an Integer.
            iColWidth = 100 / (season.Number_Of_Breaks + 2)

            dt = game.GetGamesForSeason

            ' Association index = 0 because the fields in the result_fields table and 
            'the goal table are one based, not zero based so the index = 0 will always be empty.

            ' dt will contain all of the games for a season
            'so I need to loop through them to get the goals.
            For i = 0 To dt.Rows.Count - 1
                ' Setting Game_ID on the shared goal object scopes the GetGoalsForGameAndBreak
                ' calls below to this game.
                goal.Game_ID = util.DsIntField(dt, i, "Game_ID", 0)
                sb.AppendLine("<table border='1' width='100%'>")
                ' The colspan is breaks + 2 so the title spans the label, break and total columns;
                ' 4 breaks give a colspan of 6.
                sb.AppendLine("<tr><th colspan='" & 2 + season.Number_Of_Breaks & "'>Game " & util.DsIntField(dt, i, "Game_Number", 0) & " - " & util.DsStrField(dt, i, "Game_Date", False, Nothing) & "</th></tr>")
                sb.AppendLine("<th width='" & iColWidth & "%'>&nbsp;</th>")

                For j = 1 To season.Number_Of_Breaks
                    sb.AppendLine("<th width='" & iColWidth & "%'>" & sBreak & j & "</th>")
                Next j
                sb.AppendLine("<th>Total</th></tr>")

                'The purpose of a break is to count the different times in a game.
                'Most sports break in the middle of the game, called Half or Quarters.
                'This procedure is supposed to be flexible enough to accommodate many different sports so the break 
                'varible can accommodate counting more than one number of goals, or whatever item is counted.
                'This would be for sports that have more than one score for the opposing team or their own team.
                iTotalGoals = 0
                sb.AppendLine("<tr><th>" & team.Team_Name & "</th>")
                ' The team row adds up Field_Value per break and lists each scorer. Two goal rows
                ' worth 1 and 2 give a cell of "3 - name (1), name (2)".
                For j = 1 To season.Number_Of_Breaks
                    iGoalVal = 0
                    sGoals = ""
                    dtGoals = goal.GetGoalsForGameAndBreak(True, j)
                    If dtGoals.Rows.Count > 0 Then
                        For k = 0 To dtGoals.Rows.Count - 1
                            If k > 0 Then sGoals = sGoals & ", "
                            iFieldVal = util.DsIntField(dtGoals, k, "Field_Value", 0)
                            sGoals = sGoals & util.DsStrField(dtGoals, k, "Player_Name", False, Nothing) & " (" & iFieldVal & ")"
                            iGoalVal = iGoalVal + iFieldVal
                        Next k
                    End If
                    ' When the break total is zero, the cell shows only the number and no scorer
                    ' list.
                    sb.AppendLine("<td><strong>" & iGoalVal & "</strong>" & IIf(iGoalVal > 0, " - " & sGoals, "") & "</td>")
                    iTotalGoals = iTotalGoals + iGoalVal
                Next j
                sb.AppendLine("<td><strong>" & iTotalGoals & "</strong></td></tr>")

                iTotalOpp = 0
                sb.AppendLine("<tr><th>" & util.DsStrField(dt, i, "Played_Against", False, Nothing) & "</th>")
                ' The opponent row only adds up the values, because it has no player names to
                ' list.
                For j = 1 To season.Number_Of_Breaks
                    iGoalVal = 0
                    dtGoals = goal.GetGoalsForGameAndBreak(False, j)
                    If dtGoals.Rows.Count > 0 Then
                        For k = 0 To dtGoals.Rows.Count - 1
                            iGoalVal = iGoalVal + util.DsIntField(dtGoals, k, "Field_Value", 0)
                        Next k
                    End If
                    sb.AppendLine("<td><strong>" & iGoalVal & "</strong></td>")
                    iTotalOpp = iTotalOpp + iGoalVal
                Next j
                sb.AppendLine("<td><strong>" & iTotalOpp & "</strong></td></tr>")

                If bIncComments = True Then
                    sb.AppendLine("<tr><th>Comments</th>")
                    ' Spans the break columns plus the total column, so 2 breaks give a colspan of
                    ' 3.
                    sb.AppendLine("<td colspan='" & season.Number_Of_Breaks + 1 & "'>" & util.DsStrField(dt, i, "Game_Results", False, Nothing) & "</td></tr>")
                End If
                sb.AppendLine("</table>")
                sb.AppendLine("<br /><br />")

                'Keep track of wins, losses and ties.
                If iTotalGoals > iTotalOpp Then
                    iWon = iWon + 1
                ElseIf iTotalGoals < iTotalOpp Then
                    iLost = iLost + 1
                Else
                    iTied = iTied + 1
                End If
            Next i

            Return sb
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputGamesForSeason->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds the player table: a goal count for each player, then one column for each result field
    ''' with that player's season count for the field.
    ''' </summary>
    Private Function OutputPlayerGoalsForSeason() As System.Text.StringBuilder
        Try
            Dim dt, dtfields As DataTable
            Dim rf As New clsResultFields
            Dim fr As New clsFieldResults
            Dim i, j, iTotalGoals, FieldCount As Integer
            Dim sbGoals As New System.Text.StringBuilder

            dt = player.GetPlayersForSeasonID(False)
            ' Each row returned here becomes both a header cell and a per-player count column, so
            ' the header and body loops use the same row order.
            dtfields = rf.GetResultFields(True, True)

            fr.Season_ID = season.Season_ID

            sbGoals.AppendLine("<table border='1'>")
            sbGoals.AppendLine("<tr><th>Player</th><th>Goals</th>")
            For j = 0 To dtfields.Rows.Count - 1
                sbGoals.AppendLine("<th>" & util.DsStrField(dtfields, j, "Field_Name", False, Nothing) & "</th>")
            Next j
            sbGoals.AppendLine("</tr>")

            For i = 0 To dt.Rows.Count - 1
                sbGoals.AppendLine("<tr><th>" & util.DsStrField(dt, i, "Player_Name", False, Nothing) & "</th>")
                goal.Player_ID = util.DsIntField(dt, i, "Player_ID", 0)
                ' Counts for the player just set on goal, within the Season_ID set by
                ' OutputSeasonToHtml.
                iTotalGoals = goal.GetGoalCountForSeasonIDAndPlayerID
                sbGoals.AppendLine("<td><strong>" & iTotalGoals & "</strong></td>")

                'Add the other results from the other result_fields
                fr.Player_ID = goal.Player_ID
                For j = 0 To dtfields.Rows.Count - 1
                    fr.Field_ID = util.DsIntField(dtfields, j, "Field_ID", 0)
                    FieldCount = fr.GetResultCountForSeasonPlayerAndFieldID
                    sbGoals.AppendLine("<td><strong>" & FieldCount & "</strong></td>")
                Next j
                sbGoals.AppendLine("</tr>")
            Next i
            sbGoals.AppendLine("</table>") 'sbGoals
            Return sbGoals
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputPlayerGoalsForSeason->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds the season-wide goal table with one row for the team and one for the opponent, each
    ''' showing a count per break and a total.
    ''' </summary>
    Private Function OutputTeamGoalsByBreak() As System.Text.StringBuilder
        Try
            Dim j, iBreakGoals, iTotalGoals As Integer
            Dim sBreak As String = "Half "
            Dim sb As New System.Text.StringBuilder
            iBreakGoals = 0
            iTotalGoals = 0

            sBreak = IIf(season.Number_Of_Breaks = 2, "Half ", "Quarter ")

            sb.AppendLine("<table border='1'>")
            sb.AppendLine("<tr><th colspan='" & season.Number_Of_Breaks + 2 & "'>Goals</th></tr>")
            sb.AppendLine("<tr><th>&nbsp;</th>")
            For j = 1 To season.Number_Of_Breaks
                sb.AppendLine("<th>" & sBreak & j & "</th>")
            Next j
            sb.AppendLine("<th>Totals</th></tr>")

            'Put in the Team's scores
            sb.AppendLine("<tr><th>" & team.Team_Name & "</th>")
            ' The True argument gives the team's counts for break j across the whole season; the
            ' opponent loop below passes False.
            For j = 1 To season.Number_Of_Breaks
                iBreakGoals = goal.GetGoalCountForSeasonAndBreak(j, True)
                sb.AppendLine("<td>" & iBreakGoals & "</td>")
                iTotalGoals = iTotalGoals + iBreakGoals
            Next j
            sb.AppendLine("<td><strong>" & iTotalGoals & "</strong></td></tr>")

            'Put in the opponents scores
            iTotalGoals = 0
            sb.AppendLine("<tr><th>Opponent</th>")
            For j = 1 To season.Number_Of_Breaks
                iBreakGoals = goal.GetGoalCountForSeasonAndBreak(j, False)
                sb.AppendLine("<td>" & iBreakGoals & "</td>")
                iTotalGoals = iTotalGoals + iBreakGoals
            Next j
            sb.AppendLine("<td><strong>" & iTotalGoals & "</strong></td></tr>")
            sb.AppendLine("</table>") 'sbTeamsGoals

            Return sb
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputTeamGoalsByBreak->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds the shared style block from the current colour fields, so a colour set after a page
    ''' has been written only affects later pages.
    ''' </summary>
    Private Function AddHtmlStyles() As String
        Try
            Dim sHtmlStyles As String = "<style type='text/css'>"
            sHtmlStyles = sHtmlStyles & "body { background-color:" & GetRGB_ColorVals(BackgroundColor) & "; } "
            sHtmlStyles = sHtmlStyles & "h1, h2, h3, h4, h5 { color:" & GetRGB_ColorVals(HeadColor) & "; } "
            sHtmlStyles = sHtmlStyles & "th { background-color:" & GetRGB_ColorVals(HeadColor) & "; color:" & GetRGB_ColorVals(HeadTextColor) & "; font-weight:bold; font-size:14px; font-family:Verdana, Sans-Serif; } "
            sHtmlStyles = sHtmlStyles & "td { background-color:" & GetRGB_ColorVals(BackgroundColor) & "; color:" & GetRGB_ColorVals(TextColor) & "; font-size:12px; font-family:Verdana, Sans-Serif; } "
            sHtmlStyles = sHtmlStyles & "</style>"
            Return sHtmlStyles
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.AddHtmlStyles->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Turns a colour into CSS function form; Color.Blue, for example, gives "rgb(0,0,255)".
    ''' </summary>
    Private Function GetRGB_ColorVals(ByVal myColor As System.Drawing.Color) As String
        Try
            Return "rgb(" & myColor.R & "," & myColor.G & "," & myColor.B & ")"
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.GetRGB_ColorVals->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Writes index.html with one row per clsIndexOutput in the list, linking each season to its
    ''' page, and a totals row under them.
    ''' </summary>
    Public Sub OutputIndexFile(ByVal saIndexOutput As System.Collections.ArrayList)
        Try
            Dim io As New clsIndexOutput
            Dim iTotalTied, iTotalWon, iTotalLost As Integer
            iTotalTied = 0 : iTotalWon = 0 : iTotalLost = 0
            ' The name is fixed, so each call replaces the index file written before it in the
            ' same folder.
            Dim tw As New System.IO.StreamWriter(sOutDir & "\index.html")

            tw.WriteLine("<html>")
            tw.WriteLine("<head><title>Team Results</title></head>")
            tw.WriteLine(AddHtmlStyles())
            tw.WriteLine("<body>")

            ' Uses whichever team was loaded last, so this has to be called after
            ' OutputSeasonToHtml has run for that team.
            tw.WriteLine("<center><h1>" & team.Team_Name & "</h1>")

            tw.WriteLine("<table border='1'>")
            tw.WriteLine("<tr><th>Season</th><th>Won</th><th>Lost</th><th>Tied</th></tr>")
            ' Each item is cast to clsIndexOutput; an item of another type throws here, and the
            ' error is passed up wrapped like the others.
            For Each io In saIndexOutput
                tw.WriteLine("<tr>")
                tw.WriteLine("<td><a href='" & io.HtmlFile & "'>" & io.SeasonName & "</a></td>")
                tw.WriteLine("<td align='center'><strong>" & io.Won & "</strong></td>")
                tw.WriteLine("<td align='center'><strong>" & io.Lost & "</strong></td>")
                tw.WriteLine("<td align='center'><strong>" & io.Tied & "</strong></td>")
                tw.WriteLine("</tr>")
                ' Running totals: seasons at 5-3-1 and 4-4-0 give a totals row of 9, 7 and 1.
                iTotalWon = iTotalWon + io.Won
                iTotalLost = iTotalLost + io.Lost
                iTotalTied = iTotalTied + io.Tied
            Next
            tw.WriteLine("<tr>")
            tw.WriteLine("<th>Totals</th>")
            tw.WriteLine("<th align='center'>" & CStr(iTotalWon) & "</th>")
            tw.WriteLine("<th align='center'>" & CStr(iTotalLost) & "</th>")
            tw.WriteLine("<th align='center'>" & CStr(iTotalTied) & "</th>")
            tw.WriteLine("</tr>")

            tw.WriteLine("</center>")
            tw.WriteLine("</table>")

            tw.WriteLine("</body>")
            tw.WriteLine("</html>")
            tw.Close()
            tw.Dispose()

        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputIndexFile->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The four colour setters are write-only and only change the fields that AddHtmlStyles reads.
    ''' </summary>
    Public WriteOnly Property Background_Color() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            BackgroundColor = Value
        End Set
    End Property

    Public WriteOnly Property Text_Color() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            TextColor = Value
        End Set
    End Property

    Public WriteOnly Property Header_Color() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            HeadColor = Value
        End Set
    End Property

    Public WriteOnly Property Header_Text_Color() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            HeadTextColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Folder where the season pages and index.html are created.
    ''' </summary>
    Public Property Output_Directory() As String
        Get
            Return sOutDir
        End Get
        Set(ByVal Value As String)
            sOutDir = Value
        End Set
    End Property

    Public WriteOnly Property Include_Comments() As Boolean
        Set(ByVal Value As Boolean)
            bIncComments = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept for callers to read back; no method in this class reads it.
    ''' </summary>
    Public Property Include_Index() As Boolean
        Get
            Return bIncIndex
        End Get
        Set(ByVal Value As Boolean)
            bIncIndex = Value
        End Set
    End Property

End Class

''' <summary>
''' Record passed from OutputSeasonToHtml to OutputIndexFile; HtmlFile is a bare file name, so the
''' links only work when the index is in the same folder as the pages.
''' </summary>
Public Class clsIndexOutput
    Public SeasonName As String
    Public HtmlFile As String
    Public Won As Integer
    Public Lost As Integer
    Public Tied As Integer
End Class
