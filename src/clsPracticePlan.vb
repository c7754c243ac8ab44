Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Odbc

Public Class clsPracticePlan

#Region " Local Variable Declarations "
    Private db As clsDataAccess
    Private util As clsUtilityLib

    Private iPlanID As Integer
    Private iSeasonID As Integer
    Private dtPracticeDate As Date
    Private sShortDesc As String
    Private sPlan As String
    Private sComments As String

#End Region

#Region " Class-specific Procedures "
    Public Sub New()

        'PURPOSE: Creates a new clsPracticePlan instance.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            db = New clsDataAccess()
            util = New clsUtilityLib()
            iSeasonID = -1          'Explicitly set to no season selected.
            iPlanID = -1            'Explicitly set to no selection made.

        Catch exp As Exception
            Throw New Exception("clsPracticePlan.New->" & exp.Message, exp)
        End Try

    End Sub
    Public Function InsertPlan() As Integer

        'PURPOSE: Inserts a Practce Plan record to the database.
        'ACCEPTS: Nothing
        'RETURNS: The ID value of the inserted record.

        Try
            Dim iCount As Integer                   'stores the returned value from the ExecSQL
            Dim sSQL As String                      'stores the action SQL string
            Dim sNewID As String                    'stores the new ID value in string format


            sNewID = ""             'Set to empty string

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "INSERT INTO Practice_Plans " & _
                   "(Season_ID, Practice_Date, Short_Description, Plan, Comments) " & _
                   "VALUES (" & iSeasonID & ", '" & util.FormatDate(dtPracticeDate) & "', '" & _
                   util.AddApostrophe(sShortDesc) & "', '" & util.AddApostrophe(sPlan) & "', '" & _
                   util.AddApostrophe(sComments) & "')"

            'Execute the Action Query:
            'When the record insertion succeeds, the new ID value comes back to pass on:
            db.ExecInsertSQL(sSQL, iCount, sNewID)

            'Now return that value:
            Return CInt(IIf(sNewID <> "", sNewID, -1))

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.InsertPlan->" & ex.Message, ex)
        End Try

    End Function
    Public Sub UpdatePlan()

        'PURPOSE: Updates the values for a Practice Plan record.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim iCount As Integer                    'Holds the return value from the ExecSQL method
            Dim sSQL As String                       'Holds the Action SQL Statement


            If iPlanID = -1 Or iSeasonID = -1 Then
                Throw New Exception("Programming Error! Practice Plan ID or Season ID not passed in to method.")
            End If

            ' Populate the Action SQL with values from the properties:
            sSQL = "UPDATE Practice_Plans " & _
                   "SET Season_ID = " & iSeasonID & ", " & _
                   "Practice_Date = '" & util.FormatDate(dtPracticeDate) & "', " & _
                   "Short_Description = '" & util.AddApostrophe(sShortDesc) & "', " & _
                   "Plan = '" & util.AddApostrophe(sPlan) & "', " & _
                   "Comments = '" & util.AddApostrophe(sComments) & "' " & _
                   "WHERE Practice_Plan_ID = " & iPlanID

            'Execute Action Query:
            db.ExecSQL(sSQL, iCount)

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.UpdatePlan->" & ex.Message, ex)
        End Try

    End Sub
    Public Sub GetPlanForID()

        'PURPOSE: Selects a specific Practice Plan given a plan ID, and assigns the values
        '         therein to the appropriate properties.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim ds As New DataSet              'Holds the DataSet object
            Dim iNumFound As Integer           'Holds the number of found records
            Dim sSQL As String                 'Holds the Query SQL


            If iPlanID = -1 Then
                Throw New Exception("Programming Error! No Practice Plan ID passed in to method.")
            End If

            sSQL = "SELECT Practice_Plan_ID, Season_ID, Practice_Date, Short_Description, Plan, " & _
                   "Comments FROM Practice_Plans WHERE Practice_Plan_ID = " & iPlanID

            'Get the matching records:
            db.ExecSQL(sSQL, iNumFound, ds)

            If iNumFound > 0 Then
                'Found a matching record. 
                iPlanID = util.DsIntField(ds.Tables(0), 0, "Practice_Plan_ID")
                iSeasonID = util.DsIntField(ds.Tables(0), 0, "Season_ID")
                dtPracticeDate = CDate("#" & util.DsStrField(ds.Tables(0), 0, "Practice_Date") & "#")
                sShortDesc = util.DsStrField(ds.Tables(0), 0, "Short_Description")
                sPlan = util.DsStrField(ds.Tables(0), 0, "Plan")
                sComments = util.DsStrField(ds.Tables(0), 0, "Comments")

            End If

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.GetPlanForID->" & ex.Message, ex)
        End Try

    End Sub
    Public Function GetPlansForSeasonID() As DataTable

        'PURPOSE: Selects Practice Plans given a season ID, to be populated into
        '         a dropdown list.
        'ACCEPTS: Nothing
        'RETURNS: A DataTable object.

        Try
            Dim ds As New DataSet              'Holds a DataSet object
            Dim iNumFound As Integer           'Holds the number of found records
            Dim sSQL As String                 'Holds the Query SQL


            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Practice_Plan_ID, Season_ID, Practice_Date, Short_Description, Plan, " & _
                   "Comments FROM Practice_Plans WHERE Season_ID = " & iSeasonID & _
                   " ORDER BY Practice_Date ASC"

            'Get the matching records:
            db.ExecSQL(sSQL, iNumFound, ds)

            'Return the DataTable object:
            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.GetPlansForSeasonID->" & ex.Message, ex)
        End Try

    End Function
    Public Sub DeletePlan()

        'PURPOSE: Deletes a Practice Plan record given a plan ID.
        'ACCEPTS: Nothing
        'RETURNS: Nothing

        Try
            Dim iCount As Integer                    'Holds the return value from the ExecSQL method
            Dim sSQL As String                       'Holds the Action SQL Statement


            If iPlanID = -1 Then
                Throw New Exception("Programming Error! No Practice Plan ID passed in to method.")
            End If

            sSQL = "DELETE FROM Practice_Plans WHERE Practice_Plan_ID = " & iPlanID

            'Execute the Action Query:
            db.ExecSQL(sSQL, iCount)

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.DeletePlan->" & ex.Message, ex)
        End Try

    End Sub

#End Region

#Region " Class Properties "
    Public Property Practice_Plan_ID() As Integer
        Get
            Return iPlanID
        End Get
        Set(ByVal Value As Integer)
            iPlanID = Value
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

    Public Property Practice_Date() As Date
        Get
            Return dtPracticeDate
        End Get
        Set(ByVal Value As Date)
            dtPracticeDate = Value
        End Set
    End Property

    Public Property Short_Description() As String
        Get
            Return sShortDesc
        End Get
        Set(ByVal Value As String)
            sShortDesc = Value
        End Set
    End Property

    Public Property Plan() As String
        Get
            Return sPlan
        End Get
        Set(ByVal Value As String)
            sPlan = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return sComments
        End Get
        Set(ByVal Value As String)
            sComments = Value
        End Set
    End Property

#End Region

End Class
