Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' clsPlayers works on the state held in its properties. Set Season_ID, Team_ID, Player_ID or
''' Player_Name first, then call a method. An ID of -1 means not set, and methods that need that ID
''' throw before any SQL runs.
''' </summary>
Public Class clsPlayers

    ' object variables
    Private db As clsDataAccess
    Private util As clsUtilityLib

    ' mapped state variables
    Private iPlayerID As Integer
    Private iSeasonID As Integer
    Private iTeamID As Integer
    Private sPlayerName As String
    Private sPlayerFirstName As String
    Private sPlayerLastName As String
    Private sParents As String
    Private sAddress As String
    Private sPhone As String
    Private sEmail As String
    Private sPlayerComments As String
    Private bIsActive As Boolean


    ' ***************************************************************************************
    ' Routine:  New
    ' 
    ' Description:  Constructor for the clsPlayers Class
    ' 
    ' Parameters:   n/a
    '  
    ' Returns:      n/a
    '
    ' ***************************************************************************************
    Public Sub New()

        Try

            db = New clsDataAccess
            util = New clsUtilityLib

            ' set the initial state to be inactive
            iSeasonID = -1
            iTeamID = -1
            iPlayerID = -1
            ' New players default to active, so AddPlayer stores them as active unless Is_Active
            ' is set to False first.
            bIsActive = True

        Catch excep As Exception
            Throw New Exception("clsPlayers.New->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  GetAllPlayers
    ' 
    ' Description:  This routine returns all of the Players for the current Season
    ' 
    ' Parameters:   ByVal bFirstRowNull As Boolean -
    '               ByVal bOnlyGetActive As Boolean - if true, then only return active players
    '
    ' Returns:      DataTable
    '
    ' ***************************************************************************************
    Public Function GetAllPlayers(Optional ByVal bFirstRowNull As Boolean = False, Optional ByVal bOnlyGetActive As Boolean = True) As DataTable

        Dim dsPlayers As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String
        Dim sFirstRow As String
        Dim sOnlyActive As String

        Try

            dsPlayers = New DataSet

            sFirstRow = ""
            sOnlyActive = ""

            ' The extra row has Player_ID -1 and an empty name, so the ascending sort puts it
            ' first as a blank choice. UNION drops duplicate rows, so the blank row appears once.
            ' Because it selects FROM Players, an empty Players table gives no blank row at all.
            If bFirstRowNull = True Then
                ' This must list as many columns as the main SELECT, eleven, in the same order.
                ' Add a NULL here whenever a column is added there.
                sFirstRow = "UNION SELECT -1, '', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL FROM Players "
            End If

            ' The WHERE sits before the UNION, so it filters only the player rows and never
            ' removes the blank row.
            If bOnlyGetActive = True Then
                sOnlyActive = "WHERE Is_Active = " & util.BoolValue(True) & " "
            End If

            ' The ORDER BY at the end sorts the combined result, blank row included. In SQL
            ' Server, joining names with + gives a NULL full name when either part is NULL.
            sSQL = "SELECT Player_ID, Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active, Player_First_Name + ' ' + Player_Last_Name AS Player_Full_Name FROM Players " & sOnlyActive & sFirstRow & "ORDER BY Player_Name ASC"

            ' execute the sql and return the Players Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPlayers)

            GetAllPlayers = dsPlayers.Tables(0)

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetAllPlayers->" & excep.Message, excep)
        End Try

    End Function

    ' ***************************************************************************************
    ' Routine:  GetPlayersForSeasonID
    ' 
    ' Description:  This routine returns all the Players for a given Season
    ' 
    ' Parameters:   ByVal bFirstRowNull As Boolean -
    '
    ' Returns:      DataTable
    '
    ' ***************************************************************************************
    Public Function GetPlayersForSeasonID(Optional ByVal bFirstRowNull As Boolean = False) As DataTable

        Dim dsPlayers As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPlayers = New DataSet

            ' Season_ID must be set through the property first. Only the link rows in
            ' Season_Players decide which players belong to the season.
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Players.Player_ID, Season_ID, Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active, Player_First_Name + ' ' + Player_Last_Name AS Player_Full_Name FROM Players, Season_Players WHERE Season_ID = " & iSeasonID & " AND Players.Player_ID = Season_Players.Player_ID ORDER BY Player_Name ASC"

            ' execute the sql and return the Players Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPlayers)

            GetPlayersForSeasonID = dsPlayers.Tables(0)

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetPlayersForSeasonID->" & excep.Message, excep)
        End Try

    End Function

    ' ***************************************************************************************
    ' Routine:  GetPlayerCountForSeasonID
    ' 
    ' Description:  This routine returns the count of Players for a given Season
    ' 
    ' Parameters:   
    '
    ' Returns:      Integer
    '
    ' ***************************************************************************************
    Public Function GetPlayerCountForSeasonID() As Integer

        Dim sPlayerCount As String
        Dim sSQL As String

        Try

            sPlayerCount = ""

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT COUNT(Season_Players.Player_ID) FROM Season_Players WHERE Season_ID = " & iSeasonID

            ' execute the sql and return the Player count
            db.ExecScalarSQL(sSQL, sPlayerCount)

            ' An empty scalar result counts as zero. Otherwise the text is converted, so "12"
            ' gives 12.
            GetPlayerCountForSeasonID = CType(IIf(sPlayerCount = "", 0, sPlayerCount), Integer)

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetPlayerCountForSeasonID->" & excep.Message, excep)
        End Try

    End Function

    ' ***************************************************************************************
    ' Routine:  GetPlayersForTeamID
    ' 
    ' Description:  This routine returns all the Players for all Seasons for a given Team
    ' 
    ' Parameters:   none
    '
    ' Returns:      DataTable
    '
    ' ***************************************************************************************
    Public Function GetPlayersForTeamID() As DataTable

        Dim dsPlayers As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPlayers = New DataSet

            ' Team_ID must be set first. A player who was on several seasons of the team appears
            ' once per season, each row carrying that Season_ID.
            If iTeamID = -1 Then
                Throw New Exception("Programming Error! No Team ID passed in to method.")
            End If

            sSQL = "SELECT Players.Player_ID, Seasons.Season_ID, Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active, Player_First_Name + ' ' + Player_Last_Name AS Player_Full_Name FROM Players, Season_Players, Seasons WHERE Seasons.Team_ID = " & iTeamID & " AND Season_Players.Season_ID = Seasons.Season_ID AND Players.Player_ID = Season_Players.Player_ID ORDER BY Players.Player_Name ASC"

            ' execute the sql and return the Players Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPlayers)

            GetPlayersForTeamID = dsPlayers.Tables(0)

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetPlayersForTeamID->" & excep.Message, excep)
        End Try

    End Function
    ' ***************************************************************************************
    ' Routine:  GetPlayerForSeasonAndName
    ' 
    ' Description:  This routine returns a Player matching the given Season and Player Name 
    '               (to make sure Player is unique)
    ' 
    ' Parameters:   ByVal iSeasonID - ID of Season
    '
    '
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub GetPlayerForSeasonAndName()

        Dim dsPlayers As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPlayers = New DataSet

            ' Only the first matching row is mapped. When nothing matches, every property keeps
            ' its earlier value, so a caller checking whether the name exists should compare
            ' Player_ID with what it held before the call.
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            ' The name is matched only among players linked to this season. The same name in
            ' another season is not found.
            sSQL = "SELECT Players.Player_ID, Season_ID, Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active FROM Players, Season_Players WHERE Season_ID = " & iSeasonID _
                    & " AND Player_Name = '" & util.AddApostrophe(sPlayerName) & "' AND Players.Player_ID = Season_Players.Player_ID"

            ' execute the sql and return the Players Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPlayers)

            ' if we get something, map the record
            If iRecsAff > 0 Then
                iPlayerID = util.DsIntField(dsPlayers.Tables(0), 0, "Player_ID")
                iSeasonID = util.DsIntField(dsPlayers.Tables(0), 0, "Season_ID")
                sPlayerName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Name")
                sPlayerFirstName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_First_Name")
                sPlayerLastName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Last_Name")
                sParents = util.DsStrField(dsPlayers.Tables(0), 0, "Parents")
                sAddress = util.DsStrField(dsPlayers.Tables(0), 0, "Address")
                sPhone = util.DsStrField(dsPlayers.Tables(0), 0, "Phone")
                sEmail = util.DsStrField(dsPlayers.Tables(0), 0, "Email")
                sPlayerComments = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Comments")
                ' Is_Active is read as an integer, and its text form is passed through
                ' util.BoolToString. That result is then converted to Boolean.
                bIsActive = CType(util.BoolToString(CType(util.DsIntField(dsPlayers.Tables(0), 0, "Is_Active"), String), "True", "False"), Boolean)
            End If

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetPlayerForSeasonAndName->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  GetPlayerForID
    ' 
    ' Description:  This routine returns a Player matching the Player ID
    ' 
    ' Parameters:   ByVal iPlayerID - ID of Player
    '
    '
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub GetPlayerForID()

        Dim dsPlayers As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPlayers = New DataSet

            ' Player_ID must be set first. With no matching row, the other properties keep their
            ' earlier values.
            If iPlayerID = -1 Then
                Throw New Exception("Programming Error! Player ID not passed in to method.")
            End If

            sSQL = "SELECT Player_ID, Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active FROM Players WHERE Player_ID = " & iPlayerID

            ' execute the sql and return the Players Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPlayers)

            ' if we get something, map the record
            If iRecsAff > 0 Then
                iPlayerID = util.DsIntField(dsPlayers.Tables(0), 0, "Player_ID")
                sPlayerName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Name")
                sPlayerFirstName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_First_Name")
                sPlayerLastName = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Last_Name")
                sParents = util.DsStrField(dsPlayers.Tables(0), 0, "Parents")
                sAddress = util.DsStrField(dsPlayers.Tables(0), 0, "Address")
                sPhone = util.DsStrField(dsPlayers.Tables(0), 0, "Phone")
                sEmail = util.DsStrField(dsPlayers.Tables(0), 0, "Email")
                sPlayerComments = util.DsStrField(dsPlayers.Tables(0), 0, "Player_Comments")
                bIsActive = CType(util.BoolToString(CType(util.DsIntField(dsPlayers.Tables(0), 0, "Is_Active"), String), "True", "False"), Boolean)
            End If

        Catch excep As Exception
            Throw New Exception("clsPlayers.GetPlayerForID->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  AddPlayer
    ' 
    ' Description:  This routine adds a new Player to the Players table
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub AddPlayer()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            ' Only Player_Name is required. The other text fields are written as they stand, and
            ' Player_ID is ignored because the database assigns it.
            If sPlayerName = "" Then
                Throw New Exception("Programming Error! No Player Name passed in to method.")
            End If

            sSQL = "INSERT INTO Players (Player_Name, Player_First_Name, Player_Last_Name, Parents, Address, Phone, Email, Player_Comments, Is_Active) VALUES ('" & util.AddApostrophe(sPlayerName) & "', '" & util.AddApostrophe(sPlayerFirstName) _
                    & "', '" & util.AddApostrophe(sPlayerLastName) & "', '" & util.AddApostrophe(sParents) & "', '" & util.AddApostrophe(sAddress) _
                    & "', '" & util.AddApostrophe(sPhone) & "', '" & util.AddApostrophe(sEmail) & "', '" & util.AddApostrophe(sPlayerComments) _
                    & "', " & util.BoolValue(bIsActive) & ")"

            ' The new ID is the key the insert gave the row. If the insert affected no rows,
            ' Player_ID keeps its earlier value.
            db.ExecInsertSQL(sSQL, iRecsAff, iPlayerID)

        Catch excep As Exception
            Throw New Exception("clsPlayers.AddPlayer->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  UpdatePlayer
    ' 
    ' Description:  This routine updates a Players in the Players table
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub UpdatePlayer()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            If iPlayerID = -1 Then
                Throw New Exception("Programming Error! No Player ID passed in to method.")
            End If

            ' update the Player record
            sSQL = "UPDATE Players SET Player_Name = '" & util.AddApostrophe(sPlayerName) & "', Player_First_Name = '" & util.AddApostrophe(sPlayerFirstName) _
                    & "', Player_Last_Name = '" & util.AddApostrophe(sPlayerLastName) & "', Parents = '" & util.AddApostrophe(sParents) & "', Address = '" & util.AddApostrophe(sAddress) _
                    & "', Phone = '" & util.AddApostrophe(sPhone) & "', Email = '" & util.AddApostrophe(sEmail) & "', Player_Comments = '" & util.AddApostrophe(sPlayerComments) _
                    & "', Is_Active = " & util.BoolValue(bIsActive) _
                    & " WHERE Player_ID = " & iPlayerID

            db.ExecSQL(sSQL, iRecsAff, Nothing)

        Catch excep As Exception
            Throw New Exception("clsPlayers.UpdatePlayer->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  AddPlayerToSeason
    ' 
    ' Description:  This routine adds a Player to the Season_Players table
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub AddPlayerToSeason()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            ' Nothing here checks whether the pair already exists. IsPlayerOnTeamThisSeason can
            ' answer that before inserting.
            If iSeasonID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
            End If

            sSQL = "INSERT INTO Season_Players (Season_ID, Player_ID) VALUES (" & iSeasonID & ", " & iPlayerID & ")"

            db.ExecSQL(sSQL, iRecsAff, Nothing)

        Catch excep As Exception
            Throw New Exception("clsPlayers.AddPlayerToSeason->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  RemovePlayerFromSeason
    ' 
    ' Description:  This routine deletes a Player from the Season_Players table
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub RemovePlayerFromSeason()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            ' A DELETE that matches no rows is not an SQL error, so removing a player who is not
            ' in the season passes silently.
            If iSeasonID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
            End If

            ' remove the Players entry
            sSQL = "DELETE FROM Season_Players WHERE Season_ID = " & iSeasonID & " AND Player_ID = " & iPlayerID
            db.ExecSQL(sSQL, iRecsAff, Nothing)

        Catch excep As Exception
            Throw New Exception("clsPlayers.RemovePlayerFromSeason->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  IsPlayerOnTeamThisSeason
    '
    ' Description:   This method determines if a Player exists in the Season_Players table for
    '                the given Season.
    ' 
    ' Parameters:  
    ' 
    ' Returns:      Boolean 
    '
    ' ***************************************************************************************
    Public Function IsPlayerOnTeamThisSeason() As Boolean

        Dim sExists As String
        Dim sSQL As String

        Try

            sExists = ""

            If iSeasonID = -1 Or iPlayerID = -1 Then
                Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
            End If

            sSQL = "SELECT Player_ID FROM Season_Players WHERE Season_ID = " & iSeasonID & " AND Player_ID = " & iPlayerID
            db.ExecScalarSQL(sSQL, sExists)

            ' An empty scalar result means no Season_Players row links this player to the season.
            If sExists = "" Then
                IsPlayerOnTeamThisSeason = False
            Else
                IsPlayerOnTeamThisSeason = True
            End If

        Catch excep As Exception
            Throw New Exception("clsPlayers.IsPlayerOnTeamThisSeason->" & excep.Message, excep)
        End Try

    End Function
    ' ***************************************************************************************
    ' Routine:  CopyPlayersToNewSeason
    ' 
    ' Description:  This routine copies the Players of one Season to another Season
    ' 
    ' Parameters:   ByVal iOldSeasonID As Integer - ID of the Season to copy from
    '               ByVal iNewSeasonID As Integer - ID of the Season to copy to
    ' 
    ' Returns:  count of people on team now
    '
    ' ***************************************************************************************
    Public Function CopyPlayersToNewSeason(ByVal iOldSeasonID As Integer, ByVal iNewSeasonID As Integer) As Integer

        Dim dtPlayers As DataTable
        Dim i As Integer

        Try

            ' Get the Players for Old Season
            iSeasonID = iOldSeasonID
            ' Both IDs live in the shared state. After the copy, Season_ID is the new season, and
            ' Player_ID is the last player copied, or unchanged if none were.
            dtPlayers = GetPlayersForSeasonID()

            ' Add the Players for New Season
            iSeasonID = iNewSeasonID
            ' Players already in the new season are inserted again, since AddPlayerToSeason does
            ' not check. If one insert fails, the earlier inserts remain.
            For i = 0 To dtPlayers.Rows.Count - 1
                iPlayerID = util.DsIntField(dtPlayers, i, "Player_ID")
                AddPlayerToSeason()
            Next

            ' After a completed For loop, i is one past the last index, so it equals the number of
            ' rows copied. Three players run i from 0 to 2 and leave 3, and an empty season leaves
            ' 0. This is the count copied, not the new season's total if it already had players.
            CopyPlayersToNewSeason = i

        Catch excep As Exception
            Throw New Exception("clsPlayers.CopyPlayersToNewSeason->" & excep.Message, excep)
        End Try

    End Function

#Region "Property Defs"


    Public Property Player_ID() As Integer
        Get
            Return Me.iPlayerID
        End Get
        Set(ByVal Value As Integer)
            Me.iPlayerID = Value
        End Set
    End Property

    Public Property Season_ID() As Integer
        Get
            Return Me.iSeasonID
        End Get
        Set(ByVal Value As Integer)
            Me.iSeasonID = Value
        End Set
    End Property

    Public Property Team_ID() As Integer
        Get
            Return Me.iTeamID
        End Get
        Set(ByVal Value As Integer)
            Me.iTeamID = Value
        End Set
    End Property

    Public Property Player_Name() As String
        Get
            Return Me.sPlayerName
        End Get
        Set(ByVal Value As String)
            Me.sPlayerName = Value
        End Set
    End Property

    Public Property Player_First_Name() As String
        Get
            Return Me.sPlayerFirstName
        End Get
        Set(ByVal Value As String)
            Me.sPlayerFirstName = Value
        End Set
    End Property

    Public Property Player_Last_Name() As String
        Get
            Return Me.sPlayerLastName
        End Get
        Set(ByVal Value As String)
            Me.sPlayerLastName = Value
        End Set
    End Property

    Public Property Parents() As String
        Get
            Return Me.sParents
        End Get
        Set(ByVal Value As String)
            Me.sParents = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return Me.sAddress
        End Get
        Set(ByVal Value As String)
            Me.sAddress = Value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return Me.sPhone
        End Get
        Set(ByVal Value As String)
            Me.sPhone = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Me.sEmail
        End Get
        Set(ByVal Value As String)
            Me.sEmail = Value
        End Set
    End Property

    Public Property Player_Comments() As String
        Get
            Return Me.sPlayerComments
        End Get
        Set(ByVal Value As String)
            Me.sPlayerComments = Value
        End Set
    End Property

    Public Property Is_Active() As Boolean
        Get
            Return Me.bIsActive
        End Get
        Set(ByVal Value As Boolean)
            Me.bIsActive = Value
        End Set
    End Property


#End Region


End Class
