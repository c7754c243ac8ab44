' Reads and writes rows of a Seasons table, and reads season and player links from Season_Players,
' through clsDataAccess. An instance acts as one season record: its properties hold the columns,
' GetSeasonForSeasonID fills them, and AddSeason, UpdateSeason and CopySeason write them back.
' Season and team IDs start at -1, meaning unset. Methods that need an ID throw before any SQL is
' built, so callers must set Season_ID or Team_ID through the properties first. Every method wraps
' a failure in a new exception whose message is prefixed with the class and method name and whose
' inner exception is the original.
Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class clsSeasons

    ''' <summary>
    ''' Every query goes through this helper: SQL text plus a rows counter, and for reads a DataSet
    ''' whose first table holds the result.
    ''' </summary>
    Private db As clsDataAccess
    Private util As clsUtilityLib

    ''' <summary>
    ''' iSeasonID and iTeamID use -1 as the "not set" marker that the guard checks compare against.
    ''' </summary>
    Private iSeasonID As Integer
    Private iTeamID As Integer
    Private sSeasonName As String
    Private iMaxPlayers As Integer
    Private iNumBreaks As Integer

    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            ' Both IDs start at the -1 marker so the other methods can tell that no ID has been
            ' supplied yet.
            iTeamID = -1
            iSeasonID = -1

        Catch ex As Exception
            ' Nested wrappers build a message path such as "clsSeasons.New->" followed by the
            ' inner message.
            Throw New Exception("clsSeasons.New->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gets all the Seasons for Team.
    ''' </summary>
    ''' <returns>Seasons in a datatable</returns>
    Public Function GetSeasonsForTeam() As DataTable
        Try
            Dim rows As Integer
            Dim ds As DataSet
            Dim strSQL As String

            ds = New DataSet

            ' This reads the instance field rather than taking a parameter, so the Team_ID
            ' property must be set before the call.
            If iTeamID = -1 Then
                Throw New Exception("Programming Error! No Team ID passed in to the method.")
            End If

            strSQL = "SELECT Season_ID, Team_ID, Season_Name, Max_Players_On_Field, Number_Of_Breaks FROM Seasons" & _
                " WHERE Team_ID = " & iTeamID & _
                " ORDER BY Season_ID DESC"

            db.ExecSQL(strSQL, rows, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForTeam->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Gets all the Seasons for Player.
    ''' </summary>
    ''' <param name="iPlayerID">The Player ID</param>
    ''' <returns>Seasons in a datatable</returns>
    Public Function GetSeasonsForPlayerID(ByVal iPlayerID As Integer) As DataTable
        Try
            Dim rows As Integer
            Dim ds As DataSet
            Dim strSQL As String

            ds = New DataSet

            ' Only the link table is read here, so there is no team filter and no season name or
            ' settings, just ID pairs.
            strSQL = "SELECT Season_ID, Player_ID FROM Season_Players" & _
                " WHERE Player_ID = " & iPlayerID & _
                " ORDER BY Season_ID DESC"

            db.ExecSQL(strSQL, rows, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Gets all the Seasons for Team and Player.
    ''' </summary>
    ''' <param name="iTeamID">Team ID</param>
    ''' <param name="iPlayerID">The Player ID</param>
    ''' <returns>Seasons in a datatable</returns>
    Public Function GetSeasonsForTeamAndPlayerID(ByVal iTeamID As Integer, ByVal iPlayerID As Integer) As DataTable
        Try
            Dim rows As Integer
            Dim ds As DataSet
            Dim strSQL As String

            ds = New DataSet

            ' The iTeamID parameter hides the field of the same name, so this method filters on
            ' the argument and leaves instance state untouched. The join on Season_ID keeps only
            ' links whose season belongs to that team.
            strSQL = "SELECT sp.Season_ID, sp.Player_ID FROM Season_Players sp, seasons s" & _
                " WHERE s.Team_ID = " & iTeamID & _
                " AND sp.Player_ID = " & iPlayerID & _
                " AND s.Season_ID = sp.Season_ID" & _
                " ORDER BY sp.Season_ID DESC"

            db.ExecSQL(strSQL, rows, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForTeamAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Gets an Season.
    ''' </summary>
    Public Sub GetSeasonForSeasonID()
        Try
            Dim rows As Integer
            Dim ds As DataSet
            Dim strSQL As String

            ds = New DataSet

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to the method.")
            End If

            strSQL = "SELECT Season_ID, Team_ID, Season_Name, Max_Players_On_Field, Number_Of_Breaks FROM Seasons" & _
                " WHERE Season_ID = " & iSeasonID

            db.ExecSQL(strSQL, rows, ds)

            ' When no row matches, the fields keep whatever they held before, and the Sub gives
            ' the caller no signal of this. Only row 0 is read.
            If ds.Tables(0).Rows.Count > 0 Then
                iSeasonID = util.DsIntField(ds.Tables(0), 0, "Season_ID", 0)
                iTeamID = util.DsIntField(ds.Tables(0), 0, "Team_ID", 0)
                sSeasonName = util.DsStrField(ds.Tables(0), 0, "Season_Name", False, Nothing)
                iMaxPlayers = util.DsIntField(ds.Tables(0), 0, "Max_Players_On_Field", 0)
                iNumBreaks = util.DsIntField(ds.Tables(0), 0, "Number_Of_Breaks", 0)
            End If

        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonForSeasonID->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an Season.
    ''' </summary>
    Public Sub AddSeason()
        Try
            Dim rows As Integer
            Dim strSQL As String

            ' In Visual Basic, comparing Nothing to "" is True, so a name that was never set is
            ' rejected here as well as an empty one.
            If iTeamID = -1 Or sSeasonName = "" Then
                Throw New Exception("Programming Error! Team ID or Season Name passed in to the method.")
            End If

            ' Season_ID is left out of the column list, so the database assigns it and iSeasonID
            ' is not updated by this method.
            strSQL = "INSERT INTO Seasons (Team_ID, Season_Name, Max_Players_On_Field, Number_Of_Breaks)" & _
                " VALUES (" & iTeamID & _
                ", '" & util.AddApostrophe(sSeasonName) & "'" & _
                ", " & iMaxPlayers & _
                ", " & iNumBreaks & _
                ")"

            db.ExecSQL(strSQL, rows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsSeasons.AddSeason->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates an Season.
    ''' </summary>
    Public Sub UpdateSeason()
        Try
            Dim rows As Integer
            Dim strSQL As String

            ' The name is not checked here, so an empty or unset name is written as it stands.
            If iSeasonID = -1 Or iTeamID = -1 Then
                Throw New Exception("Programming Error! Season ID or Team ID not passed in to the method.")
            End If

            ' Every column is overwritten from the current fields. To change a single value
            ' safely, load the season with GetSeasonForSeasonID first.
            strSQL = "UPDATE Seasons" & _
                " SET Season_Name = '" & util.AddApostrophe(sSeasonName) & "'" & _
                ", Team_ID = " & iTeamID & _
                ", Max_Players_On_Field = " & iMaxPlayers & _
                ", Number_Of_Breaks = " & iNumBreaks & _
                " WHERE Season_ID = " & iSeasonID

            db.ExecSQL(strSQL, rows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsSeasons.UpdateSeason->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Copy an Season.
    ''' </summary>
    ''' <returns>The ID of the Season Copied</returns>
    Public Function CopySeason() As Integer
        Try
            Dim rows As Integer
            Dim ds As DataSet
            Dim strSQL As String
            Dim strNewSeasonID As String

            ds = New DataSet
            strNewSeasonID = "-1"

            If iTeamID = -1 Or iSeasonID = -1 Or sSeasonName = "" Then
                Throw New Exception("Programming Error! Team ID, Season ID or Season Name not passed in to the method.")
            End If

            ' Max players and breaks come from the source season in the database and overwrite any
            ' values set on the instance. The team and name come from the instance, so the caller
            ' sets the new ones first. For example, source season 5 with 11 players and 2 breaks,
            ' Team_ID 3 and name "Spring", gives a new row of 3, "Spring", 11, 2.
            strSQL = "SELECT Max_Players_On_Field, Number_Of_Breaks FROM Seasons" & _
                " WHERE Season_ID = " & iSeasonID
            db.ExecSQL(strSQL, rows, ds)
            ' If the source season is not found and ExecSQL reports 0 rows, the current field
            ' values are copied instead.
            If rows > 0 Then
                iMaxPlayers = util.DsIntField(ds.Tables(0), 0, "Max_Players_On_Field", 0)
                iNumBreaks = util.DsIntField(ds.Tables(0), 0, "Number_Of_Breaks", 0)
            End If

            strSQL = "INSERT INTO Seasons (Team_ID, Season_Name, Max_Players_On_Field, Number_Of_Breaks)" & _
                " VALUES (" & iTeamID & _
                ", '" & util.AddApostrophe(sSeasonName) & "'" & _
                ", " & iMaxPlayers & _
                ", " & iNumBreaks & _
                ")"

            ' The new season's ID is the key the insert gave it.
            db.ExecInsertSQL(strSQL, rows, strNewSeasonID)

            ' Stays -1 when the insert reports no rows, since strNewSeasonID starts as "-1".
            CopySeason = CInt(strNewSeasonID)

        Catch ex As Exception
            Throw New Exception("clsSeasons.CopySeason->" & ex.Message, ex)
        End Try
    End Function

#Region " Properties "

    ''' <summary>
    ''' The properties do plain field access with no validation; the -1 checks happen only in the
    ''' methods that use the values.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

    Public Property Team_ID() As Integer
        Get
            Return iTeamID
        End Get
        Set(ByVal Value As Integer)
            iTeamID = Value
        End Set
    End Property

    Public Property Season_Name() As String
        Get
            Return sSeasonName
        End Get
        Set(ByVal Value As String)
            sSeasonName = Value
        End Set
    End Property

    Public Property Max_Players_On_Field() As Integer
        Get
            Return iMaxPlayers
        End Get
        Set(ByVal Value As Integer)
            iMaxPlayers = Value
        End Set
    End Property

    Public Property Number_Of_Breaks() As Integer
        Get
            Return iNumBreaks
        End Get
        Set(ByVal Value As Integer)
            iNumBreaks = Value
        End Set
    End Property


#End Region
End Class
