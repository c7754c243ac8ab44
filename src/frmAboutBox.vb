''' <summary>
''' Shows the program's name, version and description from the assembly's information.
''' </summary>
Public Class frmAboutBox

    ''' <summary>
    ''' Title and labels are read from the assembly's product name, version and description, so
    ''' changing those assembly attributes changes this box without editing the form.
    ''' </summary>
    Private Sub frmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "About " & My.Application.Info.ProductName
            lblProductName.Text = My.Application.Info.ProductName
            lblVersion.Text = "Version " & My.Application.Info.Version.ToString
            lblDescription.Text = My.Application.Info.Description
        Catch ex As Exception
            ' A failure is stored through clsErrorHandler and the user sees the returned error ID;
            ' the box still opens, showing whatever labels were set before the failure.
            Dim errHandler As New clsErrorHandler
            Dim notify As New clsNotify
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmAboutBox.frmAboutBox_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
