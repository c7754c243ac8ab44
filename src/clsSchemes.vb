Imports System
Imports System.Data
Imports System.Data.Odbc

Public Class clsSchemes

#Region " Local Variable Declarations "
    Private db As clsDataAccess
    Private util As clsUtilityLib

    Private iSchemeID As Integer
    Private iSeasonID As Integer
    Private sSchemeName As String

#End Region

#Region " Class-specific Procedures "
    Public Sub New()

        'PURPOSE: Creates a new clsSchemes instance.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            db = New clsDataAccess()
            util = New clsUtilityLib()
            iSeasonID = -1          'Explicitly set to no season selected.
            iSchemeID = -1          'Explicitly set to no selection made.

        Catch exp As Exception
            Throw New Exception("clsSchemes.New->" & exp.Message, exp)
        End Try

    End Sub
    Public Function GetSchemesForTeamAndSeason() As DataTable

        'PURPOSE: Selects all schemes for a given season ID.
        'ACCEPTS: Nothing
        'RETURNS: A DataTable object.

        Try
            Dim ds As New DataSet              'Holds a DataSet object
            Dim iNumFound As Integer           'Holds the number of found records
            Dim sSQL As String                 'Holds the Query SQL


            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Scheme_ID, Season_ID, Scheme_Name FROM Schemes " & _
                   "WHERE Season_ID = " & iSeasonID & " ORDER BY Scheme_ID ASC"

            'Get the matching records:
            db.ExecSQL(sSQL, iNumFound, ds)

            'Return the DataTable object:
            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsSchemes.GetSchemesForTeamAndSeason->" & ex.Message, ex)
        End Try

    End Function
    Public Function GetSchemeCountForSeason() As Integer

        'PURPOSE: Returns the number of schemes that exist for the selected Season ID.
        'ACCEPTS: Nothing
        'RETURNS: An integer value.

        Try
            Dim sHold As String                  'Holds the returned value
            Dim sSQL As String                   'Holds the SQL query string


            sHold = ""             'Set to empty string

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT COUNT(Scheme_ID) FROM Schemes " & _
                   "WHERE Season_ID = " & iSeasonID

            'Execute Query:
            db.ExecScalarSQL(sSQL, sHold)

            'Now return that value:
            Return CInt(IIf(sHold = "", 0, sHold))

        Catch ex As Exception
            Throw New Exception("clsSchemes.GetSchemeCountForSeason->" & ex.Message, ex)
        End Try

    End Function
    Public Sub AddScheme()

        'PURPOSE: Adds a new scheme record.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim iCount As Integer                   'stores the returned value from the ExecSQL
            Dim sSQL As String                      'stores the action SQL string


            If iSeasonID = -1 Or sSchemeName = "" Then
                Throw New Exception("Programming Error! Season ID or Scheme Name not passed in to method.")
            End If

            'Insert the new record:
            sSQL = "INSERT INTO Schemes (Season_ID, Scheme_Name) " & _
                   "VALUES (" & iSeasonID & ", '" & util.AddApostrophe(sSchemeName) & "')"

            'Execute the Action Query:
            'The new scheme ID is assigned to the private variable.
            db.ExecInsertSQL(sSQL, iCount, iSchemeID)

        Catch ex As Exception
            Throw New Exception("clsSchemes.AddScheme->" & ex.Message, ex)
        End Try

    End Sub
    Public Function SchemeNameExistsForSeason() As Boolean

        'PURPOSE: Determines whether the scheme exists for the selected season.
        'ACCEPTS: Nothing
        'RETURNS: True if the proposed scheme name already exists for the selected season,
        '         false otherwise.

        Try
            Dim sHold As String                  'Holds the returned value
            Dim sSQL As String                   'Holds the SQL query string 


            sHold = ""
            If iSeasonID = -1 Or sSchemeName = "" Then
                Throw New Exception("Programming Error! Season ID or Scheme Name not passed in to method.")
            End If

            sSQL = "SELECT Scheme_ID FROM Schemes " & _
                   "WHERE Season_ID = " & iSeasonID & " AND " & _
                   "Scheme_Name = '" & util.AddApostrophe(sSchemeName) & "'"

            db.ExecScalarSQL(sSQL, sHold)

            Return (sHold <> "")

        Catch ex As Exception
            Throw New Exception("clsSchemes.SchemeNameExistsForSeason->" & ex.Message, ex)
        End Try

    End Function
    Public Function CopySchemesToSeason(ByVal iOldSeasonID As Integer, _
                                        ByVal iNewSeasonID As Integer) As Integer

        'PURPOSE: Copies both the Schemes records and the Positions records for the old season
        '         to the new season.
        'ACCEPTS: The iOldSeasonID and iNewSeasonID integer values.
        'RETURNS: The number of schemes copied.

        Try
            Dim tblSchemes As DataTable             'Retrieves the old season's schemes
            Dim tblPositions As DataTable           'Retrieves the positions of each scheme
            Dim iSchemes As Integer                 'Loop counter
            Dim iPositions As Integer               'Loop counter
            Dim oPositions As clsPositions          'Object local variable

            oPositions = New clsPositions
            Me.iSeasonID = iOldSeasonID             'Set the season to the old one

            tblSchemes = Me.GetSchemesForTeamAndSeason     'Get all of the schemes for the season
            Me.iSeasonID = iNewSeasonID

            For iSchemes = 0 To tblSchemes.Rows.Count - 1
                Me.sSchemeName = util.DsStrField(tblSchemes, iSchemes, "Scheme_Name") 'Pull all schemes and add to new season
                Call Me.AddScheme()
                oPositions.Scheme_ID = util.DsIntField(tblSchemes, iSchemes, "Scheme_ID") 'Pull the positions as the old scheme

                tblPositions = oPositions.GetPositionsForScheme()
                For iPositions = 0 To tblPositions.Rows.Count - 1
                    oPositions.Scheme_ID = iSchemeID        'Add block positions to new scheme 
                    oPositions.Block_Num = util.DsIntField(tblPositions, iPositions, "Block_Num")
                    oPositions.Group_ID = util.DsIntField(tblPositions, iPositions, "Group_ID")
                    oPositions.Position_Name = util.DsStrField(tblPositions, iPositions, "Position_Name")
                    oPositions.AddPosition()
                Next
            Next

            Return iSchemes 'Return how many schemes were copied

        Catch exp As Exception
            Throw New Exception("clsSchemes.CopySchemesToSeason->" & exp.Message, exp)
        End Try

    End Function
    Public Function ArePlayersPositionedInScheme() As Boolean

        'PURPOSE: This determines whether any players have been explicitly positioned within
        '         the selected scheme. If they have, then the scheme cannot be deleted.
        'ACCEPTS: Nothing
        'RETURNS: True if one or more players have been positioned, false otherwise.

        Try
            Dim sHold As String                    'Stores the returned value
            Dim iValue As Integer                  'Stores the converted ID value


            sHold = ""              'Set to empty string
            iValue = 0              'Explicitly set to zero

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! Scheme ID not passed in to method.")
            End If

            'First determine whether any players have been positioned for this scheme:
            db.ExecScalarSQL("SELECT COUNT(*) FROM Positions, Player_Positions " & _
                             "WHERE Positions.Scheme_ID = " & iSchemeID & " AND " & _
                             "Player_Positions.Position_ID = Positions.Position_ID", sHold)

            If sHold <> "" Then
                'One or more players have been assigned to the scheme
                iValue = CInt(sHold)
            End If

            Return (iValue > 0)

        Catch exp As Exception
            Throw New Exception("clsSchemes.ArePlayersPositionedInScheme->" & exp.Message, exp)
        End Try

    End Function

#End Region

#Region " Class Properties "
    Public Property Scheme_ID() As Integer
        Get
            Return iSchemeID
        End Get
        Set(ByVal Value As Integer)
            iSchemeID = Value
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
    Public Property Scheme_Name() As String
        Get
            Return sSchemeName
        End Get
        Set(ByVal Value As String)
            sSchemeName = Value
        End Set
    End Property

#End Region

End Class
