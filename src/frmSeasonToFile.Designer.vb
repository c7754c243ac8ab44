<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeasonToFile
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
        Me.lblSeasons = New System.Windows.Forms.Label
        Me.lstSeasons = New System.Windows.Forms.ListBox
        Me.lblOutputDir = New System.Windows.Forms.Label
        Me.txtOutputDir = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.chkIncludeComments = New System.Windows.Forms.CheckBox
        Me.chkIncludeIndex = New System.Windows.Forms.CheckBox
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.fbdOutputDir = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(12, 12)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
        Me.lblSeasons.TabIndex = 0
        Me.lblSeasons.Text = "Seasons:"
        '
        'lstSeasons
        '
        Me.lstSeasons.FormattingEnabled = True
        Me.lstSeasons.Location = New System.Drawing.Point(12, 30)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSeasons.Size = New System.Drawing.Size(360, 108)
        Me.lstSeasons.TabIndex = 1
        '
        'lblOutputDir
        '
        Me.lblOutputDir.AutoSize = True
        Me.lblOutputDir.Location = New System.Drawing.Point(12, 150)
        Me.lblOutputDir.Name = "lblOutputDir"
        Me.lblOutputDir.Size = New System.Drawing.Size(74, 13)
        Me.lblOutputDir.TabIndex = 2
        Me.lblOutputDir.Text = "Output Folder:"
        '
        'txtOutputDir
        '
        Me.txtOutputDir.Location = New System.Drawing.Point(12, 168)
        Me.txtOutputDir.Name = "txtOutputDir"
        Me.txtOutputDir.Size = New System.Drawing.Size(279, 20)
        Me.txtOutputDir.TabIndex = 3
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(297, 166)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 4
        Me.cmdBrowse.Text = "Browse..."
        '
        'chkIncludeComments
        '
        Me.chkIncludeComments.AutoSize = True
        Me.chkIncludeComments.Location = New System.Drawing.Point(12, 200)
        Me.chkIncludeComments.Name = "chkIncludeComments"
        Me.chkIncludeComments.Size = New System.Drawing.Size(114, 17)
        Me.chkIncludeComments.TabIndex = 5
        Me.chkIncludeComments.Text = "Include Comments"
        '
        'chkIncludeIndex
        '
        Me.chkIncludeIndex.AutoSize = True
        Me.chkIncludeIndex.Checked = True
        Me.chkIncludeIndex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeIndex.Location = New System.Drawing.Point(12, 223)
        Me.chkIncludeIndex.Name = "chkIncludeIndex"
        Me.chkIncludeIndex.Size = New System.Drawing.Size(89, 17)
        Me.chkIncludeIndex.TabIndex = 6
        Me.chkIncludeIndex.Text = "Include Index"
        '
        'cmdCreate
        '
        Me.cmdCreate.Location = New System.Drawing.Point(216, 252)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 7
        Me.cmdCreate.Text = "Create"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(297, 252)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Close"
        '
        'frmSeasonToFile
        '
        Me.ClientSize = New System.Drawing.Size(384, 287)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.chkIncludeIndex)
        Me.Controls.Add(Me.chkIncludeComments)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtOutputDir)
        Me.Controls.Add(Me.lblOutputDir)
        Me.Controls.Add(Me.lstSeasons)
        Me.Controls.Add(Me.lblSeasons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSeasonToFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Html Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
    Friend WithEvents lblOutputDir As System.Windows.Forms.Label
    Friend WithEvents txtOutputDir As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents chkIncludeComments As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeIndex As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents fbdOutputDir As System.Windows.Forms.FolderBrowserDialog
End Class
