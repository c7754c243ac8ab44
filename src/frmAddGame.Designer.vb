<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGame))
        Me.cbTeams = New System.Windows.Forms.ComboBox()
        Me.cbSeasons = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lblSeason = New System.Windows.Forms.Label()
        Me.cmdSetLineup = New System.Windows.Forms.Button()
        Me.tabGames = New System.Windows.Forms.TabControl()
        Me.pageNewGame = New System.Windows.Forms.TabPage()
        Me.cmdCreateAnother = New System.Windows.Forms.Button()
        Me.cmdCreateGame = New System.Windows.Forms.Button()
        Me.txtPlayAgainst = New System.Windows.Forms.TextBox()
        Me.lblPlayAgainst = New System.Windows.Forms.Label()
        Me.dtpickGameDate = New System.Windows.Forms.DateTimePicker()
        Me.lblGameDate = New System.Windows.Forms.Label()
        Me.lblGameNum = New System.Windows.Forms.Label()
        Me.numGameNum = New System.Windows.Forms.NumericUpDown()
        Me.pagePastGames = New System.Windows.Forms.TabPage()
        Me.dgvGames = New System.Windows.Forms.DataGridView()
        Me.Game_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Season_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Game_Number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Game_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Played_Against = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Our_Score = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Their_Score = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdLineups = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmdResults = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tabGames.SuspendLayout()
        Me.pageNewGame.SuspendLayout()
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagePastGames.SuspendLayout()
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(67, 12)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 0
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(267, 11)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 1
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(24, 19)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 2
        Me.lblTeam.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(215, 20)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(46, 13)
        Me.lblSeason.TabIndex = 3
        Me.lblSeason.Text = "Season:"
        '
        'cmdSetLineup
        '
        Me.cmdSetLineup.Location = New System.Drawing.Point(269, 145)
        Me.cmdSetLineup.Name = "cmdSetLineup"
        Me.cmdSetLineup.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetLineup.TabIndex = 4
        Me.cmdSetLineup.Text = "Set Lineup"
        Me.cmdSetLineup.UseVisualStyleBackColor = True
        '
        'tabGames
        '
        Me.tabGames.Controls.Add(Me.pageNewGame)
        Me.tabGames.Controls.Add(Me.pagePastGames)
        Me.tabGames.Location = New System.Drawing.Point(23, 49)
        Me.tabGames.Name = "tabGames"
        Me.tabGames.SelectedIndex = 0
        Me.tabGames.Size = New System.Drawing.Size(609, 359)
        Me.tabGames.TabIndex = 5
        '
        'pageNewGame
        '
        Me.pageNewGame.Controls.Add(Me.cmdCreateAnother)
        Me.pageNewGame.Controls.Add(Me.cmdCreateGame)
        Me.pageNewGame.Controls.Add(Me.cmdSetLineup)
        Me.pageNewGame.Controls.Add(Me.txtPlayAgainst)
        Me.pageNewGame.Controls.Add(Me.lblPlayAgainst)
        Me.pageNewGame.Controls.Add(Me.dtpickGameDate)
        Me.pageNewGame.Controls.Add(Me.lblGameDate)
        Me.pageNewGame.Controls.Add(Me.lblGameNum)
        Me.pageNewGame.Controls.Add(Me.numGameNum)
        Me.pageNewGame.Location = New System.Drawing.Point(4, 22)
        Me.pageNewGame.Name = "pageNewGame"
        Me.pageNewGame.Padding = New System.Windows.Forms.Padding(3)
        Me.pageNewGame.Size = New System.Drawing.Size(601, 333)
        Me.pageNewGame.TabIndex = 0
        Me.pageNewGame.Text = "New Game"
        Me.pageNewGame.UseVisualStyleBackColor = True
        '
        'cmdCreateAnother
        '
        Me.cmdCreateAnother.Location = New System.Drawing.Point(370, 145)
        Me.cmdCreateAnother.Name = "cmdCreateAnother"
        Me.cmdCreateAnother.Size = New System.Drawing.Size(97, 23)
        Me.cmdCreateAnother.TabIndex = 7
        Me.cmdCreateAnother.Text = "Create Another"
        Me.cmdCreateAnother.UseVisualStyleBackColor = True
        '
        'cmdCreateGame
        '
        Me.cmdCreateGame.Location = New System.Drawing.Point(144, 145)
        Me.cmdCreateGame.Name = "cmdCreateGame"
        Me.cmdCreateGame.Size = New System.Drawing.Size(107, 23)
        Me.cmdCreateGame.TabIndex = 6
        Me.cmdCreateGame.Text = "Create Game"
        Me.cmdCreateGame.UseVisualStyleBackColor = True
        '
        'txtPlayAgainst
        '
        Me.txtPlayAgainst.Location = New System.Drawing.Point(144, 104)
        Me.txtPlayAgainst.Name = "txtPlayAgainst"
        Me.txtPlayAgainst.Size = New System.Drawing.Size(200, 20)
        Me.txtPlayAgainst.TabIndex = 5
        '
        'lblPlayAgainst
        '
        Me.lblPlayAgainst.AutoSize = True
        Me.lblPlayAgainst.Location = New System.Drawing.Point(66, 111)
        Me.lblPlayAgainst.Name = "lblPlayAgainst"
        Me.lblPlayAgainst.Size = New System.Drawing.Size(68, 13)
        Me.lblPlayAgainst.TabIndex = 4
        Me.lblPlayAgainst.Text = "Play Against:"
        '
        'dtpickGameDate
        '
        Me.dtpickGameDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtpickGameDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpickGameDate.Location = New System.Drawing.Point(144, 64)
        Me.dtpickGameDate.Name = "dtpickGameDate"
        Me.dtpickGameDate.Size = New System.Drawing.Size(136, 20)
        Me.dtpickGameDate.TabIndex = 3
        '
        'lblGameDate
        '
        Me.lblGameDate.AutoSize = True
        Me.lblGameDate.Location = New System.Drawing.Point(70, 71)
        Me.lblGameDate.Name = "lblGameDate"
        Me.lblGameDate.Size = New System.Drawing.Size(64, 13)
        Me.lblGameDate.TabIndex = 2
        Me.lblGameDate.Text = "Game Date:"
        '
        'lblGameNum
        '
        Me.lblGameNum.AutoSize = True
        Me.lblGameNum.Location = New System.Drawing.Point(60, 34)
        Me.lblGameNum.Name = "lblGameNum"
        Me.lblGameNum.Size = New System.Drawing.Size(78, 13)
        Me.lblGameNum.TabIndex = 1
        Me.lblGameNum.Text = "Game Number:"
        '
        'numGameNum
        '
        Me.numGameNum.Location = New System.Drawing.Point(144, 27)
        Me.numGameNum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numGameNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGameNum.Name = "numGameNum"
        Me.numGameNum.Size = New System.Drawing.Size(48, 20)
        Me.numGameNum.TabIndex = 0
        Me.numGameNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pagePastGames
        '
        Me.pagePastGames.Controls.Add(Me.dgvGames)
        Me.pagePastGames.Location = New System.Drawing.Point(4, 22)
        Me.pagePastGames.Name = "pagePastGames"
        Me.pagePastGames.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePastGames.Size = New System.Drawing.Size(601, 333)
        Me.pagePastGames.TabIndex = 1
        Me.pagePastGames.Text = "Past Games"
        Me.pagePastGames.UseVisualStyleBackColor = True
        '
        'dgvGames
        '
        Me.dgvGames.AllowUserToAddRows = False
        Me.dgvGames.AllowUserToDeleteRows = False
        Me.dgvGames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Season_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.cmdLineups, Me.cmdResults})
        Me.dgvGames.Location = New System.Drawing.Point(16, 16)
        Me.dgvGames.Name = "dgvGames"
        Me.dgvGames.ReadOnly = True
        Me.dgvGames.RowHeadersVisible = False
        Me.dgvGames.Size = New System.Drawing.Size(570, 302)
        Me.dgvGames.TabIndex = 0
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
        Me.Game_Date.HeaderText = "Game Date"
        Me.Game_Date.Name = "Game_Date"
        Me.Game_Date.ReadOnly = True
        '
        'Played_Against
        '
        Me.Played_Against.HeaderText = "Played Against"
        Me.Played_Against.Name = "Played_Against"
        Me.Played_Against.ReadOnly = True
        '
        'Our_Score
        '
        Me.Our_Score.HeaderText = "Us"
        Me.Our_Score.Name = "Our_Score"
        Me.Our_Score.ReadOnly = True
        Me.Our_Score.Width = 50
        '
        'Their_Score
        '
        Me.Their_Score.HeaderText = "Them"
        Me.Their_Score.Name = "Their_Score"
        Me.Their_Score.ReadOnly = True
        Me.Their_Score.Width = 50
        '
        'cmdLineups
        '
        Me.cmdLineups.HeaderText = "Lineups"
        Me.cmdLineups.Name = "cmdLineups"
        Me.cmdLineups.ReadOnly = True
        Me.cmdLineups.Text = "Lineups"
        '
        'cmdResults
        '
        Me.cmdResults.HeaderText = "Results"
        Me.cmdResults.Name = "cmdResults"
        Me.cmdResults.ReadOnly = True
        '
        'frmAddGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 434)
        Me.Controls.Add(Me.tabGames)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddGame"
        Me.Text = "Games"
        Me.tabGames.ResumeLayout(False)
        Me.pageNewGame.ResumeLayout(False)
        Me.pageNewGame.PerformLayout()
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagePastGames.ResumeLayout(False)
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents cmdSetLineup As System.Windows.Forms.Button
    Friend WithEvents tabGames As System.Windows.Forms.TabControl
    Friend WithEvents pageNewGame As System.Windows.Forms.TabPage
    Friend WithEvents pagePastGames As System.Windows.Forms.TabPage
    Friend WithEvents lblGameNum As System.Windows.Forms.Label
    Friend WithEvents numGameNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPlayAgainst As System.Windows.Forms.TextBox
    Friend WithEvents lblPlayAgainst As System.Windows.Forms.Label
    Friend WithEvents dtpickGameDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblGameDate As System.Windows.Forms.Label
    Friend WithEvents cmdCreateGame As System.Windows.Forms.Button
    Friend WithEvents dgvGames As System.Windows.Forms.DataGridView
    Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Season_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdLineups As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmdResults As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmdCreateAnother As System.Windows.Forms.Button
End Class
