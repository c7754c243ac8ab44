''' <summary>
''' Class to handle player positions for a break and game
''' Created: 10/09
''' </summary>
Public Class clsPlayerPositions
    ''' <summary>
    ''' Callers set the properties this class needs and then call a method. A value of -1 marks a
    ''' property as not set.
    ''' </summary>
    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private iPlayerPositionID As Integer
    Private iPlayerID As Integer
    Private iPositionID As Integer
    Private iGameID As Integer
    Private iBreakNum As Integer

    ''' <summary>
    ''' Class constructor which intantiates all the necessary objects and sets initial properties
    ''' Created: 7/09
    ''' </summary>
    Public Sub New()
        Try
            'Objects to create
            db = New clsDataAccess
            util = New clsUtilityLib

            'Set some defaults
            iPlayerID = -1
            iPositionID = -1
            iGameID = -1

        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.New->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Properties for the class
    ''' </summary>
    Public Property Player_Position_ID() As Integer
        Set(ByVal value As Integer)
            iPlayerPositionID = value
        End Set
        Get
            Return iPlayerPositionID
        End Get
    End Property
    Public Property Player_ID() As Integer
        Set(ByVal value As Integer)
            iPlayerID = value
        End Set
        Get
            Return iPlayerID
        End Get
    End Property
    Public Property Position_ID() As Integer
        Set(ByVal value As Integer)
            iPositionID = value
        End Set
        Get
            Return iPositionID
        End Get
    End Property
    Public Property Game_ID() As Integer
        Set(ByVal value As Integer)
            iGameID = value
        End Set
        Get
            Return iGameID
        End Get
    End Property
    Public Property Break_Number() As Integer
        Set(ByVal value As Integer)
            iBreakNum = value
        End Set
        Get
            Return iBreakNum
        End Get
    End Property

    ''' <summary>
    ''' Procedure to add a player to a position in a certain game/break
    ''' Required Properties: Player_Id, Position_ID, Game_ID, Break_Number
    ''' Created: 8/09
    ''' </summary>
    Public Sub AddPlayerPosition()
        Dim sSQL As String
        Dim iRowsAffected As Integer

        Try
            'check for required parameters
            If iPlayerID = -1 Or iPositionID = -1 Or iGameID = -1 Or iBreakNum = -1 Then
                Throw New Exception("Programming Error! Required values not passed in to method.")
            End If

            'build insert statement
            sSQL = "INSERT INTO Player_Positions (Player_ID, Position_ID, Game_ID, Break_Number) VALUES (" & iPlayerID & ", " & iPositionID & ", " & iGameID & ", " & iBreakNum & ")"

            'execute the sql
            db.ExecSQL(sSQL, iRowsAffected)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.AddPlayerPosition->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to return a datable of the players and the positions they are playing for the specified game AND BREAK
    ''' Required Properties: Game_ID, Break_Number
    ''' Output:
    '''   dtblPlayerPositions - datatable of the players and positions for the game
    ''' Created: 9/09
    ''' </summary>
    Public Function GetPlayerPositionsForGameAndBreak() As DataTable
        Dim dsResults As DataSet
        Dim iRowsAffected As Integer
        Dim sSQL As String
        Try
            dsResults = New DataSet
            'check for required parameeters
            If iGameID = -1 Or iBreakNum = -1 Then
                Throw New Exception("Programming Error! Game ID or Break Number not passed in to method.")
            End If
            'build select statement
            sSQL = "SELECT Player_Position_ID, Player_ID, Position_ID, Game_ID, Break_Number FROM Player_Positions WHERE Game_ID = " & iGameID & " AND Break_Number = " & iBreakNum & " ORDER BY Position_ID"

            'execute the sql
            db.ExecSQL(sSQL, iRowsAffected, dsResults)
            ' Tables(0) expects ExecSQL to have put a result table in dsResults.
            Return dsResults.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForGameAndBreak->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Function to return a datable of the players and the positions they are playing for the specified game 
    ''' Required Properties: Game_ID
    ''' Output:
    '''   dtblPlayerPositions - datatable of the players and positions for the game
    ''' Created: 8/09
    ''' </summary>
    Public Function GetPlayerPositionsForGame() As DataTable
        Dim dsResults As DataSet
        Dim iRowsAffected As Integer

        Try
            dsResults = New DataSet
            'check for required parameeters
            If iGameID = -1 Then
                Throw New Exception("Programming Error! Game ID not passed in to method.")
            End If
            'build select statement
            Dim sSQL As String
            ' These are inner joins, so a row is returned only when its player, position, group
            ' and game all exist. Break_Number is not selected; each row stands for one break,
            ' which is why counting rows counts breaks.
            sSQL = "SELECT player.Player_ID, player.Player_Name, groups.Group_ID, groups.Group_Name, pos.Position_ID, pos.Position_Name " & _
                        "FROM Player_Positions AS playerpos, Groups AS groups, " & _
                        "Positions AS pos, Players AS player, Games as games " & _
                        "WHERE games.Game_ID = " & iGameID & " " & _
                        "AND playerpos.Game_ID = games.Game_ID " & _
                        "AND player.Player_ID = playerpos.Player_ID " & _
                        "AND pos.Position_ID = playerpos.Position_ID " & _
                        "AND groups.Group_ID = pos.Group_ID " & _
                        "ORDER BY player.Player_Name"
            'execute the sql
            db.ExecSQL(sSQL, iRowsAffected, dsResults)
            Return dsResults.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForGame->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Function to return a datable of the players and the positions they played in all games of the specified season ID
    ''' Required Properties: none
    ''' Output:
    '''   dtblPlayerPositions - datatable of the players and positions for the season
    ''' Created: 10/09
    ''' </summary>
    Public Function GetPlayerPositionsForSeasonID(ByVal iSeasonID As Integer) As DataTable
        Dim dsResults As DataSet
        Dim iRowsAffected As Integer

        Try
            dsResults = New DataSet

            'build select statemtn
            Dim sSQL As String
            ' Same query as GetPlayerPositionsForGame, but it covers every game whose Season_ID
            ' matches. No property is checked, and a season with no games gives an empty table.
            sSQL = "SELECT player.Player_ID, player.Player_Name, groups.Group_ID, groups.Group_Name, pos.Position_ID, pos.Position_Name " & _
                        "FROM Player_Positions AS playerpos, Groups AS groups, " & _
                        "Positions AS pos, Players AS player, Games as games " & _
                        "WHERE games.Season_ID = " & iSeasonID & " " & _
                        "AND playerpos.Game_ID = games.Game_ID " & _
                        "AND player.Player_ID = playerpos.Player_ID " & _
                        "AND pos.Position_ID = playerpos.Position_ID " & _
                        "AND groups.Group_ID = pos.Group_ID " & _
                        "ORDER BY player.Player_Name"
            'execute the sql
            db.ExecSQL(sSQL, iRowsAffected, dsResults)
            Return dsResults.Tables(0)


        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForSeasonID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Procedure to delete all player positions assigned for the current game and break number
    ''' Required Properties: Game_ID, Break_Number
    ''' </summary>
    Public Sub DeletePlayerPositionsForGameAndBreak()
        Dim iRowsAffected As Integer
        Dim sSQL As String


        Try

            'check for required parameeters
            If iGameID = -1 Or iBreakNum = -1 Then
                Throw New Exception("Programming Error! Game ID or Break Number not passed in to method.")
            End If
            'build delete statement
            sSQL = "DELETE FROM Player_Positions WHERE Game_ID = " & iGameID & " AND Break_Number = " & iBreakNum

            'execute the sql
            db.ExecSQL(sSQL, iRowsAffected)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.DeletePlayerPositionsForGameAndBreak->" & ex.Message, ex)
        End Try

    End Sub
End Class
