<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiSeasonGamesRpt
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiSeasonGamesRpt))
        Me.lstSeasons = New System.Windows.Forms.ListBox
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cmdCreateRpt = New System.Windows.Forms.Button
        Me.dgvGames = New System.Windows.Forms.DataGridView
        Me.grpGoals = New System.Windows.Forms.GroupBox
        Me.txtGoalsAgainst = New System.Windows.Forms.TextBox
        Me.txtGoalsFor = New System.Windows.Forms.TextBox
        Me.lblGoalsAgainst = New System.Windows.Forms.Label
        Me.lblGoalsFor = New System.Windows.Forms.Label
        Me.grpGameResults = New System.Windows.Forms.GroupBox
        Me.txtTied = New System.Windows.Forms.TextBox
        Me.txtLost = New System.Windows.Forms.TextBox
        Me.txtWon = New System.Windows.Forms.TextBox
        Me.lblTied = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.lblWon = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lblSeasons = New System.Windows.Forms.Label
        Me.txtAvgGoalsAgainst = New System.Windows.Forms.TextBox
        Me.txtAvgGoalsFor = New System.Windows.Forms.TextBox
        Me.grpAverages = New System.Windows.Forms.GroupBox
        Me.lblAvgGoalsAgainst = New System.Windows.Forms.Label
        Me.lblAvgGoalsFor = New System.Windows.Forms.Label
        Me.lblTotalGames = New System.Windows.Forms.Label
        Me.txtTotalGames = New System.Windows.Forms.TextBox
        Me.txtGameResults = New System.Windows.Forms.TextBox
        Me.lblGameResults = New System.Windows.Forms.Label
        Me.Game_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Season_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Game_Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Game_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Played_Against = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Our_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Their_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Game_Results = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGoals.SuspendLayout()
        Me.grpGameResults.SuspendLayout()
        Me.grpAverages.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstSeasons
        '
        Me.lstSeasons.FormattingEnabled = True
        Me.lstSeasons.Location = New System.Drawing.Point(69, 42)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSeasons.Size = New System.Drawing.Size(120, 95)
        Me.lstSeasons.TabIndex = 0
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(69, 15)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 1
        '
        'cmdCreateRpt
        '
        Me.cmdCreateRpt.Location = New System.Drawing.Point(69, 143)
        Me.cmdCreateRpt.Name = "cmdCreateRpt"
        Me.cmdCreateRpt.Size = New System.Drawing.Size(95, 23)
        Me.cmdCreateRpt.TabIndex = 2
        Me.cmdCreateRpt.Text = "Show Games"
        Me.cmdCreateRpt.UseVisualStyleBackColor = True
        '
        'dgvGames
        '
        Me.dgvGames.AllowUserToAddRows = False
        Me.dgvGames.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvGames.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvGames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Season_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.Game_Results})
        Me.dgvGames.Location = New System.Drawing.Point(12, 172)
        Me.dgvGames.Name = "dgvGames"
        Me.dgvGames.RowHeadersVisible = False
        Me.dgvGames.Size = New System.Drawing.Size(740, 340)
        Me.dgvGames.TabIndex = 3
        '
        'grpGoals
        '
        Me.grpGoals.Controls.Add(Me.txtGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.txtGoalsFor)
        Me.grpGoals.Controls.Add(Me.lblGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.lblGoalsFor)
        Me.grpGoals.Location = New System.Drawing.Point(345, 15)
        Me.grpGoals.Name = "grpGoals"
        Me.grpGoals.Size = New System.Drawing.Size(164, 66)
        Me.grpGoals.TabIndex = 25
        Me.grpGoals.TabStop = False
        Me.grpGoals.Text = "Goals"
        '
        'txtGoalsAgainst
        '
        Me.txtGoalsAgainst.Location = New System.Drawing.Point(90, 39)
        Me.txtGoalsAgainst.Name = "txtGoalsAgainst"
        Me.txtGoalsAgainst.ReadOnly = True
        Me.txtGoalsAgainst.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsAgainst.TabIndex = 16
        '
        'txtGoalsFor
        '
        Me.txtGoalsFor.Location = New System.Drawing.Point(90, 15)
        Me.txtGoalsFor.Name = "txtGoalsFor"
        Me.txtGoalsFor.ReadOnly = True
        Me.txtGoalsFor.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsFor.TabIndex = 15
        '
        'lblGoalsAgainst
        '
        Me.lblGoalsAgainst.AutoSize = True
        Me.lblGoalsAgainst.Location = New System.Drawing.Point(6, 46)
        Me.lblGoalsAgainst.Name = "lblGoalsAgainst"
        Me.lblGoalsAgainst.Size = New System.Drawing.Size(75, 13)
        Me.lblGoalsAgainst.TabIndex = 11
        Me.lblGoalsAgainst.Text = "Goals Against:"
        '
        'lblGoalsFor
        '
        Me.lblGoalsFor.AutoSize = True
        Me.lblGoalsFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoalsFor.Location = New System.Drawing.Point(26, 22)
        Me.lblGoalsFor.Name = "lblGoalsFor"
        Me.lblGoalsFor.Size = New System.Drawing.Size(55, 13)
        Me.lblGoalsFor.TabIndex = 10
        Me.lblGoalsFor.Text = "Goals For:"
        '
        'grpGameResults
        '
        Me.grpGameResults.Controls.Add(Me.txtTied)
        Me.grpGameResults.Controls.Add(Me.txtLost)
        Me.grpGameResults.Controls.Add(Me.txtWon)
        Me.grpGameResults.Controls.Add(Me.lblTied)
        Me.grpGameResults.Controls.Add(Me.lblLost)
        Me.grpGameResults.Controls.Add(Me.lblWon)
        Me.grpGameResults.Location = New System.Drawing.Point(205, 15)
        Me.grpGameResults.Name = "grpGameResults"
        Me.grpGameResults.Size = New System.Drawing.Size(122, 104)
        Me.grpGameResults.TabIndex = 24
        Me.grpGameResults.TabStop = False
        Me.grpGameResults.Text = "Game Results"
        '
        'txtTied
        '
        Me.txtTied.Location = New System.Drawing.Point(49, 72)
        Me.txtTied.Name = "txtTied"
        Me.txtTied.ReadOnly = True
        Me.txtTied.Size = New System.Drawing.Size(56, 20)
        Me.txtTied.TabIndex = 14
        '
        'txtLost
        '
        Me.txtLost.Location = New System.Drawing.Point(49, 46)
        Me.txtLost.Name = "txtLost"
        Me.txtLost.ReadOnly = True
        Me.txtLost.Size = New System.Drawing.Size(56, 20)
        Me.txtLost.TabIndex = 13
        '
        'txtWon
        '
        Me.txtWon.Location = New System.Drawing.Point(49, 19)
        Me.txtWon.Name = "txtWon"
        Me.txtWon.ReadOnly = True
        Me.txtWon.Size = New System.Drawing.Size(56, 20)
        Me.txtWon.TabIndex = 12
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
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Location = New System.Drawing.Point(12, 53)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(30, 13)
        Me.lblLost.TabIndex = 8
        Me.lblLost.Text = "Lost:"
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
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(21, 23)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 26
        Me.lblTeam.Text = "Team:"
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(12, 42)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
        Me.lblSeasons.TabIndex = 27
        Me.lblSeasons.Text = "Seasons:"
        '
        'txtAvgGoalsAgainst
        '
        Me.txtAvgGoalsAgainst.Location = New System.Drawing.Point(90, 41)
        Me.txtAvgGoalsAgainst.Name = "txtAvgGoalsAgainst"
        Me.txtAvgGoalsAgainst.ReadOnly = True
        Me.txtAvgGoalsAgainst.Size = New System.Drawing.Size(62, 20)
        Me.txtAvgGoalsAgainst.TabIndex = 28
        '
        'txtAvgGoalsFor
        '
        Me.txtAvgGoalsFor.Location = New System.Drawing.Point(90, 14)
        Me.txtAvgGoalsFor.Name = "txtAvgGoalsFor"
        Me.txtAvgGoalsFor.ReadOnly = True
        Me.txtAvgGoalsFor.Size = New System.Drawing.Size(62, 20)
        Me.txtAvgGoalsFor.TabIndex = 29
        '
        'grpAverages
        '
        Me.grpAverages.Controls.Add(Me.lblAvgGoalsAgainst)
        Me.grpAverages.Controls.Add(Me.lblAvgGoalsFor)
        Me.grpAverages.Controls.Add(Me.txtAvgGoalsFor)
        Me.grpAverages.Controls.Add(Me.txtAvgGoalsAgainst)
        Me.grpAverages.Location = New System.Drawing.Point(345, 87)
        Me.grpAverages.Name = "grpAverages"
        Me.grpAverages.Size = New System.Drawing.Size(164, 72)
        Me.grpAverages.TabIndex = 30
        Me.grpAverages.TabStop = False
        Me.grpAverages.Text = "Averages"
        '
        'lblAvgGoalsAgainst
        '
        Me.lblAvgGoalsAgainst.AutoSize = True
        Me.lblAvgGoalsAgainst.Location = New System.Drawing.Point(9, 48)
        Me.lblAvgGoalsAgainst.Name = "lblAvgGoalsAgainst"
        Me.lblAvgGoalsAgainst.Size = New System.Drawing.Size(75, 13)
        Me.lblAvgGoalsAgainst.TabIndex = 31
        Me.lblAvgGoalsAgainst.Text = "Goals Against:"
        '
        'lblAvgGoalsFor
        '
        Me.lblAvgGoalsFor.AutoSize = True
        Me.lblAvgGoalsFor.Location = New System.Drawing.Point(29, 20)
        Me.lblAvgGoalsFor.Name = "lblAvgGoalsFor"
        Me.lblAvgGoalsFor.Size = New System.Drawing.Size(55, 13)
        Me.lblAvgGoalsFor.TabIndex = 30
        Me.lblAvgGoalsFor.Text = "Goals For:"
        '
        'lblTotalGames
        '
        Me.lblTotalGames.AutoSize = True
        Me.lblTotalGames.Location = New System.Drawing.Point(205, 135)
        Me.lblTotalGames.Name = "lblTotalGames"
        Me.lblTotalGames.Size = New System.Drawing.Size(43, 13)
        Me.lblTotalGames.TabIndex = 31
        Me.lblTotalGames.Text = "Games:"
        '
        'txtTotalGames
        '
        Me.txtTotalGames.Location = New System.Drawing.Point(254, 128)
        Me.txtTotalGames.Name = "txtTotalGames"
        Me.txtTotalGames.ReadOnly = True
        Me.txtTotalGames.Size = New System.Drawing.Size(56, 20)
        Me.txtTotalGames.TabIndex = 32
        '
        'txtGameResults
        '
        Me.txtGameResults.Location = New System.Drawing.Point(532, 39)
        Me.txtGameResults.Multiline = True
        Me.txtGameResults.Name = "txtGameResults"
        Me.txtGameResults.ReadOnly = True
        Me.txtGameResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGameResults.Size = New System.Drawing.Size(220, 117)
        Me.txtGameResults.TabIndex = 33
        '
        'lblGameResults
        '
        Me.lblGameResults.AutoSize = True
        Me.lblGameResults.Location = New System.Drawing.Point(529, 22)
        Me.lblGameResults.Name = "lblGameResults"
        Me.lblGameResults.Size = New System.Drawing.Size(90, 13)
        Me.lblGameResults.TabIndex = 34
        Me.lblGameResults.Text = "Game Comments:"
        '
        'Game_ID
        '
        Me.Game_ID.HeaderText = "Game_ID"
        Me.Game_ID.Name = "Game_ID"
        Me.Game_ID.ReadOnly = True
        Me.Game_ID.Visible = False
        '
        'Season_ID
        '
        Me.Season_ID.HeaderText = "Season_ID"
        Me.Season_ID.Name = "Season_ID"
        Me.Season_ID.ReadOnly = True
        Me.Season_ID.Visible = False
        '
        'Game_Number
        '
        Me.Game_Number.HeaderText = "Game"
        Me.Game_Number.Name = "Game_Number"
        Me.Game_Number.ReadOnly = True
        Me.Game_Number.Width = 50
        '
        'Game_Date
        '
        Me.Game_Date.HeaderText = "Date"
        Me.Game_Date.Name = "Game_Date"
        Me.Game_Date.ReadOnly = True
        '
        'Played_Against
        '
        Me.Played_Against.HeaderText = "Opponent"
        Me.Played_Against.Name = "Played_Against"
        Me.Played_Against.ReadOnly = True
        Me.Played_Against.Width = 150
        '
        'Our_Score
        '
        Me.Our_Score.HeaderText = "Us"
        Me.Our_Score.Name = "Our_Score"
        Me.Our_Score.ReadOnly = True
        Me.Our_Score.Width = 75
        '
        'Their_Score
        '
        Me.Their_Score.HeaderText = "Them"
        Me.Their_Score.Name = "Their_Score"
        Me.Their_Score.ReadOnly = True
        Me.Their_Score.Width = 75
        '
        'Game_Results
        '
        Me.Game_Results.HeaderText = "Comments"
        Me.Game_Results.Name = "Game_Results"
        Me.Game_Results.ReadOnly = True
        Me.Game_Results.Width = 275
        '
        'frmMultiSeasonGamesRpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 525)
        Me.Controls.Add(Me.lblGameResults)
        Me.Controls.Add(Me.txtGameResults)
        Me.Controls.Add(Me.txtTotalGames)
        Me.Controls.Add(Me.lblTotalGames)
        Me.Controls.Add(Me.grpAverages)
        Me.Controls.Add(Me.lblSeasons)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.grpGoals)
        Me.Controls.Add(Me.grpGameResults)
        Me.Controls.Add(Me.dgvGames)
        Me.Controls.Add(Me.cmdCreateRpt)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.lstSeasons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMultiSeasonGamesRpt"
        Me.Text = "Multi-Season Games"
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGoals.ResumeLayout(False)
        Me.grpGoals.PerformLayout()
        Me.grpGameResults.ResumeLayout(False)
        Me.grpGameResults.PerformLayout()
        Me.grpAverages.ResumeLayout(False)
        Me.grpAverages.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCreateRpt As System.Windows.Forms.Button
    Friend WithEvents dgvGames As System.Windows.Forms.DataGridView
    Friend WithEvents grpGoals As System.Windows.Forms.GroupBox
    Friend WithEvents txtGoalsAgainst As System.Windows.Forms.TextBox
    Friend WithEvents txtGoalsFor As System.Windows.Forms.TextBox
    Friend WithEvents lblGoalsAgainst As System.Windows.Forms.Label
    Friend WithEvents lblGoalsFor As System.Windows.Forms.Label
    Friend WithEvents grpGameResults As System.Windows.Forms.GroupBox
    Friend WithEvents txtTied As System.Windows.Forms.TextBox
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents txtWon As System.Windows.Forms.TextBox
    Friend WithEvents lblTied As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents grpAverages As System.Windows.Forms.GroupBox
    Friend WithEvents txtAvgGoalsAgainst As System.Windows.Forms.TextBox
    Friend WithEvents txtAvgGoalsFor As System.Windows.Forms.TextBox
    Friend WithEvents lblAvgGoalsAgainst As System.Windows.Forms.Label
    Friend WithEvents lblAvgGoalsFor As System.Windows.Forms.Label
    Friend WithEvents lblTotalGames As System.Windows.Forms.Label
    Friend WithEvents txtTotalGames As System.Windows.Forms.TextBox
    Friend WithEvents txtGameResults As System.Windows.Forms.TextBox
    Friend WithEvents lblGameResults As System.Windows.Forms.Label
    Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Season_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Results As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
