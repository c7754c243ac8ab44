''' <summary>
''' Shows one game's team, season and opponent, and prints them on a single landscape page. Game_ID
''' must be set before the form loads, because Load fetches the game, season and team only once.
''' </summary>
Public Class frmPrintLineups

#Region "Member Variables"

    Private util As clsUtilityLib
    ''' <summary>
    ''' Stays -1 unless Game_ID is set before Load; when it is still -1, Load uses game 5.
    ''' </summary>
    Private iGameID As Integer
    Private game As clsGames
    Private season As clsSeasons
    Private team As clsTeams
    ''' <summary>
    ''' Overwritten from lblFont.Font at the start of each page, so the label, not this field, holds
    ''' the chosen font.
    ''' </summary>
    Private ReportFont As Drawing.Font
    Private notify As clsNotify

#End Region

#Region "Event Procedures"

    ''' <summary>
    ''' Marks the game as not given, so Load can tell whether Game_ID was set beforehand.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iGameID = -1

    End Sub

    Private Sub frmPrintLineups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            util = New clsUtilityLib
            game = New clsGames
            season = New clsSeasons
            team = New clsTeams()
            notify = New clsNotify

            ' set to a test value
            If iGameID = -1 Then iGameID = 5

            ' setup the font and the label
            ReportFont = New Drawing.Font("Arial", 8, FontStyle.Regular)
            ' The label doubles as the store for the print font: lblFont_Click writes it and
            ' PrintPage reads it back.
            lblFont.Font = ReportFont

            ' get the game for the input id
            game.Game_ID = iGameID
            ' The order matters. The season lookup needs game.Season_ID and the team lookup needs
            ' season.Team_ID, so each must be loaded before the next.
            game.GetGameForGameID()

            ' get the season
            season.Season_ID = game.Season_ID
            season.GetSeasonForSeasonID()

            ' get the team
            team.Team_ID = season.Team_ID
            team.GetTeamForID()

            ' set the game values on the form
            SetGameInfoOnForm()

        Catch ex As Exception
            Dim errorObj As clsErrorHandler
            errorObj = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errorObj.InsertError("frmPrintLineups.frmPrintLineups_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub SetGameInfoOnForm()

        Try

            lblTeam.Text = "Team: " & team.Team_Name
            lblGameNum.Text = "Game Number: " & game.Game_Number
            lblSeason.Text = "Season: " & season.Season_Name
            lblPlayedAgainst.Text = "Played Against: " & game.Played_Against

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.SetGameInfoOnForm->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Try
            ' Set on the document before previewing so the preview and the printed page both use
            ' it. The fixed x positions, up to the goal table at 850, assume the wide orientation.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            Dim errorObj As clsErrorHandler
            errorObj = New clsErrorHandler
            notify.ErrorNotification("Could not print lineups.", errorObj.InsertError("frmPrintLineups.cmdPrint_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Draws the whole report on one page. HasMorePages is never set, so anything below the
    ''' printable area is lost. The preview raises this again when printing from it, so every value
    ''' is re-queried on each call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim dtblBreak As DataTable
        Dim dtblPlayers As DataTable
        Dim iPlayerCount As Integer
        Dim iBlockNum As Integer
        Dim iYPos As Integer
        Dim iFontHeight As Integer
        Dim iCount As Integer
        Dim iTempPos As Integer
        Dim player As clsPlayers

        Try

            ' Coordinates are in the page units of e.Graphics, which for printing default to
            ' hundredths of an inch.
            iYPos = 15  ' initial start position for the report

            ' get the font that has been set by the user
            ReportFont = lblFont.Font

            ' GetHeight returns a Single, and assigning it to an Integer rounds it (12.6 becomes
            ' 13). Every row step is therefore a whole number of units.
            iFontHeight = ReportFont.GetHeight(e.Graphics)
            player = New clsPlayers

            ' output the team name and the game number
            e.Graphics.DrawString("Team: " & team.Team_Name, ReportFont, System.Drawing.Brushes.Black, GetXPosOnPrint(1), iYPos)
            ' Placed at block 4's column (x 250), so the header lines up with the lineup grid
            ' below.
            e.Graphics.DrawString("Game: " & game.Game_Number & " - " & util.FormatDate(game.Game_Date), ReportFont, System.Drawing.Brushes.Black, GetXPosOnPrint(4), iYPos)

            ' increment the position
            iYPos = iYPos + iFontHeight

            ' output the season and played against
            e.Graphics.DrawString("Season: " & season.Season_Name, ReportFont, System.Drawing.Brushes.Black, GetXPosOnPrint(1), iYPos)
            e.Graphics.DrawString("Opponent: " & game.Played_Against, ReportFont, System.Drawing.Brushes.Black, GetXPosOnPrint(4), iYPos)

            ' increment the position
            iYPos = iYPos + (iFontHeight * 2)

            ' draw a line under the game fields
            e.Graphics.DrawLine(Pens.Black, 25, iYPos, 400, iYPos)

            ' increment the position
            iYPos = iYPos + iFontHeight

            ' get all of the players for the season that we are in 
            player.Season_ID = season.Season_ID
            ' This one table drives the bench lists and all three player tables on the right, so
            ' they list the same players in the same order.
            dtblPlayers = player.GetPlayersForSeasonID(False)

            ' add a true/false column to the data table so that we can ensure that all players appear on the report
            dtblPlayers.Columns.Add("Positioned", GetType(Boolean))

            ' loop through all of the breaks that we have
            For iCount = 1 To season.Number_Of_Breaks

                ' clear all of the items for the positioned column
                ClearPositionedColumns(dtblPlayers, "Positioned")

                ' step one is to loop through the positions and display all of the players and the positions that they are played
                dtblBreak = game.GetPositionsForGameAndBreak(iCount)

                ' display all of the positions for the given break
                For iPlayerCount = 0 To dtblBreak.Rows.Count - 1

                    ' get the block number
                    iBlockNum = util.DsIntField(dtblBreak, iPlayerCount, "Block_Num", 0)

                    ' output the player at this spot
                    e.Graphics.DrawString(util.DsStrField(dtblBreak, iPlayerCount, "Player_Name", False, Nothing), ReportFont, System.Drawing.Brushes.Black, GetXPosOnPrint(iBlockNum), GetYPosOnPrint(iBlockNum, iYPos, iFontHeight))

                    ' update the player to positioned
                    SetPositionColumnForPlayer(dtblPlayers, util.DsStrField(dtblBreak, iPlayerCount, "Player_Name", False, Nothing), "Positioned")

                Next

                ' step 2 is to loop through the rest of the players names that are on the team but weren not positioned
                iTempPos = iYPos
                ' Benched players go at x 400, one per row, starting at the break's top row. Each
                ' break reserves six rows, so more than six benched players run into the next
                ' break's block.
                For iPlayerCount = 0 To dtblPlayers.Rows.Count - 1

                    ' ClearPositionedColumns at the top of each break has set every row to False.
                    ' No cell is DBNull here, and marks from the previous break do not carry over.
                    If dtblPlayers.Rows(iPlayerCount).Item("Positioned") = False Then
                        e.Graphics.DrawString(util.DsStrField(dtblPlayers, iPlayerCount, "Player_Name", False, Nothing), ReportFont, System.Drawing.Brushes.Black, 400, iTempPos)
                        iTempPos = iTempPos + iFontHeight
                    End If
                Next

                ' increment the position
                iYPos = iYPos + (iFontHeight * 6)

                ' draw a line under the break fields
                e.Graphics.DrawLine(Pens.Black, 25, iYPos, 400, iYPos)

                ' increment the position
                iYPos = iYPos + iFontHeight
            Next

            ' output a count of the number of times that a player elected to be out
            OutputOutCountTable(e, dtblPlayers, 50, 550, iFontHeight, True)

            ' output the total number of times not being played for season
            OutputOutCountTable(e, dtblPlayers, 50, 700, iFontHeight, False)

            ' output the number of goals per player for the season
            iYPos = OutputGoalCountTable(e, dtblPlayers, 50, 850, iFontHeight)

            ' output all of the postion counts for the game
            iYPos = iYPos + 50
            ' The out tables at x 550 and 700 and the goal table at 850 all start at y 50 and have
            ' one row per player. They therefore end at the same height, so only the goal table's
            ' bottom is kept, and the position tables are stacked 50 units below it.
            iYPos = OutputPositionCountTable(e, iYPos, 550, iFontHeight, True)

            ' now output the total count
            iYPos = iYPos + 50
            iYPos = OutputPositionCountTable(e, iYPos, 550, iFontHeight, False)

            ' now output the goal counts for each break
            iYPos = iYPos + 50
            iYPos = OutputGoalCountsForBreaks(e, iYPos, 550, iFontHeight)

        Catch ex As Exception
            Dim errorObj As clsErrorHandler
            errorObj = New clsErrorHandler
            notify.ErrorNotification("Could not print lineups.", errorObj.InsertError("frmPrintLineups.PrintDocument1_PrintPage->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Output count for out times for a season and a game.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="dtblPlayers"></param>
    ''' <param name="iCurrentY"></param>
    ''' <param name="iCurrentX"></param>
    ''' <param name="iReportFontHeight"></param>
    ''' <param name="bForGame"></param>
    ''' <returns></returns>
    Private Function OutputOutCountTable(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByRef dtblPlayers As DataTable, ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer, ByVal bForGame As Boolean) As Integer
        ' Two-column table of player name and out count, with a title row spanning both columns.
        ' Note that Y comes before X in the parameters. Each row's line is drawn at its top, and
        ' the rectangle closes the last row. Returns the table's bottom.
        Dim iPlayerIdx As Integer
        Dim iOutCount As Integer
        Dim iYEnd As Integer
        Dim iPlayerCol As Integer = 75
        Dim iOutCol As Integer = 25
        Dim rectOut As Rectangle

        Try

            rectOut = New Rectangle
            rectOut.X = iCurrentX - 5
            rectOut.Y = iCurrentY

            ' draw the heading
            e.Graphics.DrawString(IIf(bForGame, "Game Counts", "Season Counts"), ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iOutCol, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw the sub heading
            e.Graphics.DrawString("Out", ReportFont, System.Drawing.Brushes.Black, iCurrentX + iPlayerCol, iCurrentY)

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iOutCol, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' now loop through the players and print the name and out count
            For iPlayerIdx = 0 To dtblPlayers.Rows.Count - 1

                ' print the name
                e.Graphics.DrawString(util.DsStrField(dtblPlayers, iPlayerIdx, "Player_Name", False, Nothing), ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)

                ' print the count
                If bForGame Then
                    ' bForGame selects the count for this game or for the whole season. Both calls
                    ' receive the season's number of breaks.
                    iOutCount = game.GetOutCountForGameAndPlayerID(util.DsIntField(dtblPlayers, iPlayerIdx, "Player_ID", 0), season.Number_Of_Breaks)
                Else
                    iOutCount = game.GetOutCountForSeasonAndPlayerID(util.DsIntField(dtblPlayers, iPlayerIdx, "Player_ID", 0), season.Number_Of_Breaks)
                End If

                ' The Integer is converted to text implicitly for DrawString.
                e.Graphics.DrawString(iOutCount, ReportFont, System.Drawing.Brushes.Black, iCurrentX + iPlayerCol, iCurrentY)

                ' draw a line below the player
                e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iOutCol, iCurrentY)

                ' increment yPos
                iCurrentY = iCurrentY + iReportFontHeight

            Next

            ' draw a retangle for the entier table
            rectOut.Height = iCurrentY - rectOut.Y
            ' Example: with X 550 the rectangle starts at 545 and is 550+75+25-545 = 105 wide.
            ' That leaves a 5-unit margin left of the names and ends at the right edge of the out
            ' column.
            rectOut.Width = iCurrentX + iPlayerCol + iOutCol - rectOut.X
            ' The divider is drawn afterwards, starting one font height below the top so the title
            ' row stays undivided.
            e.Graphics.DrawRectangle(Pens.Black, rectOut)

            ' draw the in between line
            e.Graphics.DrawLine(Pens.Black, iCurrentX + iPlayerCol, rectOut.Y + iReportFontHeight, iCurrentX + iPlayerCol, rectOut.Bottom)

            iYEnd = rectOut.Bottom

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.OutputOutCountTable->" & ex.Message, ex)
        End Try

        ' return the lowest co-ordinates of the table
        Return iYEnd
    End Function

    ''' <summary>
    ''' Output the goal count table for the season.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="dtblPlayers"></param>
    ''' <param name="iCurrentY"></param>
    ''' <param name="iCurrentX"></param>
    ''' <param name="iReportFontHeight"></param>
    ''' <returns></returns>
    Private Function OutputGoalCountTable(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByRef dtblPlayers As DataTable, ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer) As Integer
        Dim iPlayerIdx As Integer
        Dim iGoalCount As Integer
        Dim iYEnd As Integer
        Dim goals As clsGoals
        Dim iPlayerCol As Integer = 75
        Dim iGoalCol As Integer = 30
        Dim rectGoals As Rectangle

        Try

            rectGoals = New Rectangle
            goals = New clsGoals
            goals.Season_ID = season.Season_ID

            ' set the initial x position
            rectGoals.X = iCurrentX - 5
            rectGoals.Y = iCurrentY

            ' draw the heading
            e.Graphics.DrawString("Season Counts", ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iGoalCol, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw the sub heading
            e.Graphics.DrawString("Goals", ReportFont, System.Drawing.Brushes.Black, iCurrentX + iPlayerCol, iCurrentY)

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iGoalCol, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' loop through the players and get the goal count
            For iPlayerIdx = 0 To dtblPlayers.Rows.Count - 1

                ' print the name
                e.Graphics.DrawString(util.DsStrField(dtblPlayers, iPlayerIdx, "Player_Name", False, Nothing), ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)

                ' get the goal counts for the season & player
                goals.Player_ID = util.DsIntField(dtblPlayers, iPlayerIdx, "Player_ID", 0)
                ' Uses the Season_ID set once before the loop and the Player_ID set for this row.
                iGoalCount = goals.GetGoalCountForSeasonIDAndPlayerID()

                ' print the goal count
                e.Graphics.DrawString(iGoalCount, ReportFont, System.Drawing.Brushes.Black, iCurrentX + iPlayerCol, iCurrentY)

                ' draw a line below the player
                e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerCol + iGoalCol, iCurrentY)

                ' increment yPos
                iCurrentY = iCurrentY + iReportFontHeight

            Next

            ' draw a retangle for the entier table
            rectGoals.Height = iCurrentY - rectGoals.Y
            ' Example: with X 850 the width is 850+75+30-845 = 110.
            rectGoals.Width = iCurrentX + iPlayerCol + iGoalCol - rectGoals.X
            e.Graphics.DrawRectangle(Pens.Black, rectGoals)

            ' draw the in between line
            e.Graphics.DrawLine(Pens.Black, iCurrentX + iPlayerCol, rectGoals.Y + iReportFontHeight, iCurrentX + iPlayerCol, rectGoals.Bottom)

            iYEnd = rectGoals.Bottom

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.OutputGoalCountTable->" & ex.Message, ex)
        End Try

        ' return the lowest co-ordinates of the table
        Return iYEnd
    End Function

    ''' <summary>
    ''' Output the position count table for the season or for the game
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="iCurrentY"></param>
    ''' <param name="iCurrentX"></param>
    ''' <param name="iReportFontHeight"></param>
    ''' <param name="bForGame"></param>
    ''' <returns></returns>
    Private Function OutputPositionCountTable(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer, ByVal bForGame As Boolean) As Integer
        ' Column 0 of the count table holds the player name and each later column one count. Every
        ' column is 75 wide except the last, which is 30. Returns the table's bottom.
        Dim iYEnd As Integer
        Dim iBreakCount As Integer
        Dim dtblPosCount As DataTable
        Dim iPosColCtr As Integer
        Dim iPosRowCount As Integer
        Dim lineupUtil As clsLineupUtilLib
        Dim rectPos As Rectangle
        Dim iPlayerCol As Integer = 75
        Dim iPosCol As Integer = 30
        Dim iTotalColWidth As Integer

        Try

            rectPos = New Rectangle
            lineupUtil = New clsLineupUtilLib

            ' set the break count
            iBreakCount = lineupUtil.GetBreakCount(season.Season_ID, bForGame)

            ' set up the data table
            dtblPosCount = lineupUtil.BuildPlayerGroupDataTable(season.Season_ID, iBreakCount)

            ' set the initial x position
            rectPos.X = iCurrentX - 5
            rectPos.Y = iCurrentY

            ' get the count information
            lineupUtil.GetPlayerPositionCount(dtblPosCount, CInt(IIf(bForGame, game.Game_ID, season.Season_ID)), bForGame, iBreakCount)

            ' compute the width of the heading
            iTotalColWidth = (iPlayerCol * (dtblPosCount.Columns.Count - 1)) + iPosCol

            ' draw the heading
            e.Graphics.DrawString(IIf(bForGame, "Game Counts", "Season Counts"), ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalColWidth, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw the sub heading
            For iPosColCtr = 1 To dtblPosCount.Columns.Count - 1
                ' Headings start at column 1, so the name column has none.
                e.Graphics.DrawString(dtblPosCount.Columns(iPosColCtr).ColumnName, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iPosColCtr * iPlayerCol), iCurrentY)
            Next

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalColWidth, iCurrentY)

            ' increment the y pos
            iCurrentY = iCurrentY + iReportFontHeight

            ' now loop through the players and print the name and position count
            For iPosRowCount = 0 To dtblPosCount.Rows.Count - 1

                ' Starts at 0, unlike the heading loop, so the player name is printed in the
                ' unheaded first column.
                For iPosColCtr = 0 To dtblPosCount.Columns.Count - 1
                    ' print the name
                    e.Graphics.DrawString(util.DsStrField(dtblPosCount, iPosRowCount, dtblPosCount.Columns(iPosColCtr).ColumnName, False, Nothing), ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iPosColCtr * iPlayerCol), iCurrentY)
                Next

                ' draw a line below the player
                e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalColWidth, iCurrentY)

                ' increment yPos
                iCurrentY = iCurrentY + iReportFontHeight

            Next

            ' draw a retangle for the entier table
            rectPos.Height = iCurrentY - rectPos.Y
            ' Example: with X 550 and five columns the heading width is 75*4+30 = 330, so the
            ' rectangle runs from 545 and is 550+330-545 = 335 wide.
            rectPos.Width = iCurrentX + iTotalColWidth - rectPos.X
            e.Graphics.DrawRectangle(Pens.Black, rectPos)

            ' draw the in between line
            For iPosColCtr = 1 To dtblPosCount.Columns.Count - 1
                ' One divider at the left of each count column, starting below the title row.
                e.Graphics.DrawLine(Pens.Black, iCurrentX + (iPosColCtr * iPlayerCol), rectPos.Y + iReportFontHeight, iCurrentX + (iPosColCtr * iPlayerCol), rectPos.Bottom)
            Next

            iYEnd = rectPos.Bottom

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.OutputPositionCountTable->" & ex.Message, ex)
        End Try

        Return iYEnd

    End Function

    ''' <summary>
    ''' Print the number of goals in the season for each break
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="iCurrentY"></param>
    ''' <param name="iCurrentX"></param>
    ''' <param name="iReportFontHeight"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function OutputGoalCountsForBreaks(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer)
        ' Columns are 50 wide: a caption column, one per break, then Total. Rows are the title,
        ' the column headings, Us and Them. With no return type the result is an Object holding
        ' the table's bottom.
        Dim iCountCol As Integer = 50
        Dim iTotalGoals As Integer = 0
        Dim goals As clsGoals
        Dim iGoalCount As Integer
        Dim iColCtr As Integer
        Dim sBreakCaption As String = "Quarter "
        Dim rectGoals As Rectangle

        Try

            rectGoals = New Rectangle
            goals = New clsGoals
            goals.Season_ID = season.Season_ID

            ' set the initial x position
            rectGoals.X = iCurrentX - 5
            rectGoals.Y = iCurrentY

            ' draw the heading
            e.Graphics.DrawString("Season Goal Counts", ReportFont, System.Drawing.Brushes.Black, iCurrentX, iCurrentY)
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw a line below the heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + (iCountCol * (season.Number_Of_Breaks + 2)), iCurrentY)

            ' Exactly two breaks are captioned as halves; any other count uses "Quarter".
            If season.Number_Of_Breaks = 2 Then
                sBreakCaption = "Half "
            End If

            ' now loop through the breaks and display the caption
            For iColCtr = 1 To season.Number_Of_Breaks
                ' After this loop iColCtr is Number_Of_Breaks + 1, which puts Total in the column
                ' after the last break. Example: with four breaks the breaks sit at x+50 to x+200
                ' and Total at x+250.
                e.Graphics.DrawString(sBreakCaption & iColCtr, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
            Next

            ' print the total
            e.Graphics.DrawString("Total", ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw a line below the column heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + (iCountCol * (iColCtr + 1)), iCurrentY)

            ' print our caption
            For iColCtr = 0 To season.Number_Of_Breaks

                ' Column 0 is the row caption; the break columns start at 1.
                If iColCtr = 0 Then
                    e.Graphics.DrawString("Us", ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
                Else
                    ' print the goal count for each break
                    iGoalCount = goals.GetGoalCountForSeasonAndBreak(iColCtr, True)
                    ' The True call fills the Us row and the False call further down fills the
                    ' Them row.
                    e.Graphics.DrawString(iGoalCount, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
                    iTotalGoals = iTotalGoals + iGoalCount
                End If

            Next

            ' print our total
            e.Graphics.DrawString(iTotalGoals, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
            ' iColCtr is again Number_Of_Breaks + 1 here, so the sum lands under Total.
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw a line below the column heading
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + (iCountCol * (iColCtr + 1)), iCurrentY)

            ' Reset so the Them total does not include the Us goals.
            iTotalGoals = 0

            ' print their caption
            For iColCtr = 0 To season.Number_Of_Breaks

                If iColCtr = 0 Then
                    e.Graphics.DrawString("Them", ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
                Else
                    ' print the goal count for each break
                    iGoalCount = goals.GetGoalCountForSeasonAndBreak(iColCtr, False)
                    e.Graphics.DrawString(iGoalCount, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
                    iTotalGoals = iTotalGoals + iGoalCount
                End If

            Next

            ' print their total
            e.Graphics.DrawString(iTotalGoals, ReportFont, System.Drawing.Brushes.Black, iCurrentX + (iCountCol * iColCtr), iCurrentY)
            iCurrentY = iCurrentY + iReportFontHeight

            ' draw a line below the last text line
            e.Graphics.DrawLine(Pens.Black, iCurrentX, iCurrentY, iCurrentX + (iCountCol * (iColCtr + 1)), iCurrentY)

            ' draw a table for all of this date
            rectGoals.Height = iCurrentY - rectGoals.Y
            ' One 50-wide column each for the caption, the breaks and Total, plus 5 for the margin
            ' left of X. Example: four breaks give 50*6+5 = 305.
            rectGoals.Width = (iCountCol * (season.Number_Of_Breaks + 2)) + 5
            e.Graphics.DrawRectangle(Pens.Black, rectGoals)

            ' draw the column lines
            For iColCtr = 1 To season.Number_Of_Breaks + 1
                ' Dividers at x+50 through x+50*(breaks+1): before each break column and before
                ' Total.
                e.Graphics.DrawLine(Pens.Black, iCurrentX + (iColCtr * iCountCol), rectGoals.Y + iReportFontHeight, iCurrentX + (iCountCol * iColCtr), rectGoals.Bottom)
            Next

            OutputGoalCountsForBreaks = rectGoals.Bottom

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.OutputGoalCountsForBreaks->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Maps a block number to one of five columns 75 apart (x 25 to 325), where block n uses column
    ''' (n-1) mod 5. Block 21 sits in the middle column. Any other number, such as 0 or above 21,
    ''' goes to x 400, the column used for the bench list.
    ''' </summary>
    Private Function GetXPosOnPrint(ByVal iBlockNum As Integer) As Integer

        Try

            Select Case iBlockNum
                Case 1, 6, 11, 16
                    GetXPosOnPrint = 25

                Case 2, 7, 12, 17
                    GetXPosOnPrint = 100

                Case 3, 8, 13, 18, 21
                    GetXPosOnPrint = 175

                Case 4, 9, 14, 19
                    GetXPosOnPrint = 250

                Case 5, 10, 15, 20
                    GetXPosOnPrint = 325

                Case Else
                    GetXPosOnPrint = 400

            End Select

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.GetXPosOnPrint->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Blocks 1-5 go on row 0, 6-10 on row 1, 11-15 on row 2, 16-20 on row 3, 21 on row 4, and
    ''' anything else on row 5. These six rows match the six-row step per break in PrintPage.
    ''' Example: block 12 with font height 13 lands at the break's y + 26.
    ''' </summary>
    Private Function GetYPosOnPrint(ByVal iBlockNum As Integer, ByVal iCurrentY As Integer, ByVal iFontHeight As Integer) As Integer


        Try
            Select Case iBlockNum
                Case 1, 2, 3, 4, 5
                    GetYPosOnPrint = iCurrentY

                Case 6, 7, 8, 9, 10
                    GetYPosOnPrint = iCurrentY + iFontHeight

                Case 11, 12, 13, 14, 15
                    GetYPosOnPrint = iCurrentY + (iFontHeight * 2)

                Case 16, 17, 18, 19, 20
                    GetYPosOnPrint = iCurrentY + (iFontHeight * 3)

                Case 21
                    GetYPosOnPrint = iCurrentY + (iFontHeight * 4)

                Case Else
                    GetYPosOnPrint = iCurrentY + (iFontHeight * 5)

            End Select
        Catch ex As Exception
            Throw New Exception("frmPrintLineups.GetYPosOnPrint->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets every row to False. This must run before each break's bench check.
    ''' </summary>
    Private Sub ClearPositionedColumns(ByRef dtbl As DataTable, ByVal sColumnName As String)
        Dim iRow As Integer

        Try
            ' we need to clear all of the positioned column to false in the datatable
            For iRow = 0 To dtbl.Rows.Count - 1
                dtbl.Rows(iRow).Item(sColumnName) = False
            Next

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.ClearPositionedColumns->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Marks only the first row whose name matches, then stops. With two players of the same name,
    ''' the second is never marked and is also listed as benched. A name not in the table changes
    ''' nothing.
    ''' </summary>
    Private Sub SetPositionColumnForPlayer(ByRef dtbl As DataTable, ByVal sPlayerName As String, ByVal sColumnName As String)
        Dim iRow As Integer

        Try
            ' set the column to true for the matching player in the datatable
            For iRow = 0 To dtbl.Rows.Count - 1

                If util.DsStrField(dtbl, iRow, "Player_Name", False, Nothing) = sPlayerName Then

                    dtbl.Rows(iRow).Item(sColumnName) = True
                    Exit For
                End If

            Next

        Catch ex As Exception
            Throw New Exception("frmPrintLineups.SetPositionColumnForPlayer->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' The dialog opens with the current font, and Cancel keeps it. A new font takes effect on the
    ''' next preview, because PrintPage reads it from the label.
    ''' </summary>
    Private Sub lblFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFont.Click

        Try
            FontDialog1.Font = lblFont.Font
            If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Set the font
                lblFont.Font = FontDialog1.Font

            End If
        Catch ex As Exception
            Dim errorObj As clsErrorHandler
            errorObj = New clsErrorHandler
            notify.ErrorNotification("Could not open font form.", errorObj.InsertError("frmPrintLineups.lblFont_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

#End Region

#Region "Property Routines"

    ''' <summary>
    ''' Untyped, so the value arrives as Object and is converted to Integer when stored. Setting it
    ''' after Load changes nothing on screen or on the printed page.
    ''' </summary>
    Public Property Game_ID()
        Get
            Return iGameID
        End Get
        Set(ByVal Value)
            iGameID = Value
        End Set
    End Property

#End Region

End Class
