<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResults
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResults))
        Me.grpResultType = New System.Windows.Forms.GroupBox
        Me.rdoResultForPlayer = New System.Windows.Forms.RadioButton
        Me.rdoResultForSeason = New System.Windows.Forms.RadioButton
        Me.rdoResultForTeam = New System.Windows.Forms.RadioButton
        Me.lblTeams = New System.Windows.Forms.Label
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.lblSeasons = New System.Windows.Forms.Label
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.lblPlayers = New System.Windows.Forms.Label
        Me.cbPlayers = New System.Windows.Forms.ComboBox
        Me.lblWon = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.lblTied = New System.Windows.Forms.Label
        Me.lblGoalsFor = New System.Windows.Forms.Label
        Me.lblGoalsAgainst = New System.Windows.Forms.Label
        Me.txtWon = New System.Windows.Forms.TextBox
        Me.txtLost = New System.Windows.Forms.TextBox
        Me.txtTied = New System.Windows.Forms.TextBox
        Me.txtGoalsFor = New System.Windows.Forms.TextBox
        Me.txtGoalsAgainst = New System.Windows.Forms.TextBox
        Me.cmdGetResults = New System.Windows.Forms.Button
        Me.dgvOurResults = New System.Windows.Forms.DataGridView
        Me.dgvTheirResults = New System.Windows.Forms.DataGridView
        Me.grpGameResults = New System.Windows.Forms.GroupBox
        Me.grpGoals = New System.Windows.Forms.GroupBox
        Me.lblOurResults = New System.Windows.Forms.Label
        Me.lblOpponentResults = New System.Windows.Forms.Label
        Me.lblTotalPlayerGoals = New System.Windows.Forms.Label
        Me.txtTotalPlayerGoals = New System.Windows.Forms.TextBox
        Me.cmdGroupResults = New System.Windows.Forms.Button
        Me.grpResultType.SuspendLayout()
        CType(Me.dgvOurResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTheirResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGameResults.SuspendLayout()
        Me.grpGoals.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpResultType
        '
        Me.grpResultType.Controls.Add(Me.rdoResultForPlayer)
        Me.grpResultType.Controls.Add(Me.rdoResultForSeason)
        Me.grpResultType.Controls.Add(Me.rdoResultForTeam)
        Me.grpResultType.Location = New System.Drawing.Point(12, 12)
        Me.grpResultType.Name = "grpResultType"
        Me.grpResultType.Size = New System.Drawing.Size(82, 98)
        Me.grpResultType.TabIndex = 0
        Me.grpResultType.TabStop = False
        Me.grpResultType.Text = "Result Type"
        '
        'rdoResultForPlayer
        '
        Me.rdoResultForPlayer.AutoSize = True
        Me.rdoResultForPlayer.Location = New System.Drawing.Point(7, 68)
        Me.rdoResultForPlayer.Name = "rdoResultForPlayer"
        Me.rdoResultForPlayer.Size = New System.Drawing.Size(54, 17)
        Me.rdoResultForPlayer.TabIndex = 2
        Me.rdoResultForPlayer.TabStop = True
        Me.rdoResultForPlayer.Text = "Player"
        Me.rdoResultForPlayer.UseVisualStyleBackColor = True
        '
        'rdoResultForSeason
        '
        Me.rdoResultForSeason.AutoSize = True
        Me.rdoResultForSeason.Location = New System.Drawing.Point(7, 44)
        Me.rdoResultForSeason.Name = "rdoResultForSeason"
        Me.rdoResultForSeason.Size = New System.Drawing.Size(61, 17)
        Me.rdoResultForSeason.TabIndex = 1
        Me.rdoResultForSeason.TabStop = True
        Me.rdoResultForSeason.Text = "Season"
        Me.rdoResultForSeason.UseVisualStyleBackColor = True
        '
        'rdoResultForTeam
        '
        Me.rdoResultForTeam.AutoSize = True
        Me.rdoResultForTeam.Location = New System.Drawing.Point(7, 20)
        Me.rdoResultForTeam.Name = "rdoResultForTeam"
        Me.rdoResultForTeam.Size = New System.Drawing.Size(52, 17)
        Me.rdoResultForTeam.TabIndex = 0
        Me.rdoResultForTeam.TabStop = True
        Me.rdoResultForTeam.Text = "Team"
        Me.rdoResultForTeam.UseVisualStyleBackColor = True
        '
        'lblTeams
        '
        Me.lblTeams.AutoSize = True
        Me.lblTeams.Location = New System.Drawing.Point(115, 36)
        Me.lblTeams.Name = "lblTeams"
        Me.lblTeams.Size = New System.Drawing.Size(42, 13)
        Me.lblTeams.TabIndex = 1
        Me.lblTeams.Text = "Teams:"
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(164, 28)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 2
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(106, 60)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
        Me.lblSeasons.TabIndex = 3
        Me.lblSeasons.Text = "Seasons:"
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(164, 52)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 4
        '
        'lblPlayers
        '
        Me.lblPlayers.AutoSize = True
        Me.lblPlayers.Location = New System.Drawing.Point(113, 84)
        Me.lblPlayers.Name = "lblPlayers"
        Me.lblPlayers.Size = New System.Drawing.Size(44, 13)
        Me.lblPlayers.TabIndex = 5
        Me.lblPlayers.Text = "Players:"
        '
        'cbPlayers
        '
        Me.cbPlayers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlayers.FormattingEnabled = True
        Me.cbPlayers.Location = New System.Drawing.Point(164, 76)
        Me.cbPlayers.Name = "cbPlayers"
        Me.cbPlayers.Size = New System.Drawing.Size(121, 21)
        Me.cbPlayers.TabIndex = 6
        '
        'lblWon
        '
        Me.lblWon.AutoSize = True
        Me.lblWon.Location = New System.Drawing.Point(9, 26)
        Me.lblWon.Name = "lblWon"
        Me.lblWon.Size = New System.Drawing.Size(33, 13)
        Me.lblWon.TabIndex = 7
        Me.lblWon.Text = "Won:"
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Location = New System.Drawing.Point(12, 53)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(30, 13)
        Me.lblLost.TabIndex = 8
        Me.lblLost.Text = "Lost:"
        '
        'lblTied
        '
        Me.lblTied.AutoSize = True
        Me.lblTied.Location = New System.Drawing.Point(12, 79)
        Me.lblTied.Name = "lblTied"
        Me.lblTied.Size = New System.Drawing.Size(31, 13)
        Me.lblTied.TabIndex = 9
        Me.lblTied.Text = "Tied:"
        '
        'lblGoalsFor
        '
        Me.lblGoalsFor.AutoSize = True
        Me.lblGoalsFor.Location = New System.Drawing.Point(26, 28)
        Me.lblGoalsFor.Name = "lblGoalsFor"
        Me.lblGoalsFor.Size = New System.Drawing.Size(55, 13)
        Me.lblGoalsFor.TabIndex = 10
        Me.lblGoalsFor.Text = "Goals For:"
        '
        'lblGoalsAgainst
        '
        Me.lblGoalsAgainst.AutoSize = True
        Me.lblGoalsAgainst.Location = New System.Drawing.Point(6, 50)
        Me.lblGoalsAgainst.Name = "lblGoalsAgainst"
        Me.lblGoalsAgainst.Size = New System.Drawing.Size(75, 13)
        Me.lblGoalsAgainst.TabIndex = 11
        Me.lblGoalsAgainst.Text = "Goals Against:"
        '
        'txtWon
        '
        Me.txtWon.Location = New System.Drawing.Point(49, 19)
        Me.txtWon.Name = "txtWon"
        Me.txtWon.ReadOnly = True
        Me.txtWon.Size = New System.Drawing.Size(56, 20)
        Me.txtWon.TabIndex = 12
        '
        'txtLost
        '
        Me.txtLost.Location = New System.Drawing.Point(49, 46)
        Me.txtLost.Name = "txtLost"
        Me.txtLost.ReadOnly = True
        Me.txtLost.Size = New System.Drawing.Size(56, 20)
        Me.txtLost.TabIndex = 13
        '
        'txtTied
        '
        Me.txtTied.Location = New System.Drawing.Point(49, 72)
        Me.txtTied.Name = "txtTied"
        Me.txtTied.ReadOnly = True
        Me.txtTied.Size = New System.Drawing.Size(56, 20)
        Me.txtTied.TabIndex = 14
        '
        'txtGoalsFor
        '
        Me.txtGoalsFor.Location = New System.Drawing.Point(90, 21)
        Me.txtGoalsFor.Name = "txtGoalsFor"
        Me.txtGoalsFor.ReadOnly = True
        Me.txtGoalsFor.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsFor.TabIndex = 15
        '
        'txtGoalsAgainst
        '
        Me.txtGoalsAgainst.Location = New System.Drawing.Point(90, 43)
        Me.txtGoalsAgainst.Name = "txtGoalsAgainst"
        Me.txtGoalsAgainst.ReadOnly = True
        Me.txtGoalsAgainst.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsAgainst.TabIndex = 16
        '
        'cmdGetResults
        '
        Me.cmdGetResults.Location = New System.Drawing.Point(12, 116)
        Me.cmdGetResults.Name = "cmdGetResults"
        Me.cmdGetResults.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetResults.TabIndex = 17
        Me.cmdGetResults.Text = "Get Results"
        Me.cmdGetResults.UseVisualStyleBackColor = True
        '
        'dgvOurResults
        '
        Me.dgvOurResults.AllowUserToAddRows = False
        Me.dgvOurResults.AllowUserToDeleteRows = False
        Me.dgvOurResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOurResults.Location = New System.Drawing.Point(12, 169)
        Me.dgvOurResults.Name = "dgvOurResults"
        Me.dgvOurResults.Size = New System.Drawing.Size(595, 160)
        Me.dgvOurResults.TabIndex = 18
        '
        'dgvTheirResults
        '
        Me.dgvTheirResults.AllowUserToAddRows = False
        Me.dgvTheirResults.AllowUserToDeleteRows = False
        Me.dgvTheirResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTheirResults.Location = New System.Drawing.Point(12, 361)
        Me.dgvTheirResults.Name = "dgvTheirResults"
        Me.dgvTheirResults.Size = New System.Drawing.Size(595, 160)
        Me.dgvTheirResults.TabIndex = 19
        '
        'grpGameResults
        '
        Me.grpGameResults.Controls.Add(Me.txtTied)
        Me.grpGameResults.Controls.Add(Me.txtLost)
        Me.grpGameResults.Controls.Add(Me.txtWon)
        Me.grpGameResults.Controls.Add(Me.lblTied)
        Me.grpGameResults.Controls.Add(Me.lblLost)
        Me.grpGameResults.Controls.Add(Me.lblWon)
        Me.grpGameResults.Location = New System.Drawing.Point(299, 12)
        Me.grpGameResults.Name = "grpGameResults"
        Me.grpGameResults.Size = New System.Drawing.Size(122, 104)
        Me.grpGameResults.TabIndex = 20
        Me.grpGameResults.TabStop = False
        Me.grpGameResults.Text = "Game Results"
        '
        'grpGoals
        '
        Me.grpGoals.Controls.Add(Me.txtGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.txtGoalsFor)
        Me.grpGoals.Controls.Add(Me.lblGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.lblGoalsFor)
        Me.grpGoals.Location = New System.Drawing.Point(435, 15)
        Me.grpGoals.Name = "grpGoals"
        Me.grpGoals.Size = New System.Drawing.Size(164, 88)
        Me.grpGoals.TabIndex = 21
        Me.grpGoals.TabStop = False
        Me.grpGoals.Text = "Goals"
        '
        'lblOurResults
        '
        Me.lblOurResults.AutoSize = True
        Me.lblOurResults.Location = New System.Drawing.Point(12, 148)
        Me.lblOurResults.Name = "lblOurResults"
        Me.lblOurResults.Size = New System.Drawing.Size(62, 13)
        Me.lblOurResults.TabIndex = 22
        Me.lblOurResults.Text = "Our Results"
        '
        'lblOpponentResults
        '
        Me.lblOpponentResults.AutoSize = True
        Me.lblOpponentResults.Location = New System.Drawing.Point(12, 342)
        Me.lblOpponentResults.Name = "lblOpponentResults"
        Me.lblOpponentResults.Size = New System.Drawing.Size(92, 13)
        Me.lblOpponentResults.TabIndex = 23
        Me.lblOpponentResults.Text = "Opponent Results"
        '
        'lblTotalPlayerGoals
        '
        Me.lblTotalPlayerGoals.AutoSize = True
        Me.lblTotalPlayerGoals.Location = New System.Drawing.Point(85, 148)
        Me.lblTotalPlayerGoals.Name = "lblTotalPlayerGoals"
        Me.lblTotalPlayerGoals.Size = New System.Drawing.Size(96, 13)
        Me.lblTotalPlayerGoals.TabIndex = 25
        Me.lblTotalPlayerGoals.Text = "Total Player Goals:"
        '
        'txtTotalPlayerGoals
        '
        Me.txtTotalPlayerGoals.Location = New System.Drawing.Point(182, 143)
        Me.txtTotalPlayerGoals.Name = "txtTotalPlayerGoals"
        Me.txtTotalPlayerGoals.ReadOnly = True
        Me.txtTotalPlayerGoals.Size = New System.Drawing.Size(62, 20)
        Me.txtTotalPlayerGoals.TabIndex = 26
        '
        'cmdGroupResults
        '
        Me.cmdGroupResults.Location = New System.Drawing.Point(435, 116)
        Me.cmdGroupResults.Name = "cmdGroupResults"
        Me.cmdGroupResults.Size = New System.Drawing.Size(89, 23)
        Me.cmdGroupResults.TabIndex = 27
        Me.cmdGroupResults.Text = "Group Results"
        Me.cmdGroupResults.UseVisualStyleBackColor = True
        '
        'frmResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 536)
        Me.Controls.Add(Me.cmdGroupResults)
        Me.Controls.Add(Me.txtTotalPlayerGoals)
        Me.Controls.Add(Me.lblTotalPlayerGoals)
        Me.Controls.Add(Me.lblOpponentResults)
        Me.Controls.Add(Me.lblOurResults)
        Me.Controls.Add(Me.grpGoals)
        Me.Controls.Add(Me.grpGameResults)
        Me.Controls.Add(Me.dgvTheirResults)
        Me.Controls.Add(Me.dgvOurResults)
        Me.Controls.Add(Me.cmdGetResults)
        Me.Controls.Add(Me.cbPlayers)
        Me.Controls.Add(Me.lblPlayers)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.lblSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.lblTeams)
        Me.Controls.Add(Me.grpResultType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmResults"
        Me.Text = "Results"
        Me.grpResultType.ResumeLayout(False)
        Me.grpResultType.PerformLayout()
        CType(Me.dgvOurResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTheirResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGameResults.ResumeLayout(False)
        Me.grpGameResults.PerformLayout()
        Me.grpGoals.ResumeLayout(False)
        Me.grpGoals.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpResultType As System.Windows.Forms.GroupBox
    Friend WithEvents rdoResultForPlayer As System.Windows.Forms.RadioButton
    Friend WithEvents rdoResultForSeason As System.Windows.Forms.RadioButton
    Friend WithEvents rdoResultForTeam As System.Windows.Forms.RadioButton
    Friend WithEvents lblTeams As System.Windows.Forms.Label
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlayers As System.Windows.Forms.Label
    Friend WithEvents cbPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblTied As System.Windows.Forms.Label
    Friend WithEvents lblGoalsFor As System.Windows.Forms.Label
    Friend WithEvents lblGoalsAgainst As System.Windows.Forms.Label
    Friend WithEvents txtWon As System.Windows.Forms.TextBox
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents txtTied As System.Windows.Forms.TextBox
    Friend WithEvents txtGoalsFor As System.Windows.Forms.TextBox
    Friend WithEvents txtGoalsAgainst As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetResults As System.Windows.Forms.Button
    Friend WithEvents dgvOurResults As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTheirResults As System.Windows.Forms.DataGridView
    Friend WithEvents grpGameResults As System.Windows.Forms.GroupBox
    Friend WithEvents grpGoals As System.Windows.Forms.GroupBox
    Friend WithEvents lblOurResults As System.Windows.Forms.Label
    Friend WithEvents lblOpponentResults As System.Windows.Forms.Label
    Friend WithEvents lblTotalPlayerGoals As System.Windows.Forms.Label
    Friend WithEvents txtTotalPlayerGoals As System.Windows.Forms.TextBox
    Friend WithEvents cmdGroupResults As System.Windows.Forms.Button
End Class
