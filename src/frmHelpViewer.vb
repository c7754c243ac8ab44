''' <summary>
''' Shows the program's help, the plain text file Help.txt in the program's folder.
''' </summary>
Public Class frmHelpViewer
    Dim notify As New clsNotify

    Private Sub frmHelpViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtHelp.Text = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.txt"))
            txtHelp.SelectionStart = 0
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load the help.", errHandler.InsertError("frmHelpViewer.frmHelpViewer_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
