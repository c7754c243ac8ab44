' Keeps a DataTable for the form and binds it to a grid; callers set PlayerPositionCountTable
' first, then call RefreshDataGrid to show it.
Imports System.Windows.Forms

Public Class frmPlayerPositionCount
    Private dtblPlayerPosCnt As DataTable

    Public Sub RefreshDataGrid()
        Try
            Me.dgvPlayerPosCnt.DataSource = Me.dtblPlayerPosCnt
        Catch ex As Exception
            ' Prefixes this method's path to the message and keeps the original exception as the
            ' inner exception.
            Throw New Exception("frmPlayerPositionCount.RefreshDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Public Property PlayerPositionCountTable() As DataTable
        Get
            Return Me.dtblPlayerPosCnt
        End Get
        Set(ByVal value As DataTable)
            Me.dtblPlayerPosCnt = value
        End Set
    End Property
End Class
