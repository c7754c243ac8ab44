Option Strict On
Option Explicit On 


Imports System
Imports System.Data
Imports System.Data.Odbc

Public Class clsResultFields

#Region " Local Variable Declarations "
    Private iFieldID As Integer
    Private sFieldName As String
    Private iSortOrder As Integer
    Private bIsActive As Boolean
    Private bTrackForUs As Boolean
    Private bTrackForThem As Boolean
    Private util As clsUtilityLib
    Private db As clsDataAccess

#End Region

#Region " Class-specific Procedures "
    Public Sub New()

        'PURPOSE: Creates a new clsResultFields instance.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            iFieldID = -1
            iSortOrder = -1             'explicitly set
            util = New clsUtilityLib()
            db = New clsDataAccess()

        Catch exp As Exception
            Throw New Exception("clsResultFields.New->" & exp.Message, exp)
        End Try

    End Sub
    Public Function GetResultFields(ByVal bOurFields As Boolean, _
                                    ByVal bOnlyGetActive As Boolean) As DataTable
        'PURPOSE: Returns a DataTable object that contains a list of our or their Result Field definitions, 
        '         depending on one of the passed parameters.
        'ACCEPTS: The bOurFields parameter, which is true if the field list requested is for our team and false
        '         if the field list requested is for the opponent team's fields.
        '         The bOnlyGetActive parameter, which is true if only active fields should be returned, and
        '         false if all fields should be returned.
        'RETURNS: A DataTable object.

        Try
            Dim ds As New DataSet                       'stores a dataset object
            Dim iNumFound As Integer                    'stores the number of returned records
            Dim sSQL As String                          'stores query SQL
            Dim sTempSQL As String                      'stores query select statement


            sTempSQL = ""
            If bOnlyGetActive Then
                'Add a clause for only requesting active fields:
                sTempSQL = "AND Is_Active = " & util.BoolValue(True) & " "
            End If

            'Define the SQL statement:
            sSQL = "SELECT Field_ID, Field_Name, Sort_Order, Is_Active, Track_For_Us, Track_For_Them " & _
                   "FROM Result_Field_Def  " & _
                   "WHERE Track_For_Us = " & util.BoolValue(bOurFields) & " " & sTempSQL & _
                   "ORDER BY Sort_Order"

            db.ExecSQL(sSQL, iNumFound, ds)

            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsResultFields.GetResultFields->" & ex.Message, ex)
        End Try

    End Function
    Public Sub GetResultFieldForID()

        'PURPOSE: This method returns values for a single Result Field Definition based on
        '         a previously-assigned FieldID value. 
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim ds As New DataSet              'stores a dataset object
            Dim iNumFound As Integer           'stores the number of returned records
            Dim sSQL As String                 'stores the query SQL


            If iFieldID = -1 Then
                Throw New Exception("Programming Error! Field ID not passed in to the method.")
            End If

            'Set up the SQL statement:
            sSQL = "SELECT Field_ID, Field_Name, Sort_Order, Is_Active, Track_For_Us, Track_For_Them " & _
                   "FROM Result_Field_Def  " & _
                   "WHERE Field_ID = " & iFieldID

            'Get the matching records:
            db.ExecSQL(sSQL, iNumFound, ds)

            'There should only be one: if there is more than one, there is a database integrity issue.

            If iNumFound > 0 Then
                'Retrieve values and assign to the properties:
                iFieldID = util.DsIntField(ds.Tables(0), 0, "Field_ID")
                sFieldName = util.DsStrField(ds.Tables(0), 0, "Field_Name")
                iSortOrder = util.DsIntField(ds.Tables(0), 0, "Sort_Order")
                bIsActive = CBool(util.BoolToString(CStr(util.DsIntField(ds.Tables(0), 0, "Is_Active")), "True", "False"))
                bTrackForUs = CBool(util.BoolToString(CStr(util.DsIntField(ds.Tables(0), 0, "Track_For_Us")), "True", "False"))
                bTrackForThem = CBool(util.BoolToString(CStr(util.DsIntField(ds.Tables(0), 0, "Track_For_Them")), "True", "False"))
            End If

        Catch ex As Exception
            Throw New Exception("clsResultFields.GetResultFieldForID->" & ex.Message, ex)
        End Try

    End Sub
    Public Sub AddResultField()

        'PURPOSE: This method adds a new record to the Result_Field_Def table.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim iCount As Integer                   'stores the returned value from the ExecSQL
            Dim sSQL As String                      'stores the action SQL string


            If sFieldName = "" Then
                Throw New Exception("Programming Error! Field Name not passed in to method.")
            End If

            sSQL = "INSERT INTO Result_Field_Def " & _
                   "(Field_Name, Sort_Order, Is_Active, Track_For_Us, Track_For_Them) " & _
                   "VALUES ('" & util.AddApostrophe(sFieldName) & "', " & iSortOrder & ", " & _
                   util.BoolValue(bIsActive) & ", " & util.BoolValue(bTrackForUs) & ", " & _
                   util.BoolValue(bTrackForThem) & ")"

            'Execute the Action Query:
            db.ExecSQL(sSQL, iCount)

        Catch ex As Exception
            Throw New Exception("clsResultFields.AddResultField->" & ex.Message, ex)
        End Try

    End Sub
    Public Sub UpdateResultField()

        'PURPOSE: This method updates a record from the clsResultFields object.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim iCount As Integer                   'stores the returned value from the ExecSQL
            Dim sSQL As String                      'stores the action SQL string


            If iFieldID = -1 Or sFieldName = "" Then
                Throw New Exception("Programming Error! Field ID or Field Name not passed in to method.")
            End If

            sSQL = "UPDATE Result_Field_Def " & _
                   "SET Field_Name = '" & util.AddApostrophe(sFieldName) & "', " & _
                   "Sort_Order = " & iSortOrder & ", " & _
                   "Is_Active = " & util.BoolValue(bIsActive) & ", " & _
                   "Track_For_Us = " & util.BoolValue(bTrackForUs) & ", " & _
                   "Track_For_Them = " & util.BoolValue(bTrackForThem) & " " & _
                   "WHERE Field_ID = " & iFieldID

            'Execute the Action Query:
            db.ExecSQL(sSQL, iCount)

        Catch ex As Exception
            Throw New Exception("clsResultFields.UpdateResultField->" & ex.Message, ex)
        End Try

    End Sub
    Public Function GetNextSortNumber(ByVal bOurFields As Boolean) As Integer

        'PURPOSE: This method determines the next available (unused) sort field number
        '         for either our field values or the opponent's field values and returns
        '         it as an integer value.
        'ACCEPTS: The bOurFields parameter, which is true if the sort number requested is for our team and false
        '         if the sort number requested is for the opponent team's fields.
        'RETURNS: An integer value representing the next available available integer.

        Try
            Dim iHold As Integer                     'accumulates the next assignable value
            Dim sSQL As String                       'stores the SQL string
            Dim sHoldSort As String                  'stores the sort string

            sHoldSort = ""
            iHold = 1                                'Default to one: the first sort number

            sSQL = "SELECT MAX(Sort_Order) FROM Result_Field_Def WHERE Track_For_Us = " & _
                    util.BoolValue(bOurFields)

            'Get the MAX Sort_Order field from the right table:
            db.ExecScalarSQL(sSQL, sHoldSort)

            If sHoldSort <> "" Then
                'Sort numbers exist. Add one to the max sort field:
                iHold = CInt(CDbl(sHoldSort) + 1)
            End If

            Return iHold

        Catch ex As Exception
            Throw New Exception("clsResultFields.GetNextSortNumber->" & ex.Message, ex)
        End Try

    End Function
#End Region

#Region " Class Properties "
    Public Property Field_ID() As Integer
        Get
            Return iFieldID
        End Get
        Set(ByVal Value As Integer)
            iFieldID = Value
        End Set
    End Property
    Public Property Field_Name() As String
        Get
            Return sFieldName
        End Get
        Set(ByVal Value As String)
            sFieldName = Value
        End Set
    End Property
    Public Property Sort_Order() As Integer
        Get
            Return iSortOrder
        End Get
        Set(ByVal Value As Integer)
            iSortOrder = Value
        End Set
    End Property
    Public Property Is_Active() As Boolean
        Get
            Return bIsActive
        End Get
        Set(ByVal Value As Boolean)
            bIsActive = Value
        End Set
    End Property
    Public Property Track_For_Us() As Boolean
        Get
            Return bTrackForUs
        End Get
        Set(ByVal Value As Boolean)
            bTrackForUs = Value
        End Set
    End Property
    Public Property Track_For_Them() As Boolean
        Get
            Return bTrackForThem
        End Get
        Set(ByVal Value As Boolean)
            bTrackForThem = Value
        End Set
    End Property

#End Region

End Class
