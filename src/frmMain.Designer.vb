<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.cmdGames = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvPlans = New System.Windows.Forms.DataGridView()
        Me.Plan_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Practice_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Short_Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmdPractices = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.pagePlayerResults = New System.Windows.Forms.TabPage()
        Me.tabctrlPlayerTotals = New System.Windows.Forms.TabControl()
        Me.pageGoals = New System.Windows.Forms.TabPage()
        Me.dgvPlayerGoals = New System.Windows.Forms.DataGridView()
        Me.pageOpponentResults = New System.Windows.Forms.TabPage()
        Me.tabctrlOpponentTotals = New System.Windows.Forms.TabControl()
        Me.pageOpponentGoals = New System.Windows.Forms.TabPage()
        Me.dgvOpponentGoals = New System.Windows.Forms.DataGridView()
        Me.cbTeams = New System.Windows.Forms.ComboBox()
        Me.cbSeasons = New System.Windows.Forms.ComboBox()
        Me.cmdTeams = New System.Windows.Forms.Button()
        Me.cmdSeasons = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPlayers = New System.Windows.Forms.Button()
        Me.cmdSchemes = New System.Windows.Forms.Button()
        Me.grpGoals = New System.Windows.Forms.GroupBox()
        Me.txtGoalsAgainst = New System.Windows.Forms.TextBox()
        Me.txtGoalsFor = New System.Windows.Forms.TextBox()
        Me.lblGoalsAgainst = New System.Windows.Forms.Label()
        Me.lblGoalsFor = New System.Windows.Forms.Label()
        Me.grpGameResults = New System.Windows.Forms.GroupBox()
        Me.txtTied = New System.Windows.Forms.TextBox()
        Me.txtLost = New System.Windows.Forms.TextBox()
        Me.txtWon = New System.Windows.Forms.TextBox()
        Me.lblTied = New System.Windows.Forms.Label()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.lblWon = New System.Windows.Forms.Label()
        Me.cmdMoreResults = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserFieldsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefineGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupRestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeasonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAllPlayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopySeasonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeasonPositionCountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowDoIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutSoccerLineupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMultiSeasonGames = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblToDo = New System.Windows.Forms.Label()
        Me.HtmlReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.pagePlayerResults.SuspendLayout()
        Me.tabctrlPlayerTotals.SuspendLayout()
        Me.pageGoals.SuspendLayout()
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOpponentResults.SuspendLayout()
        Me.tabctrlOpponentTotals.SuspendLayout()
        Me.pageOpponentGoals.SuspendLayout()
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGoals.SuspendLayout()
        Me.grpGameResults.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dgvGames)
        Me.Panel1.Controls.Add(Me.cmdGames)
        Me.Panel1.Location = New System.Drawing.Point(9, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(419, 372)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Games"
        '
        'dgvGames
        '
        Me.dgvGames.AllowUserToAddRows = False
        Me.dgvGames.AllowUserToDeleteRows = False
        Me.dgvGames.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvGames.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGames.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvGames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Season_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.cmdLineups, Me.cmdResults})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGames.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvGames.Location = New System.Drawing.Point(3, 35)
        Me.dgvGames.Name = "dgvGames"
        Me.dgvGames.ReadOnly = True
        Me.dgvGames.RowHeadersWidth = 18
        Me.dgvGames.Size = New System.Drawing.Size(409, 323)
        Me.dgvGames.TabIndex = 3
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
        Me.Game_Number.Width = 40
        '
        'Game_Date
        '
        Me.Game_Date.HeaderText = "Date"
        Me.Game_Date.Name = "Game_Date"
        Me.Game_Date.ReadOnly = True
        Me.Game_Date.Width = 85
        '
        'Played_Against
        '
        Me.Played_Against.HeaderText = "Opponent"
        Me.Played_Against.Name = "Played_Against"
        Me.Played_Against.ReadOnly = True
        Me.Played_Against.Width = 85
        '
        'Our_Score
        '
        Me.Our_Score.HeaderText = "Us"
        Me.Our_Score.Name = "Our_Score"
        Me.Our_Score.ReadOnly = True
        Me.Our_Score.Width = 40
        '
        'Their_Score
        '
        Me.Their_Score.HeaderText = "Them"
        Me.Their_Score.Name = "Their_Score"
        Me.Their_Score.ReadOnly = True
        Me.Their_Score.Width = 40
        '
        'cmdLineups
        '
        Me.cmdLineups.HeaderText = "Lineups"
        Me.cmdLineups.Name = "cmdLineups"
        Me.cmdLineups.ReadOnly = True
        Me.cmdLineups.Text = "Lineups"
        Me.cmdLineups.Width = 49
        '
        'cmdResults
        '
        Me.cmdResults.HeaderText = "Results"
        Me.cmdResults.Name = "cmdResults"
        Me.cmdResults.ReadOnly = True
        Me.cmdResults.Width = 49
        '
        'cmdGames
        '
        Me.cmdGames.Location = New System.Drawing.Point(322, 3)
        Me.cmdGames.Name = "cmdGames"
        Me.cmdGames.Size = New System.Drawing.Size(75, 23)
        Me.cmdGames.TabIndex = 17
        Me.cmdGames.Text = "New Game"
        Me.cmdGames.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.dgvPlans)
        Me.Panel2.Controls.Add(Me.cmdPractices)
        Me.Panel2.Location = New System.Drawing.Point(622, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 245)
        Me.Panel2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Practices"
        '
        'dgvPlans
        '
        Me.dgvPlans.AllowUserToAddRows = False
        Me.dgvPlans.AllowUserToDeleteRows = False
        Me.dgvPlans.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvPlans.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPlans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Plan_ID, Me.Practice_Date, Me.Short_Description, Me.cmdEdit})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlans.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPlans.Location = New System.Drawing.Point(3, 32)
        Me.dgvPlans.Name = "dgvPlans"
        Me.dgvPlans.RowHeadersVisible = False
        Me.dgvPlans.Size = New System.Drawing.Size(330, 205)
        Me.dgvPlans.TabIndex = 3
        '
        'Plan_ID
        '
        Me.Plan_ID.HeaderText = "Plan_ID"
        Me.Plan_ID.Name = "Plan_ID"
        Me.Plan_ID.Visible = False
        Me.Plan_ID.Width = 75
        '
        'Practice_Date
        '
        Me.Practice_Date.HeaderText = "Date"
        Me.Practice_Date.MinimumWidth = 75
        Me.Practice_Date.Name = "Practice_Date"
        Me.Practice_Date.ReadOnly = True
        Me.Practice_Date.Width = 85
        '
        'Short_Description
        '
        Me.Short_Description.HeaderText = "Description"
        Me.Short_Description.MinimumWidth = 100
        Me.Short_Description.Name = "Short_Description"
        Me.Short_Description.ReadOnly = True
        Me.Short_Description.Width = 150
        '
        'cmdEdit
        '
        Me.cmdEdit.HeaderText = "Edit"
        Me.cmdEdit.MinimumWidth = 75
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.ReadOnly = True
        Me.cmdEdit.Width = 75
        '
        'cmdPractices
        '
        Me.cmdPractices.Location = New System.Drawing.Point(235, 6)
        Me.cmdPractices.Name = "cmdPractices"
        Me.cmdPractices.Size = New System.Drawing.Size(102, 23)
        Me.cmdPractices.TabIndex = 18
        Me.cmdPractices.Text = "New Practice"
        Me.cmdPractices.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Location = New System.Drawing.Point(434, 280)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(532, 372)
        Me.Panel3.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pagePlayerResults)
        Me.TabControl1.Controls.Add(Me.pageOpponentResults)
        Me.TabControl1.Location = New System.Drawing.Point(8, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(510, 355)
        Me.TabControl1.TabIndex = 15
        '
        'pagePlayerResults
        '
        Me.pagePlayerResults.Controls.Add(Me.tabctrlPlayerTotals)
        Me.pagePlayerResults.Location = New System.Drawing.Point(4, 22)
        Me.pagePlayerResults.Name = "pagePlayerResults"
        Me.pagePlayerResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePlayerResults.Size = New System.Drawing.Size(502, 329)
        Me.pagePlayerResults.TabIndex = 0
        Me.pagePlayerResults.Text = "Player Results"
        Me.pagePlayerResults.UseVisualStyleBackColor = True
        '
        'tabctrlPlayerTotals
        '
        Me.tabctrlPlayerTotals.Controls.Add(Me.pageGoals)
        Me.tabctrlPlayerTotals.Location = New System.Drawing.Point(6, 6)
        Me.tabctrlPlayerTotals.Name = "tabctrlPlayerTotals"
        Me.tabctrlPlayerTotals.SelectedIndex = 0
        Me.tabctrlPlayerTotals.Size = New System.Drawing.Size(485, 315)
        Me.tabctrlPlayerTotals.TabIndex = 13
        '
        'pageGoals
        '
        Me.pageGoals.Controls.Add(Me.dgvPlayerGoals)
        Me.pageGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageGoals.Name = "pageGoals"
        Me.pageGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageGoals.Size = New System.Drawing.Size(477, 289)
        Me.pageGoals.TabIndex = 0
        Me.pageGoals.Text = "Goals"
        Me.pageGoals.UseVisualStyleBackColor = True
        '
        'dgvPlayerGoals
        '
        Me.dgvPlayerGoals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayerGoals.Location = New System.Drawing.Point(6, 6)
        Me.dgvPlayerGoals.Name = "dgvPlayerGoals"
        Me.dgvPlayerGoals.Size = New System.Drawing.Size(452, 218)
        Me.dgvPlayerGoals.TabIndex = 12
        '
        'pageOpponentResults
        '
        Me.pageOpponentResults.Controls.Add(Me.tabctrlOpponentTotals)
        Me.pageOpponentResults.Location = New System.Drawing.Point(4, 22)
        Me.pageOpponentResults.Name = "pageOpponentResults"
        Me.pageOpponentResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOpponentResults.Size = New System.Drawing.Size(502, 329)
        Me.pageOpponentResults.TabIndex = 1
        Me.pageOpponentResults.Text = "Opponent Results"
        Me.pageOpponentResults.UseVisualStyleBackColor = True
        '
        'tabctrlOpponentTotals
        '
        Me.tabctrlOpponentTotals.Controls.Add(Me.pageOpponentGoals)
        Me.tabctrlOpponentTotals.Location = New System.Drawing.Point(6, 6)
        Me.tabctrlOpponentTotals.Name = "tabctrlOpponentTotals"
        Me.tabctrlOpponentTotals.SelectedIndex = 0
        Me.tabctrlOpponentTotals.Size = New System.Drawing.Size(485, 315)
        Me.tabctrlOpponentTotals.TabIndex = 20
        '
        'pageOpponentGoals
        '
        Me.pageOpponentGoals.Controls.Add(Me.dgvOpponentGoals)
        Me.pageOpponentGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageOpponentGoals.Name = "pageOpponentGoals"
        Me.pageOpponentGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOpponentGoals.Size = New System.Drawing.Size(477, 289)
        Me.pageOpponentGoals.TabIndex = 0
        Me.pageOpponentGoals.Text = "Goals"
        Me.pageOpponentGoals.UseVisualStyleBackColor = True
        '
        'dgvOpponentGoals
        '
        Me.dgvOpponentGoals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpponentGoals.Location = New System.Drawing.Point(6, 6)
        Me.dgvOpponentGoals.Name = "dgvOpponentGoals"
        Me.dgvOpponentGoals.Size = New System.Drawing.Size(452, 218)
        Me.dgvOpponentGoals.TabIndex = 0
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(74, 35)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 4
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(74, 66)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 5
        '
        'cmdTeams
        '
        Me.cmdTeams.Location = New System.Drawing.Point(201, 34)
        Me.cmdTeams.Name = "cmdTeams"
        Me.cmdTeams.Size = New System.Drawing.Size(101, 23)
        Me.cmdTeams.TabIndex = 6
        Me.cmdTeams.Text = "Add/Edit Teams"
        Me.cmdTeams.UseVisualStyleBackColor = True
        '
        'cmdSeasons
        '
        Me.cmdSeasons.Location = New System.Drawing.Point(201, 65)
        Me.cmdSeasons.Name = "cmdSeasons"
        Me.cmdSeasons.Size = New System.Drawing.Size(101, 23)
        Me.cmdSeasons.TabIndex = 7
        Me.cmdSeasons.Text = "Add/Edit Seasons"
        Me.cmdSeasons.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Teams:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Seasons:"
        '
        'cmdPlayers
        '
        Me.cmdPlayers.Location = New System.Drawing.Point(56, 104)
        Me.cmdPlayers.Name = "cmdPlayers"
        Me.cmdPlayers.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayers.TabIndex = 10
        Me.cmdPlayers.Text = "Players"
        Me.cmdPlayers.UseVisualStyleBackColor = True
        '
        'cmdSchemes
        '
        Me.cmdSchemes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSchemes.Location = New System.Drawing.Point(150, 104)
        Me.cmdSchemes.Name = "cmdSchemes"
        Me.cmdSchemes.Size = New System.Drawing.Size(75, 23)
        Me.cmdSchemes.TabIndex = 11
        Me.cmdSchemes.Text = "Formations"
        Me.cmdSchemes.UseVisualStyleBackColor = True
        '
        'grpGoals
        '
        Me.grpGoals.Controls.Add(Me.txtGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.txtGoalsFor)
        Me.grpGoals.Controls.Add(Me.lblGoalsAgainst)
        Me.grpGoals.Controls.Add(Me.lblGoalsFor)
        Me.grpGoals.Location = New System.Drawing.Point(150, 170)
        Me.grpGoals.Name = "grpGoals"
        Me.grpGoals.Size = New System.Drawing.Size(164, 104)
        Me.grpGoals.TabIndex = 23
        Me.grpGoals.TabStop = False
        Me.grpGoals.Text = "Goals"
        '
        'txtGoalsAgainst
        '
        Me.txtGoalsAgainst.Location = New System.Drawing.Point(90, 48)
        Me.txtGoalsAgainst.Name = "txtGoalsAgainst"
        Me.txtGoalsAgainst.ReadOnly = True
        Me.txtGoalsAgainst.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsAgainst.TabIndex = 16
        '
        'txtGoalsFor
        '
        Me.txtGoalsFor.Location = New System.Drawing.Point(90, 21)
        Me.txtGoalsFor.Name = "txtGoalsFor"
        Me.txtGoalsFor.ReadOnly = True
        Me.txtGoalsFor.Size = New System.Drawing.Size(62, 20)
        Me.txtGoalsFor.TabIndex = 15
        '
        'lblGoalsAgainst
        '
        Me.lblGoalsAgainst.AutoSize = True
        Me.lblGoalsAgainst.Location = New System.Drawing.Point(6, 55)
        Me.lblGoalsAgainst.Name = "lblGoalsAgainst"
        Me.lblGoalsAgainst.Size = New System.Drawing.Size(75, 13)
        Me.lblGoalsAgainst.TabIndex = 11
        Me.lblGoalsAgainst.Text = "Goals Against:"
        '
        'lblGoalsFor
        '
        Me.lblGoalsFor.AutoSize = True
        Me.lblGoalsFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoalsFor.Location = New System.Drawing.Point(26, 28)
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
        Me.grpGameResults.Location = New System.Drawing.Point(13, 170)
        Me.grpGameResults.Name = "grpGameResults"
        Me.grpGameResults.Size = New System.Drawing.Size(122, 104)
        Me.grpGameResults.TabIndex = 22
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
        'cmdMoreResults
        '
        Me.cmdMoreResults.Location = New System.Drawing.Point(434, 251)
        Me.cmdMoreResults.Name = "cmdMoreResults"
        Me.cmdMoreResults.Size = New System.Drawing.Size(86, 23)
        Me.cmdMoreResults.TabIndex = 24
        Me.cmdMoreResults.Text = "More Results"
        Me.cmdMoreResults.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem, Me.SetupToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(979, 24)
        Me.MenuStrip1.TabIndex = 28
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserFieldsToolStripMenuItem, Me.DefineGroupsToolStripMenuItem, Me.BackupRestoreToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'UserFieldsToolStripMenuItem
        '
        Me.UserFieldsToolStripMenuItem.Name = "UserFieldsToolStripMenuItem"
        Me.UserFieldsToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.UserFieldsToolStripMenuItem.Text = "Define Stat Fields..."
        '
        'DefineGroupsToolStripMenuItem
        '
        Me.DefineGroupsToolStripMenuItem.Name = "DefineGroupsToolStripMenuItem"
        Me.DefineGroupsToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.DefineGroupsToolStripMenuItem.Text = "Define Position Groups..."
        '
        'BackupRestoreToolStripMenuItem
        '
        Me.BackupRestoreToolStripMenuItem.Name = "BackupRestoreToolStripMenuItem"
        Me.BackupRestoreToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.BackupRestoreToolStripMenuItem.Text = "Backup / Restore..."
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeamsToolStripMenuItem, Me.SeasonsToolStripMenuItem, Me.PlayersToolStripMenuItem, Me.SchemesToolStripMenuItem, Me.EditAllPlayersToolStripMenuItem, Me.CopySeasonToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.SetupToolStripMenuItem.Text = "Setup"
        '
        'TeamsToolStripMenuItem
        '
        Me.TeamsToolStripMenuItem.Name = "TeamsToolStripMenuItem"
        Me.TeamsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TeamsToolStripMenuItem.Text = "Teams..."
        '
        'SeasonsToolStripMenuItem
        '
        Me.SeasonsToolStripMenuItem.Name = "SeasonsToolStripMenuItem"
        Me.SeasonsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SeasonsToolStripMenuItem.Text = "Seasons..."
        '
        'PlayersToolStripMenuItem
        '
        Me.PlayersToolStripMenuItem.Name = "PlayersToolStripMenuItem"
        Me.PlayersToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PlayersToolStripMenuItem.Text = "Players..."
        '
        'SchemesToolStripMenuItem
        '
        Me.SchemesToolStripMenuItem.Name = "SchemesToolStripMenuItem"
        Me.SchemesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SchemesToolStripMenuItem.Text = "Formations..."
        '
        'EditAllPlayersToolStripMenuItem
        '
        Me.EditAllPlayersToolStripMenuItem.Name = "EditAllPlayersToolStripMenuItem"
        Me.EditAllPlayersToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.EditAllPlayersToolStripMenuItem.Text = "Edit All Players..."
        '
        'CopySeasonToolStripMenuItem
        '
        Me.CopySeasonToolStripMenuItem.Name = "CopySeasonToolStripMenuItem"
        Me.CopySeasonToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopySeasonToolStripMenuItem.Text = "Copy Season..."
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeasonPositionCountsToolStripMenuItem, Me.HtmlReportsToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'SeasonPositionCountsToolStripMenuItem
        '
        Me.SeasonPositionCountsToolStripMenuItem.Name = "SeasonPositionCountsToolStripMenuItem"
        Me.SeasonPositionCountsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.SeasonPositionCountsToolStripMenuItem.Text = "Season Position Counts..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowDoIToolStripMenuItem, Me.AboutSoccerLineupsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HowDoIToolStripMenuItem
        '
        Me.HowDoIToolStripMenuItem.Name = "HowDoIToolStripMenuItem"
        Me.HowDoIToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.HowDoIToolStripMenuItem.Text = "How Do I..."
        '
        'AboutSoccerLineupsToolStripMenuItem
        '
        Me.AboutSoccerLineupsToolStripMenuItem.Name = "AboutSoccerLineupsToolStripMenuItem"
        Me.AboutSoccerLineupsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AboutSoccerLineupsToolStripMenuItem.Text = "About Soccer Lineups..."
        '
        'cmdMultiSeasonGames
        '
        Me.cmdMultiSeasonGames.Location = New System.Drawing.Point(333, 250)
        Me.cmdMultiSeasonGames.Name = "cmdMultiSeasonGames"
        Me.cmdMultiSeasonGames.Size = New System.Drawing.Size(75, 23)
        Me.cmdMultiSeasonGames.TabIndex = 29
        Me.cmdMultiSeasonGames.Text = "More Games"
        Me.cmdMultiSeasonGames.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(377, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(165, 147)
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'lblToDo
        '
        Me.lblToDo.AutoSize = True
        Me.lblToDo.BackColor = System.Drawing.Color.Yellow
        Me.lblToDo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToDo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblToDo.Location = New System.Drawing.Point(377, 189)
        Me.lblToDo.Name = "lblToDo"
        Me.lblToDo.Size = New System.Drawing.Size(42, 15)
        Me.lblToDo.TabIndex = 31
        Me.lblToDo.Text = "To Do:"
        '
        'HtmlReportsToolStripMenuItem
        '
        Me.HtmlReportsToolStripMenuItem.Name = "HtmlReportsToolStripMenuItem"
        Me.HtmlReportsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HtmlReportsToolStripMenuItem.Text = "Html Reports..."
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 666)
        Me.Controls.Add(Me.lblToDo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdMultiSeasonGames)
        Me.Controls.Add(Me.cmdMoreResults)
        Me.Controls.Add(Me.grpGoals)
        Me.Controls.Add(Me.grpGameResults)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmdSchemes)
        Me.Controls.Add(Me.cmdPlayers)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSeasons)
        Me.Controls.Add(Me.cmdTeams)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Soccer Lineups"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvPlans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.pagePlayerResults.ResumeLayout(False)
        Me.tabctrlPlayerTotals.ResumeLayout(False)
        Me.pageGoals.ResumeLayout(False)
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOpponentResults.ResumeLayout(False)
        Me.tabctrlOpponentTotals.ResumeLayout(False)
        Me.pageOpponentGoals.ResumeLayout(False)
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGoals.ResumeLayout(False)
        Me.grpGoals.PerformLayout()
        Me.grpGameResults.ResumeLayout(False)
        Me.grpGameResults.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvGames As System.Windows.Forms.DataGridView
    Friend WithEvents dgvPlans As System.Windows.Forms.DataGridView
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents cmdTeams As System.Windows.Forms.Button
    Friend WithEvents cmdSeasons As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdPlayers As System.Windows.Forms.Button
    Friend WithEvents cmdSchemes As System.Windows.Forms.Button
    Friend WithEvents cmdGames As System.Windows.Forms.Button
    Friend WithEvents cmdPractices As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pagePlayerResults As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlPlayerTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageGoals As System.Windows.Forms.TabPage
    Friend WithEvents dgvPlayerGoals As System.Windows.Forms.DataGridView
    Friend WithEvents pageOpponentResults As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlOpponentTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageOpponentGoals As System.Windows.Forms.TabPage
    Friend WithEvents dgvOpponentGoals As System.Windows.Forms.DataGridView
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdMoreResults As System.Windows.Forms.Button
    Friend WithEvents Plan_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Practice_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Short_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserFieldsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefineGroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Season_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdLineups As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmdResults As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeasonPositionCountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdMultiSeasonGames As System.Windows.Forms.Button
    Friend WithEvents EditAllPlayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TeamsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeasonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySeasonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowDoIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutSoccerLineupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblToDo As System.Windows.Forms.Label
    Friend WithEvents HtmlReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
