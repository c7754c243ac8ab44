<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPlayers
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddPlayers))
        Me.txtPlayerFirstName = New System.Windows.Forms.TextBox
        Me.txtPlayerLastName = New System.Windows.Forms.TextBox
        Me.txtPlayerPhone = New System.Windows.Forms.TextBox
        Me.txtPlayerEmail = New System.Windows.Forms.TextBox
        Me.txtPlayerAddress = New System.Windows.Forms.TextBox
        Me.txtPlayerParents = New System.Windows.Forms.TextBox
        Me.txtPlayerComments = New System.Windows.Forms.TextBox
        Me.dgvPlayers = New System.Windows.Forms.DataGridView
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdRemoveFromTeam = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.txtPlayerName = New System.Windows.Forms.TextBox
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.pnlPlayers = New System.Windows.Forms.Panel
        Me.txtPlayerID = New System.Windows.Forms.TextBox
        Me.cmdAddNew = New System.Windows.Forms.Button
        Me.cbPlayers = New System.Windows.Forms.ComboBox
        Me.cmdAddToTeam = New System.Windows.Forms.Button
        Me.grpPlayerInfo = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpExistingPlayers = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.grpSeasonSelect = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.cmdEmailList = New System.Windows.Forms.Button
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayers.SuspendLayout()
        Me.grpPlayerInfo.SuspendLayout()
        Me.grpExistingPlayers.SuspendLayout()
        Me.grpSeasonSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPlayerFirstName
        '
        Me.txtPlayerFirstName.Location = New System.Drawing.Point(96, 40)
        Me.txtPlayerFirstName.MaxLength = 50
        Me.txtPlayerFirstName.Name = "txtPlayerFirstName"
        Me.txtPlayerFirstName.Size = New System.Drawing.Size(100, 20)
        Me.txtPlayerFirstName.TabIndex = 5
        '
        'txtPlayerLastName
        '
        Me.txtPlayerLastName.Location = New System.Drawing.Point(96, 62)
        Me.txtPlayerLastName.MaxLength = 50
        Me.txtPlayerLastName.Name = "txtPlayerLastName"
        Me.txtPlayerLastName.Size = New System.Drawing.Size(100, 20)
        Me.txtPlayerLastName.TabIndex = 6
        '
        'txtPlayerPhone
        '
        Me.txtPlayerPhone.Location = New System.Drawing.Point(96, 84)
        Me.txtPlayerPhone.MaxLength = 50
        Me.txtPlayerPhone.Name = "txtPlayerPhone"
        Me.txtPlayerPhone.Size = New System.Drawing.Size(100, 20)
        Me.txtPlayerPhone.TabIndex = 8
        '
        'txtPlayerEmail
        '
        Me.txtPlayerEmail.Location = New System.Drawing.Point(95, 106)
        Me.txtPlayerEmail.MaxLength = 50
        Me.txtPlayerEmail.Name = "txtPlayerEmail"
        Me.txtPlayerEmail.Size = New System.Drawing.Size(218, 20)
        Me.txtPlayerEmail.TabIndex = 10
        '
        'txtPlayerAddress
        '
        Me.txtPlayerAddress.Location = New System.Drawing.Point(95, 129)
        Me.txtPlayerAddress.MaxLength = 255
        Me.txtPlayerAddress.Multiline = True
        Me.txtPlayerAddress.Name = "txtPlayerAddress"
        Me.txtPlayerAddress.Size = New System.Drawing.Size(218, 50)
        Me.txtPlayerAddress.TabIndex = 11
        '
        'txtPlayerParents
        '
        Me.txtPlayerParents.Location = New System.Drawing.Point(95, 182)
        Me.txtPlayerParents.MaxLength = 50
        Me.txtPlayerParents.Name = "txtPlayerParents"
        Me.txtPlayerParents.Size = New System.Drawing.Size(219, 20)
        Me.txtPlayerParents.TabIndex = 12
        '
        'txtPlayerComments
        '
        Me.txtPlayerComments.Location = New System.Drawing.Point(95, 205)
        Me.txtPlayerComments.Multiline = True
        Me.txtPlayerComments.Name = "txtPlayerComments"
        Me.txtPlayerComments.Size = New System.Drawing.Size(218, 50)
        Me.txtPlayerComments.TabIndex = 14
        '
        'dgvPlayers
        '
        Me.dgvPlayers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayers.Location = New System.Drawing.Point(21, 58)
        Me.dgvPlayers.Name = "dgvPlayers"
        Me.dgvPlayers.Size = New System.Drawing.Size(347, 258)
        Me.dgvPlayers.TabIndex = 20
        Me.dgvPlayers.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(33, 261)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 23)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "Add Player"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdRemoveFromTeam
        '
        Me.cmdRemoveFromTeam.Location = New System.Drawing.Point(159, 261)
        Me.cmdRemoveFromTeam.Name = "cmdRemoveFromTeam"
        Me.cmdRemoveFromTeam.Size = New System.Drawing.Size(120, 23)
        Me.cmdRemoveFromTeam.TabIndex = 16
        Me.cmdRemoveFromTeam.TabStop = False
        Me.cmdRemoveFromTeam.Text = "Remove From Team"
        Me.cmdRemoveFromTeam.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(905, 89)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 14
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "Print Roster"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'txtPlayerName
        '
        Me.txtPlayerName.Location = New System.Drawing.Point(96, 17)
        Me.txtPlayerName.MaxLength = 50
        Me.txtPlayerName.Name = "txtPlayerName"
        Me.txtPlayerName.Size = New System.Drawing.Size(100, 20)
        Me.txtPlayerName.TabIndex = 4
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(93, 24)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 1
        Me.cbTeams.TabStop = False
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(94, 59)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 2
        Me.cbSeasons.TabStop = False
        '
        'pnlPlayers
        '
        Me.pnlPlayers.Controls.Add(Me.dgvPlayers)
        Me.pnlPlayers.Location = New System.Drawing.Point(359, 129)
        Me.pnlPlayers.Name = "pnlPlayers"
        Me.pnlPlayers.Size = New System.Drawing.Size(621, 356)
        Me.pnlPlayers.TabIndex = 18
        '
        'txtPlayerID
        '
        Me.txtPlayerID.Location = New System.Drawing.Point(202, 84)
        Me.txtPlayerID.Name = "txtPlayerID"
        Me.txtPlayerID.Size = New System.Drawing.Size(51, 20)
        Me.txtPlayerID.TabIndex = 19
        Me.txtPlayerID.TabStop = False
        Me.txtPlayerID.Visible = False
        '
        'cmdAddNew
        '
        Me.cmdAddNew.Location = New System.Drawing.Point(239, 17)
        Me.cmdAddNew.Name = "cmdAddNew"
        Me.cmdAddNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddNew.TabIndex = 3
        Me.cmdAddNew.Text = "New Player"
        Me.cmdAddNew.UseVisualStyleBackColor = True
        '
        'cbPlayers
        '
        Me.cbPlayers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlayers.FormattingEnabled = True
        Me.cbPlayers.Location = New System.Drawing.Point(86, 20)
        Me.cbPlayers.Name = "cbPlayers"
        Me.cbPlayers.Size = New System.Drawing.Size(121, 21)
        Me.cbPlayers.TabIndex = 17
        Me.cbPlayers.TabStop = False
        '
        'cmdAddToTeam
        '
        Me.cmdAddToTeam.Location = New System.Drawing.Point(86, 58)
        Me.cmdAddToTeam.Name = "cmdAddToTeam"
        Me.cmdAddToTeam.Size = New System.Drawing.Size(93, 23)
        Me.cmdAddToTeam.TabIndex = 19
        Me.cmdAddToTeam.TabStop = False
        Me.cmdAddToTeam.Text = "Add To Team"
        Me.cmdAddToTeam.UseVisualStyleBackColor = True
        '
        'grpPlayerInfo
        '
        Me.grpPlayerInfo.Controls.Add(Me.Label11)
        Me.grpPlayerInfo.Controls.Add(Me.Label9)
        Me.grpPlayerInfo.Controls.Add(Me.Label8)
        Me.grpPlayerInfo.Controls.Add(Me.Label7)
        Me.grpPlayerInfo.Controls.Add(Me.Label5)
        Me.grpPlayerInfo.Controls.Add(Me.Label3)
        Me.grpPlayerInfo.Controls.Add(Me.Label2)
        Me.grpPlayerInfo.Controls.Add(Me.Label1)
        Me.grpPlayerInfo.Controls.Add(Me.cmdAddNew)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerID)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerName)
        Me.grpPlayerInfo.Controls.Add(Me.cmdRemoveFromTeam)
        Me.grpPlayerInfo.Controls.Add(Me.cmdSave)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerComments)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerParents)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerAddress)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerEmail)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerPhone)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerLastName)
        Me.grpPlayerInfo.Controls.Add(Me.txtPlayerFirstName)
        Me.grpPlayerInfo.Location = New System.Drawing.Point(21, 118)
        Me.grpPlayerInfo.Name = "grpPlayerInfo"
        Me.grpPlayerInfo.Size = New System.Drawing.Size(321, 367)
        Me.grpPlayerInfo.TabIndex = 24
        Me.grpPlayerInfo.TabStop = False
        Me.grpPlayerInfo.Text = "Player Information"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Comments:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Parents:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Address:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(56, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Email:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Phone:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Last Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "First Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Display Name:"
        '
        'grpExistingPlayers
        '
        Me.grpExistingPlayers.Controls.Add(Me.Label12)
        Me.grpExistingPlayers.Controls.Add(Me.cmdAddToTeam)
        Me.grpExistingPlayers.Controls.Add(Me.cbPlayers)
        Me.grpExistingPlayers.Location = New System.Drawing.Point(359, 12)
        Me.grpExistingPlayers.Name = "grpExistingPlayers"
        Me.grpExistingPlayers.Size = New System.Drawing.Size(227, 100)
        Me.grpExistingPlayers.TabIndex = 25
        Me.grpExistingPlayers.TabStop = False
        Me.grpExistingPlayers.Text = "Existing Players"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(41, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Player:"
        '
        'grpSeasonSelect
        '
        Me.grpSeasonSelect.Controls.Add(Me.Label15)
        Me.grpSeasonSelect.Controls.Add(Me.Label14)
        Me.grpSeasonSelect.Controls.Add(Me.cbSeasons)
        Me.grpSeasonSelect.Controls.Add(Me.cbTeams)
        Me.grpSeasonSelect.Location = New System.Drawing.Point(24, 13)
        Me.grpSeasonSelect.Name = "grpSeasonSelect"
        Me.grpSeasonSelect.Size = New System.Drawing.Size(318, 99)
        Me.grpSeasonSelect.TabIndex = 26
        Me.grpSeasonSelect.TabStop = False
        Me.grpSeasonSelect.Text = "Season Select"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(41, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Season:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(50, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Team:"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'cmdEmailList
        '
        Me.cmdEmailList.Location = New System.Drawing.Point(815, 89)
        Me.cmdEmailList.Name = "cmdEmailList"
        Me.cmdEmailList.Size = New System.Drawing.Size(75, 23)
        Me.cmdEmailList.TabIndex = 27
        Me.cmdEmailList.Text = "Email List"
        Me.cmdEmailList.UseVisualStyleBackColor = True
        '
        'frmAddPlayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 496)
        Me.Controls.Add(Me.cmdEmailList)
        Me.Controls.Add(Me.grpSeasonSelect)
        Me.Controls.Add(Me.grpExistingPlayers)
        Me.Controls.Add(Me.grpPlayerInfo)
        Me.Controls.Add(Me.pnlPlayers)
        Me.Controls.Add(Me.cmdPrint)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddPlayers"
        Me.Text = "frmAddPlayers"
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayers.ResumeLayout(False)
        Me.grpPlayerInfo.ResumeLayout(False)
        Me.grpPlayerInfo.PerformLayout()
        Me.grpExistingPlayers.ResumeLayout(False)
        Me.grpExistingPlayers.PerformLayout()
        Me.grpSeasonSelect.ResumeLayout(False)
        Me.grpSeasonSelect.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPlayerFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerParents As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerComments As System.Windows.Forms.TextBox
    Friend WithEvents dgvPlayers As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveFromTeam As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents txtPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPlayers As System.Windows.Forms.Panel
    Friend WithEvents txtPlayerID As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddNew As System.Windows.Forms.Button
    Friend WithEvents cbPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddToTeam As System.Windows.Forms.Button
    Friend WithEvents grpPlayerInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpExistingPlayers As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents grpSeasonSelect As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdEmailList As System.Windows.Forms.Button
End Class
