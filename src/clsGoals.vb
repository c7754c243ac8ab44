' Reads and writes rows of the Goals table, each holding a goal count for one of our players or
' for the opposing side in one break of one game. Callers set the ID properties first and then
' call a method. Each method checks the IDs it needs against the -1 sentinel set in the
' constructor, and throws before any SQL is built if one is missing. Queries are built by
' concatenating those IDs into SQL and run through the class's clsDataAccess instance. Results
' come back either as a scalar SUM or as the first table of a DataSet. Every failure is rethrown
' with a 'clsGoals.Method->' prefix, so nested messages trace the call path.
Option Explicit On

Public Class clsGoals
    ''' <summary>
    ''' These fields mirror the Goals columns, plus Season and Team IDs used only for filtering; -1
    ''' in an ID field means the caller has not set it.
    ''' </summary>
    Private iGoalID As Integer
    Private iGameID As Integer
    Private iBreakNum As Integer
    Private iPlayerID As Integer
    Private iGoals As Integer
    Private bIsOurTeam As Boolean
    ''' <summary>
    ''' Season and team are not Goals columns; they only narrow the queries that join Games and
    ''' Seasons.
    ''' </summary>
    Private iSeasonID As Integer
    Private iTeamID As Integer
    Private util As clsUtilityLib
    Private db As clsDataAccess
    ''' <summary>
    ''' Sets every ID to -1 so each method's guard can tell that an ID is unset. Break_Number starts
    ''' at 1 and Goals at 0, while Is_Our_Team keeps its Boolean default of False.
    ''' </summary>
    Public Sub New()
        Try
            util = New clsUtilityLib
            db = New clsDataAccess
            iGoalID = -1
            iGameID = -1
            iPlayerID = -1
            iGoals = 0
            iBreakNum = 1
            iSeasonID = -1
            iTeamID = -1
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message gets the
            ' class and method name as a prefix.
            Throw New Exception("clsGoals.New->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row from the current field values. Only Game_ID is checked, so Break_Number 1,
    ''' Goals 0 and Is_Our_Team False are written if the caller left them at their defaults. Goal_ID
    ''' is not part of the insert.
    ''' </summary>
    Public Sub AddGoals()
        Try
            If iGameID = -1 Then
                Throw New Exception("Programmming Error! Game ID not passed in to method.")
            End If
            Dim sSQL As String
            ' The player ID goes through util.NumberOrNull, while the other numbers are
            ' concatenated directly.
            sSQL = "INSERT INTO Goals (Game_ID, Break_Number, Player_ID, Goals, Is_Our_Team) VALUES (" & _
                    iGameID & ", " & iBreakNum & ", " & util.NumberOrNull(iPlayerID) & ", " & iGoals & ", " & _
                    util.BoolValue(bIsOurTeam) & ")"
            db.ExecSQL(sSQL)
        Catch ex As Exception
            Throw New Exception("clsGoals.AddGoals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums one side's goals over every break of the current game.
    ''' </summary>
    Public Function GetGoalCountForGameID(ByVal bOurTeam As Boolean) As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals WHERE Game_ID = " & iGameID & " AND Is_Our_Team = " & _
                util.BoolValue(bOurTeam)
            db.ExecScalarSQL(sSQL, sGoals)
            ' An empty sGoals returns 0; otherwise text such as '4' converts to 4.
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForGameID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' The break comes from the iBreakNum parameter, which shadows the field of the same name, so
    ''' the Break_Number property has no effect here. Goals are tied to the season through the join
    ''' on Game_ID with Games.
    ''' </summary>
    Public Function GetGoalCountForSeasonAndBreak(ByVal iBreakNum As Integer, ByVal bOurTeam As Boolean) As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals, Games WHERE Games.Season_ID = " & iSeasonID & _
                " AND Goals.Break_Number = " & iBreakNum & " AND Goals.Is_Our_Team = " & _
                util.BoolValue(bOurTeam) & " AND Goals.Game_ID = Games.Game_ID"
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForSeasonAndBreak->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns one side's goal rows for the current game. Goals is aliased as Field_Value, so
    ''' callers read the count under that column name.
    ''' </summary>
    Public Function GetGoalsForGameID(ByVal bOurTeam As Boolean) As DataTable
        Try
            Dim ds As DataSet = New DataSet, sSQL As String, iRecCnt As Integer
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If
            sSQL = "SELECT Goal_ID, Game_ID, Break_Number, Player_ID, Goals AS Field_Value, Is_Our_Team " & _
                "FROM Goals WHERE Game_ID = " & iGameID & " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalsForGameID->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetGoalsForGameAndBreak(ByVal bOurTeam As Boolean, ByVal iBreak As Integer) As DataTable
        Try
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String
            If iGameID = -1 Then
                Throw New Exception("Programming Error! Game ID not passed in to method.")
            End If

            ' Our-team rows join Players to add Player_Name; because this is an inner join, a goal
            ' whose Player_ID has no Players row is left out.
            If bOurTeam Then
                sSQL = "SELECT Goal_ID, Game_ID, Break_Number, Goals.Player_ID, Goals AS Field_Value, " & _
                    "Is_Our_Team, Player_Name FROM Goals, Players WHERE Game_ID = " & iGameID & _
                    " AND Break_Number = " & iBreak & " AND Is_Our_Team = " & util.BoolValue(bOurTeam) & _
                    " AND Players.Player_ID = Goals.Player_ID"
            Else
                ' Opponent rows have no player to join, so an empty literal Player_Name keeps both
                ' branches returning the same columns.
                sSQL = "SELECT Goal_ID, Game_ID, Break_Number, Player_ID, Goals AS Field_Value, " & _
                    "Is_Our_Team, '' AS Player_Name FROM Goals WHERE " & _
                    "Game_ID = " & iGameID & " AND Break_Number = " & iBreak & _
                    " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            End If

            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalsForGameAndBreak->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns one side's goal rows for every game of the current season, found through the Games
    ''' join.
    ''' </summary>
    Public Function GetGoalsForSeasonID(ByVal bOurTeam As Boolean) As DataTable
        Try
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Goal_ID, Goals.Game_ID, Break_Number, Player_ID, Goals AS Field_Value, " & _
                    "Is_Our_Team FROM Goals, Games WHERE Games.Season_ID = " & iSeasonID & _
                    " AND Goals.Game_ID = Games.Game_ID AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalsForSeasonID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Removes only the chosen side's rows for the current game, so the other side's goals stay.
    ''' iRecCnt is filled by the call but not returned.
    ''' </summary>
    Public Sub DeleteGoalsForGameID(ByVal bOurTeam As Boolean)
        Try
            Dim iRecCnt As Integer, sSQL As String
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If
            sSQL = "DELETE FROM Goals WHERE Game_ID = " & iGameID & " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRecCnt)
        Catch ex As Exception
            Throw New Exception("clsGoals.DeleteGoalsForGameID->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counts one player's goals in one game across all breaks; both IDs must be set or the method
    ''' throws.
    ''' </summary>
    Public Function GetGoalCountForGameIDAndPlayerID() As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iGameID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! Game ID or Player ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals WHERE Game_ID = " & iGameID & " AND Player_ID = " & iPlayerID
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForGameIDAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sums one player's goals over every game of the current season.
    ''' </summary>
    Public Function GetGoalCountForSeasonIDAndPlayerID() As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iSeasonID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! Season ID or Player ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals, Games WHERE Games.Season_ID = " & iSeasonID & _
                    " AND Goals.Player_ID = " & iPlayerID & " AND Games.Game_ID = Goals.Game_ID"
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForSeasonIDAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetGoalsForSeasonIDAndPlayerID() As DataTable
        Try
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String
            If iSeasonID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! Season ID or Player ID not passed in to method.")
            End If

            ' The Goals column is returned twice, once as Goals and once as Field_Value, so
            ' callers can use either name.
            sSQL = "SELECT Goal_ID, Goals.Game_ID, Break_Number, Player_ID, Goals, Is_Our_Team, Goals AS Field_Value FROM " & _
                    "Goals, Games WHERE Games.Season_ID = " & iSeasonID & " AND Goals.Player_ID = " & iPlayerID & _
                    " AND Games.Game_ID = Goals.Game_ID"
            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalsForSeasonIDAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sums one side's goals over all games of the current season.
    ''' </summary>
    Public Function GetGoalCountForSeasonID(ByVal bOurTeam As Boolean) As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals, Games WHERE Games.Season_ID = " & iSeasonID & _
                    " AND Goals.Game_ID = Games.Game_ID AND Goals.Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForSeasonID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Has no game, season or side filter, so the total covers every stored row for the player.
    ''' </summary>
    Public Function GetGoalCountForPlayerID() As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iPlayerID = -1 Then
                Throw New Exception("Programming Error! Player ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals WHERE Player_ID = " & iPlayerID
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Walks from Seasons to Games to Goals, so the total covers every season whose Team_ID
    ''' matches.
    ''' </summary>
    Public Function GetGoalCountForTeamID(ByVal bOurTeam As Boolean) As Integer
        Try
            Dim sGoals As String = "0", sSQL As String
            If iTeamID = -1 Then
                Throw New Exception("Programming Error! Team ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Goals) FROM Goals, Games, Seasons WHERE Seasons.Team_ID = " & iTeamID & _
                   " AND Games.Season_ID = Seasons.Season_ID AND Goals.Game_ID = Games.Game_ID AND Goals.Is_Our_Team = " & _
                   util.BoolValue(bOurTeam)
            db.ExecScalarSQL(sSQL, sGoals)
            Return CInt(IIf(sGoals <> "", sGoals, 0))
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGoalCountForTeamID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns one row per game in the season, with both sides' totals from correlated subqueries
    ''' and won, lost and tied flags. For example, our_goals 3 and their_goals 1 give won 1, lost 0
    ''' and tied 0.
    ''' </summary>
    Public Function GetGameGoalsForSeason() As DataTable
        Try
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to this method.")
            End If

            sSQL = "SELECT Game_ID, (SELECT SUM(Goals) FROM Goals WHERE Game_ID = Games.Game_ID AND " & _
                "Is_Our_Team = " & util.BoolValue(True) & ") AS our_goals, " & _
                "(SELECT SUM(Goals) FROM Goals WHERE Game_ID = Games.Game_ID AND " & _
                "Is_Our_Team = " & util.BoolValue(False) & ") AS their_goals, " & _
                "IIf(our_goals>their_goals,1,0) AS won, IIf(our_goals<their_goals,1,0) AS lost, " & _
                "IIf(our_goals=their_goals,1,0) AS tied " & _
                "FROM Games WHERE Season_ID= " & iSeasonID & " ORDER BY Game_ID"

            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGameGoalsForSeason->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Has the same shape as GetGameGoalsForSeason, but covers every season whose Team_ID matches,
    ''' joining Seasons to pick the games.
    ''' </summary>
    Public Function GetGameGoalsForTeam() As DataTable
        Try
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String

            If iTeamID = -1 Then
                Throw New Exception("Programming Error! No Team ID passed in to this method.")
            End If

            sSQL = "SELECT Game_ID, (SELECT SUM(Goals) FROM Goals WHERE Game_ID = Games.Game_ID AND " & _
                "Is_Our_Team = " & util.BoolValue(True) & ") AS our_goals, " & _
                "(SELECT SUM(Goals) FROM Goals WHERE Game_ID = Games.Game_ID AND " & _
                "Is_Our_Team = " & util.BoolValue(False) & ") AS their_goals, " & _
                "IIf(our_goals>their_goals,1,0) AS won, IIf(our_goals<their_goals,1,0) AS lost, " & _
                "IIf(our_goals=their_goals,1,0) AS tied " & _
                "FROM Games, Seasons WHERE Team_ID = " & iTeamID & " AND Games.Season_ID = Seasons.Season_ID " & _
                "ORDER BY Game_ID"

            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGameGoalsForTeam->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns our goals per position group for the given seasons, and passes the overall our-team
    ''' total back through the ByRef iTotalGoals.
    ''' </summary>
    Public Function GetGroupGoalCounts(ByVal iaSeasonIDs As ArrayList, ByRef iTotalGoals As Integer) As DataTable
        Try
            ' The loop variable iSeasonID is a local that shadows the field, so the Season_ID
            ' property is neither read nor changed.
            Dim ds As DataSet = New DataSet, iRecCnt As Integer, sSQL As String, iSeasonID As Integer
            Dim sSeasonIDs As String = "", sTotalGoals As String = ""

            If iaSeasonIDs.Count < 1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If

            ' Builds the comma list for the IN clause; season IDs 3 and 7 give '3, 7'.
            For Each iSeasonID In iaSeasonIDs
                If sSeasonIDs = "" Then
                    sSeasonIDs = sSeasonIDs & iSeasonID
                Else
                    sSeasonIDs = sSeasonIDs & ", " & iSeasonID
                End If
            Next

            ' This first query gets the total, which later becomes the divisor for each group's
            ' percentage.
            sSQL = "SELECT SUM(Goals) FROM Games, Goals WHERE " & _
                    "Games.Season_ID IN (" & sSeasonIDs & ") AND Goals.Game_ID = Games.Game_ID AND " & _
                    "Goals.Is_Our_Team = True"
            Call db.ExecScalarSQL(sSQL, sTotalGoals)
            If sTotalGoals <> "" Then
                iTotalGoals = CInt(sTotalGoals)
            Else
                iTotalGoals = 0
            End If

            ' Each goal is credited to a group through a player position row with the same game,
            ' break and player, so a goal without such a row counts in the total but in no group.
            ' Example: a group with 5 of 20 total goals gives (5 / 20) * 100 = 25, which is
            ' formatted with '##.##' and followed by '%'.
            sSQL = "SELECT SUM(GOALS) AS Total_Goals, Group_Name, FORMAT((Total_Goals / " & iTotalGoals & _
                        ") * 100, '##.##') + '%'  AS Percentage " & _
                        "FROM Goals, GAMES, PLAYER_POSITIONS, POSITIONS, GROUPS " & _
                        "WHERE GAMES.SEASON_ID IN (" & sSeasonIDs & ") AND GOALS.GAME_ID = GAMES.GAME_ID " & _
                        "AND GOALS.IS_OUR_TEAM = TRUE " & _
                        "AND PLAYER_POSITIONS.GAME_ID = GOALS.GAME_ID AND " & _
                        "PLAYER_POSITIONS.BREAK_NUMBER = GOALS.BREAK_NUMBER AND " & _
                        "PLAYER_POSITIONS.PLAYER_ID = GOALS.PLAYER_ID AND " & _
                        "POSITIONS.POSITION_ID = PLAYER_POSITIONS.POSITION_ID AND " & _
                        "GROUPS.GROUP_ID = POSITIONS.GROUP_ID " & _
                        "GROUP BY GROUP_NAME"

            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGoals.GetGroupGoalCounts->" & ex.Message, ex)
        End Try
    End Function

    Public Property Goal_ID() As Integer
        Get
            Return iGoalID
        End Get
        Set(ByVal Value As Integer)
            iGoalID = Value
        End Set
    End Property

    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Integer)
            iGameID = Value
        End Set
    End Property

    Public Property Break_Number() As Integer
        Get
            Return iBreakNum
        End Get
        Set(ByVal Value As Integer)
            iBreakNum = Value
        End Set
    End Property

    Public Property Player_ID() As Integer
        Get
            Return iPlayerID
        End Get
        Set(ByVal Value As Integer)
            iPlayerID = Value
        End Set
    End Property

    Public Property Goals() As Integer
        Get
            Return iGoals
        End Get
        Set(ByVal Value As Integer)
            iGoals = Value
        End Set
    End Property

    Public Property Is_Our_Team() As Boolean
        Get
            Return bIsOurTeam
        End Get
        Set(ByVal Value As Boolean)
            bIsOurTeam = Value
        End Set
    End Property

    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

    ''' <summary>
    ''' This property is declared without a type, so it returns Object; the setter converts the
    ''' value with CInt, which throws on input that cannot convert.
    ''' </summary>
    Public Property Team_ID()
        Get
            Return iTeamID
        End Get
        Set(ByVal Value)
            iTeamID = CInt(Value)
        End Set
    End Property
End Class
