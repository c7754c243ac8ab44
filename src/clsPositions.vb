Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' clsPositions works the same way as clsPlayers: set Scheme_ID, Position_ID or Position_Name
''' through the properties, then call a method. -1 marks an ID as not set. Block_Num is not set in
''' the constructor and starts at 0.
''' </summary>
Public Class clsPositions

    ' object variables
    Private db As clsDataAccess
    Private util As clsUtilityLib

    ' mapped state variables
    Private iPositionID As Integer
    Private iSchemeID As Integer
    Private iGroupID As Integer
    Private iBlockNum As Integer
    Private sPositionName As String

    ' ***************************************************************************************
    ' Routine:  New
    ' 
    ' Description:  Constructor for the clsPositions Class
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
            iSchemeID = -1
            iPositionID = -1
            iGroupID = -1

        Catch excep As Exception
            Throw New Exception("clsPositions.New->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  GetPositionsForScheme
    ' 
    ' Description:  This routine returns all the Positions for a given Scheme
    ' 
    ' Parameters:   none
    '
    ' Returns:      DataTable
    '
    ' ***************************************************************************************
    Public Function GetPositionsForScheme() As DataTable

        Dim dsPositions As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPositions = New DataSet

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If

            ' Positions come back in ascending Block_Num order. Positions that share a Block_Num
            ' have no fixed order among themselves.
            sSQL = "SELECT Position_ID, Scheme_ID, Group_ID, Block_Num, Position_Name FROM Positions WHERE Scheme_ID = " & iSchemeID & " ORDER BY Block_Num ASC"

            ' execute the sql and return the Positions Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPositions)

            GetPositionsForScheme = dsPositions.Tables(0)

        Catch excep As Exception
            Throw New Exception("clsPositions.GetPositionsForScheme->" & excep.Message, excep)
        End Try

    End Function

    ' ***************************************************************************************
    ' Routine:  GetPositionForSchemeAndName
    ' 
    ' Description:  This routine returns a Position matching the given Scheme and Position Name 
    '               (to make sure Position is unique)
    ' 
    ' Parameters:   ByVal iSchemeID - ID of Scheme
    '               ByVal sPositionName - the Name of the Position
    '
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub GetPositionForSchemeAndName()

        Dim dsPositions As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPositions = New DataSet

            ' Both Scheme_ID and Position_Name are required. Only the first match is mapped. When
            ' nothing matches, the properties keep their earlier values, so Position_ID can be
            ' compared with its value before the call.
            If iSchemeID = -1 Or sPositionName = "" Then
                Throw New Exception("Programming Error! Scheme ID or Position Name not passed in to method.")
            End If

            sSQL = "SELECT Position_ID, Scheme_ID, Group_ID, Block_Num, Position_Name FROM Positions WHERE Scheme_ID = " & iSchemeID _
                    & " AND Position_Name = '" & util.AddApostrophe(sPositionName) & "'"

            ' execute the sql and return the Positions Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPositions)

            ' if we get something, map the record
            If iRecsAff > 0 Then
                iPositionID = util.DsIntField(dsPositions.Tables(0), 0, "Position_ID")
                iSchemeID = util.DsIntField(dsPositions.Tables(0), 0, "Scheme_ID")
                iGroupID = util.DsIntField(dsPositions.Tables(0), 0, "Group_ID")
                iBlockNum = util.DsIntField(dsPositions.Tables(0), 0, "Block_Num")
                sPositionName = util.DsStrField(dsPositions.Tables(0), 0, "Position_Name")
            End If

        Catch excep As Exception
            Throw New Exception("clsPositions.GetPositionForSchemeAndName->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  GetPositionForID
    ' 
    ' Description:  This routine returns a Position matching the Position ID
    ' 
    ' Parameters:   ByVal iPositionID - ID of Position
    '
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub GetPositionForID()

        Dim dsPositions As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPositions = New DataSet

            ' Position_ID must be set first. With no matching row, the other properties are left
            ' as they were.
            If iPositionID = -1 Then
                Throw New Exception("Programming Error! Position ID not passed in to method.")
            End If

            sSQL = "SELECT Position_ID, Scheme_ID, Group_ID, Block_Num, Position_Name FROM Positions WHERE Position_ID = " & iPositionID

            ' execute the sql and return the Positions Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPositions)

            ' if we get something, map the record
            If iRecsAff > 0 Then
                iPositionID = util.DsIntField(dsPositions.Tables(0), 0, "Position_ID")
                iSchemeID = util.DsIntField(dsPositions.Tables(0), 0, "Scheme_ID")
                iGroupID = util.DsIntField(dsPositions.Tables(0), 0, "Group_ID")
                iBlockNum = util.DsIntField(dsPositions.Tables(0), 0, "Block_Num")
                sPositionName = util.DsStrField(dsPositions.Tables(0), 0, "Position_Name")
            End If

        Catch excep As Exception
            Throw New Exception("clsPositions.GetPositionForID->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  GetPositionsForSeasonID
    ' 
    ' Description:  This routine gets all Positions for a given Season
    '
    ' Parameters:   ByVal iSeasonID as Integer - ID of Season
    '
    ' Returns:      DataTable
    '
    ' ***************************************************************************************
    Public Function GetPositionsForSeasonID(ByVal iSeasonID As Integer) As DataTable

        Dim dsPositions As DataSet
        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            dsPositions = New DataSet

            ' get all positions for a season, discounting duplicates
            sSQL = "SELECT DISTINCT(Position_Name) FROM Positions, Schemes WHERE " _
                    & "Schemes.Season_ID = " & iSeasonID & " And Positions.Scheme_ID=Schemes.Scheme_ID"

            ' execute the sql and return the Positions Dataset
            db.ExecSQL(sSQL, iRecsAff, dsPositions)

            GetPositionsForSeasonID = dsPositions.Tables(0)

        Catch excep As Exception
            Throw New Exception("clsPositions.GetPositionsForSeasonID->" & excep.Message, excep)
        End Try

    End Function

    ' ***************************************************************************************
    ' Routine:  AddPosition
    ' 
    ' Description:  This routine adds a new Position to the Positions table
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub AddPosition()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            ' Only Scheme_ID is checked. Block_Num, Group_ID and Position_Name are inserted as
            ' they stand, and Position_ID is not read back after the insert.
            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If

            sSQL = "INSERT INTO Positions (Scheme_ID,  Block_Num, Group_ID, Position_Name) VALUES (" & iSchemeID & ", " & iBlockNum & ", " & iGroupID _
                    & ", '" & util.AddApostrophe(sPositionName) & "')"

            db.ExecSQL(sSQL, iRecsAff, Nothing)

        Catch excep As Exception
            Throw New Exception("clsPositions.AddPosition->" & excep.Message, excep)
        End Try

    End Sub

    ' ***************************************************************************************
    ' Routine:  DeletePositionsForScheme
    ' 
    ' Description:  This routine deletes all the Positions for the given Scheme
    ' 
    ' Parameters:
    ' 
    ' Returns:      void
    '
    ' ***************************************************************************************
    Public Sub DeletePositionsForScheme()

        Dim iRecsAff As Integer  'records affected
        Dim sSQL As String

        Try

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If

            ' remove the positions
            sSQL = "DELETE FROM Positions WHERE Scheme_ID = " & iSchemeID
            db.ExecSQL(sSQL, iRecsAff, Nothing)

        Catch excep As Exception
            Throw New Exception("clsPositions.DeletePositionsForScheme->" & excep.Message, excep)
        End Try

    End Sub

#Region "Property Defs"


    Public Property Position_ID() As Integer
        Get
            Return Me.iPositionID
        End Get
        Set(ByVal Value As Integer)
            Me.iPositionID = Value
        End Set
    End Property

    Public Property Scheme_ID() As Integer
        Get
            Return Me.iSchemeID
        End Get
        Set(ByVal Value As Integer)
            Me.iSchemeID = Value
        End Set
    End Property

    Public Property Group_ID() As Integer
        Get
            Return Me.iGroupID
        End Get
        Set(ByVal Value As Integer)
            Me.iGroupID = Value
        End Set
    End Property

    Public Property Block_Num() As Integer
        Get
            Return Me.iBlockNum
        End Get
        Set(ByVal Value As Integer)
            Me.iBlockNum = Value
        End Set
    End Property

    Public Property Position_Name() As String
        Get
            Return Me.sPositionName
        End Get
        Set(ByVal Value As String)
            Me.sPositionName = Value
        End Set
    End Property

#End Region

End Class
