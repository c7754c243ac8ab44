<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTeam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pageAddTeam = New System.Windows.Forms.TabPage
        Me.cmdAddTeam = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblTeamName = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtTeamName = New System.Windows.Forms.TextBox
        Me.pageUpdateTeam = New System.Windows.Forms.TabPage
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.lblEditDescription = New System.Windows.Forms.Label
        Me.lblEditName = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.txtEditDescription = New System.Windows.Forms.TextBox
        Me.txtEditName = New System.Windows.Forms.TextBox
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.TabControl1.SuspendLayout()
        Me.pageAddTeam.SuspendLayout()
        Me.pageUpdateTeam.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pageAddTeam)
        Me.TabControl1.Controls.Add(Me.pageUpdateTeam)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(450, 230)
        Me.TabControl1.TabIndex = 0
        '
        'pageAddTeam
        '
        Me.pageAddTeam.Controls.Add(Me.cmdAddTeam)
        Me.pageAddTeam.Controls.Add(Me.lblDescription)
        Me.pageAddTeam.Controls.Add(Me.lblTeamName)
        Me.pageAddTeam.Controls.Add(Me.txtDescription)
        Me.pageAddTeam.Controls.Add(Me.txtTeamName)
        Me.pageAddTeam.Location = New System.Drawing.Point(4, 22)
        Me.pageAddTeam.Name = "pageAddTeam"
        Me.pageAddTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAddTeam.Size = New System.Drawing.Size(442, 204)
        Me.pageAddTeam.TabIndex = 0
        Me.pageAddTeam.Text = "Add Team"
        Me.pageAddTeam.UseVisualStyleBackColor = True
        '
        'cmdAddTeam
        '
        Me.cmdAddTeam.Location = New System.Drawing.Point(155, 160)
        Me.cmdAddTeam.Name = "cmdAddTeam"
        Me.cmdAddTeam.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddTeam.TabIndex = 3
        Me.cmdAddTeam.Text = "Save"
        Me.cmdAddTeam.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(86, 65)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(63, 13)
        Me.lblDescription.TabIndex = 5
        Me.lblDescription.Text = "Description:"
        '
        'lblTeamName
        '
        Me.lblTeamName.AutoSize = True
        Me.lblTeamName.Location = New System.Drawing.Point(81, 29)
        Me.lblTeamName.Name = "lblTeamName"
        Me.lblTeamName.Size = New System.Drawing.Size(68, 13)
        Me.lblTeamName.TabIndex = 4
        Me.lblTeamName.Text = "Team Name:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(155, 62)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(242, 80)
        Me.txtDescription.TabIndex = 2
        '
        'txtTeamName
        '
        Me.txtTeamName.Location = New System.Drawing.Point(155, 22)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(242, 20)
        Me.txtTeamName.TabIndex = 1
        '
        'pageUpdateTeam
        '
        Me.pageUpdateTeam.Controls.Add(Me.cmdUpdate)
        Me.pageUpdateTeam.Controls.Add(Me.lblEditDescription)
        Me.pageUpdateTeam.Controls.Add(Me.lblEditName)
        Me.pageUpdateTeam.Controls.Add(Me.lblTeam)
        Me.pageUpdateTeam.Controls.Add(Me.txtEditDescription)
        Me.pageUpdateTeam.Controls.Add(Me.txtEditName)
        Me.pageUpdateTeam.Controls.Add(Me.cbTeams)
        Me.pageUpdateTeam.Location = New System.Drawing.Point(4, 22)
        Me.pageUpdateTeam.Name = "pageUpdateTeam"
        Me.pageUpdateTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageUpdateTeam.Size = New System.Drawing.Size(442, 204)
        Me.pageUpdateTeam.TabIndex = 1
        Me.pageUpdateTeam.Text = "Update Team"
        Me.pageUpdateTeam.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(155, 170)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 4
        Me.cmdUpdate.Text = "Save"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'lblEditDescription
        '
        Me.lblEditDescription.AutoSize = True
        Me.lblEditDescription.Location = New System.Drawing.Point(86, 87)
        Me.lblEditDescription.Name = "lblEditDescription"
        Me.lblEditDescription.Size = New System.Drawing.Size(63, 13)
        Me.lblEditDescription.TabIndex = 7
        Me.lblEditDescription.Text = "Description:"
        '
        'lblEditName
        '
        Me.lblEditName.AutoSize = True
        Me.lblEditName.Location = New System.Drawing.Point(81, 55)
        Me.lblEditName.Name = "lblEditName"
        Me.lblEditName.Size = New System.Drawing.Size(68, 13)
        Me.lblEditName.TabIndex = 6
        Me.lblEditName.Text = "Team Name:"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(112, 20)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 5
        Me.lblTeam.Text = "Team:"
        '
        'txtEditDescription
        '
        Me.txtEditDescription.Location = New System.Drawing.Point(155, 84)
        Me.txtEditDescription.Multiline = True
        Me.txtEditDescription.Name = "txtEditDescription"
        Me.txtEditDescription.Size = New System.Drawing.Size(242, 70)
        Me.txtEditDescription.TabIndex = 3
        '
        'txtEditName
        '
        Me.txtEditName.Location = New System.Drawing.Point(155, 48)
        Me.txtEditName.Name = "txtEditName"
        Me.txtEditName.Size = New System.Drawing.Size(242, 20)
        Me.txtEditName.TabIndex = 2
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(155, 12)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(242, 21)
        Me.cbTeams.TabIndex = 1
        '
        'frmAddTeam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 254)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAddTeam"
        Me.Text = "Teams"
        Me.TabControl1.ResumeLayout(False)
        Me.pageAddTeam.ResumeLayout(False)
        Me.pageAddTeam.PerformLayout()
        Me.pageUpdateTeam.ResumeLayout(False)
        Me.pageUpdateTeam.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pageAddTeam As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddTeam As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTeamName As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamName As System.Windows.Forms.TextBox
    Friend WithEvents pageUpdateTeam As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents lblEditDescription As System.Windows.Forms.Label
    Friend WithEvents lblEditName As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents txtEditDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtEditName As System.Windows.Forms.TextBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
End Class
