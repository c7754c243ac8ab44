''' <summary>
''' Keeps the key values of one Result_Field_Value row (game, season, player, field, break, value
''' and team flag) as object state set through its properties, and each method builds SQL from that
''' state. Callers must set the IDs a method needs before calling it: the constructor leaves them at
''' -1, and the guarded methods throw when a required one is still -1. The sum methods read one
''' scalar through db.ExecScalarSQL, the list methods return the first table of a DataSet filled by
''' db.ExecSQL, and the season variants join Games on Game_ID to filter by Games.Season_ID. Every
''' method rethrows errors with its own name as a prefix, so nested messages read as a call chain.
''' </summary>
Public Class clsFieldResults ' used the get and save results from the picklist data tables
    ''' <summary>
    ''' Prefix for error text, giving messages such as "clsFieldResults.AddResults-&gt;" followed by
    ''' the inner message.
    ''' </summary>
    Private Const sCLASS_NAME As String = "clsFieldResults."
    Private iResultFieldValueID As Integer
    Private iGameID As Integer
    Private iPlayerID As Integer
    Private iBreakNum As Integer
    Private iFieldID As Integer
    Private iFieldValue As Integer
    ''' <summary>
    ''' Only AddResults reads this flag; the query methods take the team flag as a parameter
    ''' instead.
    ''' </summary>
    Private bIsOurTeam As Boolean
    ''' <summary>
    ''' Used only by the season methods, which match it against Games.Season_ID rather than any
    ''' column of Result_Field_Value.
    ''' </summary>
    Private iSeasonID As Integer
    Private util As clsUtilityLib
    Private db As clsDataAccess

    Public Sub New()
        Const sPROC_NAME As String = sCLASS_NAME & "New"

        Try
            util = New clsUtilityLib
            db = New clsDataAccess
            ' -1 is the "not set" marker that the guard checks test for, so a real ID of -1 cannot
            ' be queried.
            iResultFieldValueID = -1
            iGameID = -1
            iPlayerID = -1
            iFieldID = -1
            ' With these defaults, an AddResults call that sets only the game and field IDs
            ' inserts break 1 with a value of 0.
            iBreakNum = 1
            iFieldValue = 0
            iSeasonID = -1

        Catch ex As Exception
            ' The original exception is passed as the inner exception, so its stack trace is kept
            ' under the prefixed message.
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Sub

    Public Sub AddResults() 'for the game/field_id in the object...
        Const sPROC_NAME As String = sCLASS_NAME & "AddResults"
        Dim sSQL As String
        Dim iRet As Integer
        Try
            ' Only the game and field IDs are required; a player ID still at -1 is handed to
            ' util.NumberOrNull rather than rejected.
            If iGameID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programmming Error! Game ID or Field ID not passed in to method.")
            End If

            ' Result_Field_Value_ID is not in the column list, so this object's
            ' Result_Field_Value_ID property plays no part in the insert.
            sSQL = "INSERT INTO Result_Field_Value (Game_ID, Break_Number, Player_ID, Field_ID, Field_Value, Is_Our_Team) VALUES (" & _
                iGameID & ", " & iBreakNum & ", " & util.NumberOrNull(iPlayerID) & ", " & iFieldID & ", " & iFieldValue & ", " & util.BoolValue(bIsOurTeam) & ")"
            ' The count that ExecSQL writes to iRet is not checked, so an insert that affects no
            ' rows raises no error here.
            db.ExecSQL(sSQL, iRet)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sums Field_Value over every break and player for the set game and field, for one side only
    ''' as chosen by bOurTeam.
    ''' </summary>
    Public Function GetResultCountForGameAndFieldID(ByVal bOurTeam As Boolean) As Integer
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultCountForGameAndFieldID"
        Dim sSQL, sValue As String
        Try
            ' Start value kept if ExecScalarSQL leaves sValue unchanged.
            sValue = "0"
            ' Only the game ID is checked here; a field ID left at -1 goes into the query as
            ' written.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID or Field ID passed in to method.")
            End If
            sSQL = "SELECT SUM(Field_Value) FROM Result_Field_Value WHERE Game_ID = " & iGameID & " AND Field_ID = " & iFieldID & " AND Is_Our_Team = " & _
                util.BoolValue(bOurTeam)
            db.ExecScalarSQL(sSQL, sValue)

            ' An empty string gives 0; any other text is converted to Integer on return, so a
            ' scalar of "7" yields 7.
            Return IIf(sValue <> "", sValue, 0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function
    ''' <summary>
    ''' Returns the matching rows rather than a sum, one per break/player entry, for the set game
    ''' and field and the chosen side.
    ''' </summary>
    Public Function GetResultForGameAndFieldID(ByVal bOurTeam As Boolean) As DataTable
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultForGameAndFieldID"
        Dim dsData As DataSet
        Dim sSQL As String
        Dim iRet As Integer
        Try
            dsData = New DataSet
            If iGameID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Game ID or Field ID not passed in to method.")
            End If

            sSQL = "SELECT Result_Field_Value_ID, Game_ID, Break_Number, Player_ID, Field_ID, Field_Value, Is_Our_Team FROM Result_Field_Value WHERE Game_ID = " & _
                iGameID & " AND Field_ID = " & iFieldID & " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRet, dsData)
            ' ExecSQL is expected to fill at least one table; the first is returned.
            Return dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function
    ''' <summary>
    ''' Removes every row for the game, field and side at once, across all breaks and players; there
    ''' is no per-row delete by Result_Field_Value_ID.
    ''' </summary>
    Public Sub DeleteResultForGameAndFieldID(ByVal bOurTeam As Boolean)
        Const sPROC_NAME As String = sCLASS_NAME & "DeleteResultForGameAndFieldID"
        Dim sSQL As String
        Dim iRet As Integer
        Try

            If iGameID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Game ID or Field ID not passed in to method.")
            End If
            sSQL = "DELETE FROM Result_Field_Value WHERE Game_ID = " & iGameID & " AND Field_ID = " & iFieldID & " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRet)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Sub
   
    '******************************************************************
    'methods to get field_play (field_id) summations by player_id and game
    '******************************************************************
    Public Function GetResultCountForGamePlayerAndFieldID() As Integer
        ' Sums one player's Field_Value for the set game and field; all three IDs must be set.
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultCountForGamePlayerAndFieldID"
        Dim sSQL, sValue As String
        Try
            sValue = "0"
            If iGameID = -1 Or iPlayerID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Game ID, Player ID or Field ID not passed in to method.")
            End If
            ' No Is_Our_Team filter, so rows on either side with this Player_ID all count.
            sSQL = "SELECT SUM(Field_Value) FROM Result_Field_Value WHERE Game_ID = " & iGameID & " AND Player_ID = " & iPlayerID & " AND Field_ID = " & iFieldID
            db.ExecScalarSQL(sSQL, sValue)

            Return IIf(sValue <> "", sValue, 0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function

    '******************************************************************
    'methods to get field_play (field_id) summations by player_id and season
    '******************************************************************
    Public Function GetResultCountForSeasonPlayerAndFieldID() As Integer
        ' Sums one player's values for a field over every game of the set season.
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultCountForSeasonPlayerAndFieldID"
        Dim sSQL, sValue As String
        Try
            sValue = "0"
            If iSeasonID = -1 Or iPlayerID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Season ID, Player ID or Field ID not passed in to method.")
            End If
            ' The join keeps only result rows whose game belongs to the season; for example,
            ' values 2 and 3 in two games of season 4 give 5, while a game in another season adds
            ' nothing.
            sSQL = "SELECT SUM(Field_Value) FROM Result_Field_Value val, Games WHERE Games.Season_ID = " & iSeasonID & " AND val.Player_ID = " & iPlayerID & _
                " AND Games.Game_ID = val.Game_ID and val.Field_ID = " & iFieldID
            db.ExecScalarSQL(sSQL, sValue)

            Return IIf(sValue <> "", sValue, 0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function
    Public Function GetResultForSeasonPlayerAndFieldID() As DataTable
        ' Row-level version of the season/player/field sum, with the same three required IDs.
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultForSeasonPlayerAndFieldID"
        Dim dsData As DataSet
        Dim sSQL As String
        Dim iRet As Integer
        Try
            dsData = New DataSet
            If iSeasonID = -1 Or iPlayerID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Season ID, Player ID or Field ID not passed in to method.")
            End If

            ' Game_ID is qualified as Games.Game_ID because both joined tables have that column.
            sSQL = "SELECT Result_Field_Value_ID, Games.Game_ID, Break_Number, Player_ID, Field_ID, Field_Value, Is_Our_Team FROM Result_Field_Value val, Games WHERE Games.Season_ID = " & _
                iSeasonID & " AND val.Player_ID = " & iPlayerID & " AND Games.Game_ID = val.Game_ID and val.Field_ID = " & iFieldID
            db.ExecSQL(sSQL, iRet, dsData)
            Return dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function

    '******************************************************************
    'methods to get field_play (field_id) summations by season
    '******************************************************************
    Public Function GetResultCountForSeasonAndFieldID(ByVal bOurTeam As Boolean) As Integer
        ' Sums a field over the season for one side, over all players, using the same Games join.
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultCountForSeasonAndFieldID"
        Dim sSQL, sValue As String
        Try
            sValue = "0"
            If iSeasonID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Season ID or Field ID not passed in to method.")
            End If
            sSQL = "SELECT SUM(Field_Value) FROM Result_Field_Value val, Games WHERE Games.Season_ID = " & iSeasonID & _
                " AND val.Game_ID = Games.Game_ID AND val.Is_Our_Team = " & util.BoolValue(bOurTeam) & " AND val.Field_ID = " & iFieldID
            db.ExecScalarSQL(sSQL, sValue)


            Return IIf(sValue <> "", sValue, 0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function
    ''' <summary>
    ''' Returns the rows behind the season/side sum for the set field.
    ''' </summary>
    Public Function GetResultsForSeasonAndFieldID(ByVal bOurTeam As Boolean) As DataTable
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultsForSeasonAndFieldID"
        Dim dsData As DataSet
        Dim sSQL As String
        Dim iRet As Integer
        Try
            dsData = New DataSet
            If iSeasonID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Season ID or Field ID not passed in to method.")
            End If

            sSQL = "SELECT Result_Field_Value_ID, Games.Game_ID, Break_Number, Player_ID, Field_ID, Field_Value, Is_Our_Team FROM Result_Field_Value val, Games WHERE Games.Season_ID = " & _
                iSeasonID & " AND Games.Game_ID = val.Game_ID AND val.Field_ID = " & iFieldID & " AND Is_Our_Team = " & util.BoolValue(bOurTeam)
            db.ExecSQL(sSQL, iRet, dsData)
            Return dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function
    
    '******************************************************************
    'methods to get field_play (field_id) summations by player
    '******************************************************************
    Public Function GetResultCountForPlayerAndFieldID() As Integer
        ' Sums a player's values for a field over every game and season in the table, with no
        ' game, season or side filter.
        Const sPROC_NAME As String = sCLASS_NAME & "GetResultCountForPlayerAndFieldID"
        Dim sSQL, sValue As String
        Try
            sValue = "0"
            If iPlayerID = -1 Or iFieldID = -1 Then
                Throw New Exception("Programming Error! Player ID or Field ID not passed in to method.")
            End If

            ' Season and game IDs are ignored here, so they may be left at -1.
            sSQL = "SELECT SUM(Field_Value) FROM Result_Field_Value WHERE Player_ID = " & iPlayerID & " AND Field_ID = " & iFieldID
            db.ExecScalarSQL(sSQL, sValue)

            Return IIf(sValue <> "", sValue, 0)

        Catch ex As Exception
            Throw New Exception(sPROC_NAME & "->" & ex.Message, ex)
        End Try

    End Function

    '******************************************************************
    'public properties for class
    '******************************************************************

    Public Property Result_Field_Value_ID() As Integer
        Get
            Return iResultFieldValueID
        End Get
        Set(ByVal Value As Integer)
            iResultFieldValueID = Value
        End Set
    End Property

    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Integer)
            ' Setting -1 again marks the game as unset, so the guarded game methods throw.
            iGameID = Value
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

    Public Property Break_Number() As Integer
        Get
            Return iBreakNum
        End Get
        Set(ByVal Value As Integer)
            iBreakNum = Value
        End Set
    End Property

    Public Property Field_ID() As Integer
        Get
            Return iFieldID
        End Get
        Set(ByVal Value As Integer)
            iFieldID = Value
        End Set
    End Property

    Public Property Field_Value() As Integer
        Get
            Return iFieldValue
        End Get
        Set(ByVal Value As Integer)
            iFieldValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by AddResults; setting it does not change the side used by the query methods.
    ''' </summary>
    Public Property Is_Our_Team() As Boolean
        Get
            Return bIsOurTeam
        End Get
        Set(ByVal Value As Boolean)
            bIsOurTeam = Value
        End Set
    End Property

    ''' <summary>
    ''' Needed only by the methods that join Games; the game-based methods ignore it.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property
End Class
