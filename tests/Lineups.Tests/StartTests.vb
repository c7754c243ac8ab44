''' <summary>
''' The start: the key dialog and the trial it leaves in force.
''' </summary>
Public Class StartTests
    Inherits TestDatabase

    <Fact>
    Public Sub WrongKeyIsRefused()
        Using frm As New frmAddKey
            frm.txtKey.Text = "ABCD-1234-EFGH"
            ' EnteredKey is read from txtKey and comes back as 64 lowercase hex characters, even
            ' for dash-separated input like this.
            Assert.Matches("^[0-9a-f]{64}$", frm.EnteredKey)
            Assert.NotEqual(frm.ValidKey, frm.EnteredKey)
            frm.txtKey.Text = ""
            ' An empty box must not match ValidKey either.
            Assert.NotEqual(frm.ValidKey, frm.EnteredKey)
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowAsksForKeyThenListsWhatIsMissing()
        Using closer As New ModalCloser, frm As New frmMain
            frm.Show()
            Application.DoEvents()
            ' On a fresh database the window raises a dialog whose text begins "Enter Key", and
            ' that text is found among closer.Shown.
            Assert.Contains(closer.Shown, Function(s) s.StartsWith("Enter Key"))
            ' A fresh database has no teams, so the to-do label asks for one and the games button
            ' stays disabled.
            Assert.Equal("To Do:" & vbCrLf & "Add a Team", frm.lblToDo.Text)
            Assert.False(frm.cmdGames.Enabled)
        End Using
    End Sub

End Class
