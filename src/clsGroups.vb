' Holds one row of the Groups table in memory and runs add, update and lookup SQL for it through
' clsDataAccess. Callers set Group_ID and Group_Name first. An ID of -1 and an empty or unset name
' mark values not yet given, and each method throws before running SQL when a value it needs is
' missing. GetGroupForID fills both fields from the database, and GetGroups returns all groups as
' a DataTable.
Option Explicit On

Public Class clsGroups
    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private iGroupID As Integer
    Private sGroupName As String
    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            iGroupID = -1
        Catch ex As Exception
            Throw New Exception("clsGroups.New->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub AddGroup()
        Try
            Dim sSQL As String

            If sGroupName = "" Then
                Throw New Exception("Programming Error! Group Name not passed in to method.")
            End If

            ' The name passes through util.AddApostrophe before being placed inside the single
            ' quotes of the literal.
            sSQL = "INSERT INTO Groups (Group_Name) VALUES ('" & util.AddApostrophe(sGroupName) & "')"
            db.ExecSQL(sSQL)
        Catch ex As Exception
            Throw New Exception("clsGroups.AddGroup->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub UpdateGroup()
        Try
            Dim sSQL As String

            ' Renaming needs both values: the ID picks the row and the name is the new value.
            If iGroupID = -1 Or sGroupName = "" Then
                Throw New Exception("Programming Error! Group ID or Group Name not passed in to method.")
            End If

            sSQL = "UPDATE Groups SET Group_Name = '" & util.AddApostrophe(sGroupName) & _
                    "' WHERE Group_ID = " & iGroupID
            db.ExecSQL(sSQL)
        Catch ex As Exception
            Throw New Exception("clsGroups.UpdateGroup->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' True orders by Group_ID and False by Group_Name, both ascending.
    ''' </summary>
    Public Function GetGroups(ByVal bOrderByGroupID As Boolean) As DataTable
        Try
            Dim ds As DataSet = New DataSet, sSQL As String, iRecCnt As Integer, sOrderBy As String

            If bOrderByGroupID Then
                sOrderBy = "Group_ID"
            Else
                sOrderBy = "Group_Name"
            End If

            sSQL = "SELECT Group_ID, Group_Name FROM Groups ORDER BY " & sOrderBy & " ASC"

            db.ExecSQL(sSQL, iRecCnt, ds)
            Return ds.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsGroups.GetGroups->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Loads the row for the current Group_ID into the fields. When no row matches, both fields
    ''' keep their previous values.
    ''' </summary>
    Public Sub GetGroupForID()
        Try
            Dim ds As DataSet = New DataSet, sSQL As String, iRecCnt As Integer

            If iGroupID = -1 Then
                Throw New Exception("Programming Error! Group ID not passed in to method.")
            End If

            sSQL = "SELECT Group_ID, Group_Name FROM Groups WHERE Group_ID = " & iGroupID

            db.ExecSQL(sSQL, iRecCnt, ds)
            If iRecCnt > 0 Then
                iGroupID = util.DsIntField(ds.Tables(0), 0, "Group_ID", 0)
                sGroupName = util.DsStrField(ds.Tables(0), 0, "Group_Name", False, Nothing)
            End If
        Catch ex As Exception
            Throw New Exception("clsGroups.GetGroupForID->" & ex.Message, ex)
        End Try
    End Sub

    Public Property Group_ID() As Integer
        Get
            Return iGroupID
        End Get
        Set(ByVal Value As Integer)
            iGroupID = Value
        End Set
    End Property

    Public Property Group_Name() As String
        Get
            Return sGroupName
        End Get
        Set(ByVal Value As String)
            sGroupName = Value
        End Set
    End Property
End Class
