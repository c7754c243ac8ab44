''' <summary>
''' Backs up the database file to a file the user picks, and restores a picked file over it.
''' </summary>
Public Class frmBackup
    ''' <summary>
    ''' This form uses clsDataAccess only for DatabaseFile, the path taken from the "Lineups"
    ''' connection string, so backup and restore act on whatever file that string names.
    ''' </summary>
    Dim db As New clsDataAccess
    Dim notify As New clsNotify

    Private bFilesRestored As Boolean
    ''' <summary>
    ''' True after a restore, so the caller reloads what it shows.
    ''' </summary>
    Public Property FilesRestored() As Boolean
        Get
            Return bFilesRestored
        End Get
        Set(ByVal Value As Boolean)
            bFilesRestored = Value
        End Set
    End Property

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        Try
            If sfdBackup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The database file is copied whole and replaces any file already at the chosen
                ' path; if the dialog is cancelled, nothing is copied.
                IO.File.Copy(db.DatabaseFile, sfdBackup.FileName, True)
                notify.SuccessNotification("The data was backed up to " & sfdBackup.FileName & ".")
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not back up the data.", errHandler.InsertError("frmBackup.cmdBackup_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        Try
            If ofdRestore.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The picked file overwrites the database file, and the next connection that
                ' clsDataAccess opens reads the restored data.
                IO.File.Copy(ofdRestore.FileName, db.DatabaseFile, True)
                ' This flag is set only after the copy returns, so a copy that throws does not
                ' mark the data as restored.
                bFilesRestored = True
                notify.SuccessNotification("The data was restored from " & ofdRestore.FileName & ".")
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not restore the data.", errHandler.InsertError("frmBackup.cmdRestore_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
