''' <summary>
''' Backup / Restore: the database file copied out and copied back through frmBackup.
''' </summary>
Public Class BackupTests
    Inherits TestDatabase

    <Fact>
    Public Sub RestoreBringsBackTheBackedUpTeams()
        AddTeam("Rockets")
        Dim sBackup As String = IO.Path.Combine(sFolder, "backup.bak")
        Using closer As New ModalCloser, frm As New frmBackup
            closer.OnModal = Sub(dlg) PickFile(dlg, sBackup)
            frm.Show()
            frm.sfdBackup.InitialDirectory = sFolder
            frm.ofdRestore.InitialDirectory = sFolder
            frm.cmdBackup.PerformClick()
            AddTeam("Hawks")
            frm.cmdRestore.PerformClick()
            Assert.True(frm.FilesRestored)
        End Using
        Assert.Equal("Rockets", Scalar("SELECT GROUP_CONCAT(Team_Name) FROM Teams"))
    End Sub

    ''' <summary>
    ''' Types the file name into a file dialog and presses its Save/Open button; other modal
    ''' windows are left to the closer.
    ''' </summary>
    Private Shared Sub PickFile(ByVal dlg As Form, ByVal sFile As String)
        Dim cbName As ComboBox = dlg.Controls.OfType(Of ComboBox).FirstOrDefault(Function(cb) cb.DropDownStyle = ComboBoxStyle.DropDown)
        If cbName Is Nothing Then Exit Sub
        cbName.Text = sFile
        dlg.AcceptButton.PerformClick()
    End Sub

End Class
