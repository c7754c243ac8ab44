Option Explicit On 

Public Class clsGames

    Private db As clsDataAccess
    Private util As clsUtilityLib

    Private iGameID As Integer                  ' GAME_ID                   Integer
    Private iSeasonID As Integer                ' SEASON_ID                 Integer
    Private dtGameDate As Date                  ' GAME_DATE                 DateTime
    Private sPlayedAgainst As String            ' PLAYED_AGAINST            Text
    Private iGameNum As Integer                 ' GAME_NUMBER               Integer
    Private sGamePlan As String                 ' GAME_PLAN                 Text
    Private sGameResults As String              ' GAME_RESULTS              Text

    Public Sub New()
        'define db and util functions
        Try
            db = New clsDataAccess
            util = New clsUtilityLib

            'initialize the variables
            iGameNum = -1
            iSeasonID = -1
            iGameID = -1
            dtGameDate = Today

        Catch ex As Exception
            ' oh crap
            Throw New Exception("clsGames.New->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub AddGame()

        Dim sSQL As String                      ' holds the sql statement
        Dim iRecsAffected As Integer            ' holds the value for the number of records affected


        Try
            ' check to make sure all the info is there that is needed
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            ' build the sql statement  This should appear as one line!!!!!!!!!!
            sSQL = "INSERT INTO Games (Season_ID, Game_Date, Played_Against, Game_Number, Game_Plan, Game_Results) VALUES (" & _
                    CStr(iSeasonID) & ", '" & _
                    util.FormatDate(dtGameDate) & "', '" & _
                    util.AddApostrophe(sPlayedAgainst) & "', " & _
                    CStr(iGameNum) & ", '" & _
                    util.AddApostrophe(sGamePlan) & "', '" & _
                    util.AddApostrophe(sGameResults) & "')"

            ' execute the sql statement
            ' if something was added, get the game ID it was given
            db.ExecInsertSQL(sSQL, iRecsAffected, iGameID)

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.AddGame->" & ex.Message, ex)

        End Try

    End Sub

    Public Sub UpdateGame()

        Dim sSQL As String                      ' holds the sql statement
        Dim iRecsAffected As Integer            ' holds the value for the number of records affected


        Try

            ' check to make sure all the info is there that is needed

            If iGameID = -1 Or iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Game ID or Season ID passed in to method.")
            End If

            ' build the sql statement  This should appear as one line!!!!!!!!!!
            sSQL = "UPDATE Games SET Season_ID = " & CStr(iSeasonID) & _
                    ", Game_Date = '" & util.FormatDate(dtGameDate) & "'" & _
                    ", Played_Against = '" & util.AddApostrophe(sPlayedAgainst) & "'" & _
                    ", Game_Number = " & CStr(iGameNum) & _
                    ", Game_Plan = '" & util.AddApostrophe(sGamePlan) & _
                    "', Game_Results = '" & util.AddApostrophe(sGameResults) & _
                    "' WHERE Game_ID = " & CStr(iGameID)

            ' execute the sql statement
            db.ExecSQL(sSQL, iRecsAffected)

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.UpdateGame->" & ex.Message, ex)

        End Try

    End Sub

    Public Function GetGamesForSeason() As DataTable

        Dim dsList As DataSet                   ' holds the list of games as a dataset
        Dim dtList As DataTable                 ' holds the list of games as a datatable
        Dim iRecsAffected As Integer            ' holds the number of records affected
        Dim sSQL As String                      ' holds the sql statement

        Try
            ' make a new dataset
            dsList = New DataSet

            ' check to make sure all the info is there that is needed
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            ' build the sql statement
            sSQL = "SELECT Game_ID, Season_ID, Game_Date, Played_Against, Game_Number, Game_Plan, Game_Results " & _
                    "FROM Games WHERE Season_ID = " & CStr(iSeasonID) & _
                    " ORDER BY Game_Number ASC"

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected, dsList)

            dtList = dsList.Tables(0)

            ' return a datatable
            Return dtList

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetGamesForSeason->" & ex.Message, ex)

        End Try

    End Function

    Public Function GetPlayerPositionsForGameID() As DataTable

        Dim dsList As DataSet                   ' holds the list of player positions as a dataset
        Dim dtList As DataTable                 ' holds the list of player positions as a datatable
        Dim iRecsAffected As Integer            ' holds the number of records affected
        Dim sSQL As String                      ' holds the sql statement

        Try
            ' make a new dataset
            dsList = New DataSet

            ' check to make sure all the info is there that is needed
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            ' build the sql statement
            sSQL = "SELECT player.Player_ID, player.Player_Name, groups.Group_ID, groups.Group_Name, " & _
                    "pos.Position_ID, pos.Position_Name " & _
                    "FROM Player_Positions AS playerpos, Groups AS groups, Positions AS pos, Players AS player " & _
                    "WHERE playerpos.Game_ID = " & CStr(iGameID) & _
                    " AND player.Player_ID = playerpos.Player_ID " & _
                    "AND pos.Position_ID = playerpos.Position_ID AND groups.Group_ID=pos.Group_ID " & _
                    "ORDER BY player.Player_Name"

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected, dsList)

            dtList = dsList.Tables(0)

            ' return a datatable
            Return dtList

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetPlayerPositionsForGameID->" & ex.Message, ex)

        End Try

    End Function

    Public Function GetNextGameNumberForSeasonID() As Integer

        Dim primarySQL As String                ' holds the sql after verifying ID available
        Dim iGameNumber As Integer              ' holds the MAX() value from the query

        Try

            ' set the initial value for the variable
            iGameNumber = 0

            ' check to make sure we have all of the information
            If iSeasonID = -1 Then

                ' need to throw out an error message here
                Throw New Exception("Programming Error! No Season ID passed in to method.")

            End If

            ' set the primary sql statement
            primarySQL = "SELECT MAX(Game_Number) FROM Games WHERE Season_ID = " & CStr(iSeasonID)

            ' try to run the sql statement
            Try
                ' get the highest game number for the season
                db.ExecScalarSQL(primarySQL, iGameNumber)

            Catch ex As Exception

                ' clear the error
                ex = Nothing

            End Try

            ' return the next game number for the season
            GetNextGameNumberForSeasonID = iGameNumber + 1

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetNextGameNumberForSeasonID->" & ex.Message, ex)

        End Try

    End Function

    Public Sub GetGameForGameID()

        Dim dsList As DataSet                   ' holds the game as a dataset
        Dim iRecsAffected As Integer            ' holds the number of records affected
        Dim sSQL As String                      ' holds the sql statement

        Try

            ' make a new dataset
            dsList = New DataSet

            ' check to make sure all the info is there that is needed
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            ' build the sql statement
            sSQL = "SELECT Game_ID, Season_ID, Game_Date, Played_Against, Game_Number, " & _
                    "Game_Plan, Game_Results FROM Games WHERE Game_ID = " & CStr(iGameID)

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected, dsList)

            If iRecsAffected > 0 Then

                iGameID = util.DsIntField(dsList.Tables(0), 0, "Game_ID", 0)
                iSeasonID = util.DsIntField(dsList.Tables(0), 0, "Season_ID", 0)
                dtGameDate = CDate("#" & util.DsStrField(dsList.Tables(0), 0, "Game_Date") & "#")
                sPlayedAgainst = util.DsStrField(dsList.Tables(0), 0, "Played_Against")
                iGameNum = util.DsIntField(dsList.Tables(0), 0, "Game_Number", 0)
                sGamePlan = util.DsStrField(dsList.Tables(0), 0, "Game_Plan")
                sGameResults = util.DsStrField(dsList.Tables(0), 0, "Game_Results")

            End If

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetGameForGameID->" & ex.Message, ex)

        End Try

    End Sub

    Public Function GetPositionsForGameAndBreak(ByVal iBreakNum As Integer) As DataTable

        Dim dsList As DataSet                   ' holds the list of positions as a dataset
        Dim dtList As DataTable                 ' holds the list of positions as a datatable
        Dim iRecsAffected As Integer            ' holds the number of records affected
        Dim sSQL As String                      ' holds the sql statement

        Try
            ' make a new dataset
            dsList = New DataSet

            ' check to make sure all the info is there that is needed
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            ' build the sql statement
            sSQL = "SELECT Players.Player_ID, Player_Name, Positions.Block_Num " & _
                    "FROM Players, Player_Positions playpos, Positions " & _
                    "WHERE playpos.Game_ID = " & CStr(iGameID) & _
                    " AND playpos.Break_Number = " & CStr(iBreakNum) & _
                    " AND Positions.Position_ID = playpos.Position_ID " & _
                    "AND Players.Player_ID = playpos.Player_ID " & _
                    "ORDER BY Players.Player_ID"

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected, dsList)

            dtList = dsList.Tables(0)

            ' return a datatable
            Return dtList

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetPositionsForGameAndBreak->" & ex.Message, ex)

        End Try

    End Function

    Public Function GetOutCountForGameAndPlayerID(ByVal iPlayerID As Integer, ByVal iNumBreaks As Integer) As Integer

        Dim iOutCount As Integer                ' holds the number of breaks that the player is OUT for
        Dim strPlayCount As String              ' holds the number of times the player played in the game
        Dim sSQL As String                      ' holds the sql statement

        Try

            ' set the initial value
            strPlayCount = "0"

            ' check to make sure all the info is there that is needed
            If iGameID = -1 Then
                Throw New Exception("Programming Error! Game ID not passed in to method.")
            End If

            ' build the sql statement
            sSQL = "SELECT COUNT(*) FROM Player_Positions " & _
                    "WHERE Player_ID = " & CStr(iPlayerID) & _
                    " AND Game_ID = " & CStr(iGameID)

            ' execute the query
            db.ExecScalarSQL(sSQL, strPlayCount)

            iOutCount = CInt(iNumBreaks - CDbl(strPlayCount))

            Return iOutCount

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetOutCountForGameAndPlayerID->" & ex.Message, ex)

        End Try

    End Function

    Public Function GetOutCountForSeasonAndPlayerID(ByVal iPlayerID As Integer, ByVal iNumBreaks As Integer) As Integer

        Dim strPlayCount As String              ' holds the number of times the player played in the game
        Dim dtGames As DataTable                ' holds the games for the season
        Dim iGameCount As Integer               ' holds the number of games in the season
        Dim iOutCount As Integer                ' holds the number of breaks that the player sits out for the entire season
        Dim sSQL As String                      ' holds the sql statement

        Try

            ' set the initial values
            strPlayCount = "0"

            ' check to make sure all the info is there that is needed
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If

            ' get the total number of games for the season
            dtGames = GetGamesForSeason()
            iGameCount = dtGames.Rows.Count

            ' the number of games for the season times the number of breaks is the total number of breaks,
            ' from there, if we query the games for each player and get their count, we can compare that to
            ' the total number of breaks and see if the player has been OUT for at least one entire game
            ' if iOutCount > (number of breaks + 1), then the player is out for at least one game

            ' build the sql statement
            sSQL = "SELECT COUNT(*) FROM Player_Positions playpos, Games WHERE playpos.Player_ID = " & _
                CStr(iPlayerID) & " AND Games.Season_ID = " & CStr(iSeasonID) & " AND playpos.Game_ID = Games.Game_ID"

            ' execute the query
            db.ExecScalarSQL(sSQL, strPlayCount)

            iOutCount = CInt(((iGameCount * iNumBreaks) - CDbl(strPlayCount)))

            Return iOutCount

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetOutCountForSeasonAndPlayerID->" & ex.Message, ex)

        End Try

    End Function

    Public Sub DeleteGame()

        Dim iRecsAffected As Integer            ' holds the number of records affected
        Dim sSQL As String                      ' holds the sql statement

        Try

            ' check to make sure all the info is there that is needed
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            ' delete any results that may exist for this game id
            sSQL = "DELETE FROM Result_Field_Value WHERE Game_ID = " & CStr(iGameID)

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected)

            ' NOTE: No error checking is used here, there will not always be the same 
            ' number of records, because they have diffrent amoounts of goals and assists,
            ' and other reults.

            ' delete any goals for this game
            sSQL = "DELETE FROM Goals WHERE Game_ID = " & CStr(iGameID)

            ' execute the sql
            db.ExecSQL(sSQL, iRecsAffected)

            ' delete any positions that have been assigned to this game
            sSQL = "DELETE FROM Player_Positions WHERE Game_ID = " & CStr(iGameID)

            db.ExecSQL(sSQL, iRecsAffected)

            ' last but not least we can delete the game
            sSQL = "DELETE FROM Games WHERE Game_ID = " & CStr(iGameID)

            db.ExecSQL(sSQL, iRecsAffected)

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.DeleteGame->" & ex.Message, ex)

        End Try

    End Sub

    Public Function GetTotalGameCount() As Integer

        Dim strGameNumber As String             ' holds the COUNT() value from the query
        Dim sSQL As String                      ' holds the sql statement

        Try

            ' set the initial value for the variable
            strGameNumber = ""

            ' count all of the games
            sSQL = "SELECT COUNT(Game_ID) FROM Games"
            db.ExecScalarSQL(sSQL, strGameNumber)

            ' return the total number of games
            Return CInt(IIf(strGameNumber = "", 0, strGameNumber))

        Catch ex As Exception

            ' oh crap
            Throw New Exception("clsGames.GetTotalGameCount->" & ex.Message, ex)

        End Try

    End Function

#Region "Getters and Setters"

    Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal val As Integer)
            iGameID = val
        End Set
    End Property

    Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal val As Integer)
            iSeasonID = val
        End Set
    End Property

    Property Game_Date() As Date
        Get
            Return dtGameDate
        End Get
        Set(ByVal val As Date)
            dtGameDate = val
        End Set
    End Property

    Property Game_Number() As Integer
        Get
            Return iGameNum
        End Get
        Set(ByVal val As Integer)
            iGameNum = val
        End Set
    End Property

    Property Game_Plan() As String
        Get
            Return sGamePlan
        End Get
        Set(ByVal val As String)
            sGamePlan = val
        End Set
    End Property

    Property Game_Results() As String
        Get
            Return sGameResults
        End Get
        Set(ByVal val As String)
            sGameResults = val
        End Set
    End Property

    Property Played_Against() As String
        Get
            Return sPlayedAgainst
        End Get
        Set(ByVal val As String)
            sPlayedAgainst = val
        End Set
    End Property

#End Region

End Class
