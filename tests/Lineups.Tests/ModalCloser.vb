''' <summary>
''' Closes every modal window (MsgBox, frmErrorDialog, a dialog's ShowDialog) a test meets, and
''' keeps their titles and texts, so no test hangs on one.
''' </summary>
Public NotInheritable Class ModalCloser
    Implements IDisposable

    Private WithEvents tmr As New Timer With {.Interval = 100}
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>Called with each modal window before it is closed; the default presses nothing.</summary>
    Public OnModal As Action(Of Form)

    Public Sub New()
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.Modal AndAlso frm.Visible Then
                Shown.Add(frm.Text & ": " & String.Join(" ", AllTexts(frm)))
                If OnModal IsNot Nothing Then OnModal(frm)
                If frm.Visible Then frm.Close()
            End If
        Next
    End Sub

    Private Shared Iterator Function AllTexts(ctl As Control) As IEnumerable(Of String)
        For Each child As Control In ctl.Controls
            If child.Text <> "" Then Yield child.Text
            For Each s As String In AllTexts(child)
                Yield s
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub

End Class
