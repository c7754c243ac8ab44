<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.sfdBackup = New System.Windows.Forms.SaveFileDialog
        Me.ofdRestore = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(360, 60)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Backup copies all of the program's data to a file you choose. Restore replaces al" & _
            "l of the program's data with a backup file you choose."
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(12, 80)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(75, 23)
        Me.cmdBackup.TabIndex = 1
        Me.cmdBackup.Text = "Backup..."
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(93, 80)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(75, 23)
        Me.cmdRestore.TabIndex = 2
        Me.cmdRestore.Text = "Restore..."
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(297, 80)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        '
        'sfdBackup
        '
        Me.sfdBackup.DefaultExt = "bak"
        Me.sfdBackup.FileName = "Lineups.bak"
        Me.sfdBackup.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
        Me.sfdBackup.Title = "Backup"
        '
        'ofdRestore
        '
        Me.ofdRestore.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
        Me.ofdRestore.Title = "Restore"
        '
        'frmBackup
        '
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(384, 115)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdRestore)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup / Restore"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents sfdBackup As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofdRestore As System.Windows.Forms.OpenFileDialog
End Class
