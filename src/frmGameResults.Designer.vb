<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameResults))
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lblSeason = New System.Windows.Forms.Label()
        Me.lblGameNum = New System.Windows.Forms.Label()
        Me.lblGameDate = New System.Windows.Forms.Label()
        Me.cmdSaveOurResults = New System.Windows.Forms.Button()
        Me.lblPlayedAgainst = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.pagePlayerResults = New System.Windows.Forms.TabPage()
        Me.lblPlayerMsg = New System.Windows.Forms.Label()
        Me.tabctrlPlayerTotals = New System.Windows.Forms.TabControl()
        Me.pageGoals = New System.Windows.Forms.TabPage()
        Me.dgvPlayerGoals = New System.Windows.Forms.DataGridView()
        Me.pageOpponentResults = New System.Windows.Forms.TabPage()
        Me.tabctrlOpponentTotals = New System.Windows.Forms.TabControl()
        Me.pageOpponentGoals = New System.Windows.Forms.TabPage()
        Me.dgvOpponentGoals = New System.Windows.Forms.DataGridView()
        Me.cmdSaveOpponentResults = New System.Windows.Forms.Button()
        Me.pageTeamResults = New System.Windows.Forms.TabPage()
        Me.cmdSaveTeamResults = New System.Windows.Forms.Button()
        Me.txtGameResults = New System.Windows.Forms.TextBox()
        Me.lblGameResults = New System.Windows.Forms.Label()
        Me.grpGameScore = New System.Windows.Forms.GroupBox()
        Me.lblTheirScore = New System.Windows.Forms.Label()
        Me.lblOurScore = New System.Windows.Forms.Label()
        Me.txtTheirScore = New System.Windows.Forms.TextBox()
        Me.txtOurScore = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.pagePlayerResults.SuspendLayout()
        Me.tabctrlPlayerTotals.SuspendLayout()
        Me.pageGoals.SuspendLayout()
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOpponentResults.SuspendLayout()
        Me.tabctrlOpponentTotals.SuspendLayout()
        Me.pageOpponentGoals.SuspendLayout()
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageTeamResults.SuspendLayout()
        Me.grpGameScore.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(158, 12)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(44, 17)
        Me.lblTeam.TabIndex = 0
        Me.lblTeam.Text = "Team"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(12, 12)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 17)
        Me.lblSeason.TabIndex = 1
        Me.lblSeason.Text = "Season"
        '
        'lblGameNum
        '
        Me.lblGameNum.AutoSize = True
        Me.lblGameNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameNum.Location = New System.Drawing.Point(12, 49)
        Me.lblGameNum.Name = "lblGameNum"
        Me.lblGameNum.Size = New System.Drawing.Size(100, 17)
        Me.lblGameNum.TabIndex = 2
        Me.lblGameNum.Text = "Game Number"
        '
        'lblGameDate
        '
        Me.lblGameDate.AutoSize = True
        Me.lblGameDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameDate.Location = New System.Drawing.Point(158, 49)
        Me.lblGameDate.Name = "lblGameDate"
        Me.lblGameDate.Size = New System.Drawing.Size(80, 17)
        Me.lblGameDate.TabIndex = 3
        Me.lblGameDate.Text = "Game Date"
        '
        'cmdSaveOurResults
        '
        Me.cmdSaveOurResults.Location = New System.Drawing.Point(6, 457)
        Me.cmdSaveOurResults.Name = "cmdSaveOurResults"
        Me.cmdSaveOurResults.Size = New System.Drawing.Size(60, 25)
        Me.cmdSaveOurResults.TabIndex = 11
        Me.cmdSaveOurResults.Text = "Save"
        Me.cmdSaveOurResults.UseVisualStyleBackColor = True
        '
        'lblPlayedAgainst
        '
        Me.lblPlayedAgainst.AutoSize = True
        Me.lblPlayedAgainst.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayedAgainst.Location = New System.Drawing.Point(319, 12)
        Me.lblPlayedAgainst.Name = "lblPlayedAgainst"
        Me.lblPlayedAgainst.Size = New System.Drawing.Size(102, 17)
        Me.lblPlayedAgainst.TabIndex = 12
        Me.lblPlayedAgainst.Text = "Played Against"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pagePlayerResults)
        Me.TabControl1.Controls.Add(Me.pageOpponentResults)
        Me.TabControl1.Controls.Add(Me.pageTeamResults)
        Me.TabControl1.Location = New System.Drawing.Point(15, 104)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(633, 523)
        Me.TabControl1.TabIndex = 13
        '
        'pagePlayerResults
        '
        Me.pagePlayerResults.Controls.Add(Me.lblPlayerMsg)
        Me.pagePlayerResults.Controls.Add(Me.tabctrlPlayerTotals)
        Me.pagePlayerResults.Controls.Add(Me.cmdSaveOurResults)
        Me.pagePlayerResults.Location = New System.Drawing.Point(4, 22)
        Me.pagePlayerResults.Name = "pagePlayerResults"
        Me.pagePlayerResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePlayerResults.Size = New System.Drawing.Size(625, 497)
        Me.pagePlayerResults.TabIndex = 0
        Me.pagePlayerResults.Text = "Player Results"
        Me.pagePlayerResults.UseVisualStyleBackColor = True
        '
        'lblPlayerMsg
        '
        Me.lblPlayerMsg.AutoSize = True
        Me.lblPlayerMsg.BackColor = System.Drawing.Color.Yellow
        Me.lblPlayerMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayerMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPlayerMsg.Location = New System.Drawing.Point(89, 463)
        Me.lblPlayerMsg.Name = "lblPlayerMsg"
        Me.lblPlayerMsg.Size = New System.Drawing.Size(336, 15)
        Me.lblPlayerMsg.TabIndex = 14
        Me.lblPlayerMsg.Text = "Cannot save player results until player(s) have been added to season!"
        Me.lblPlayerMsg.Visible = False
        '
        'tabctrlPlayerTotals
        '
        Me.tabctrlPlayerTotals.Controls.Add(Me.pageGoals)
        Me.tabctrlPlayerTotals.Location = New System.Drawing.Point(6, 6)
        Me.tabctrlPlayerTotals.Name = "tabctrlPlayerTotals"
        Me.tabctrlPlayerTotals.SelectedIndex = 0
        Me.tabctrlPlayerTotals.Size = New System.Drawing.Size(610, 445)
        Me.tabctrlPlayerTotals.TabIndex = 13
        '
        'pageGoals
        '
        Me.pageGoals.Controls.Add(Me.dgvPlayerGoals)
        Me.pageGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageGoals.Name = "pageGoals"
        Me.pageGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageGoals.Size = New System.Drawing.Size(602, 419)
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
        Me.pageOpponentResults.Controls.Add(Me.cmdSaveOpponentResults)
        Me.pageOpponentResults.Location = New System.Drawing.Point(4, 22)
        Me.pageOpponentResults.Name = "pageOpponentResults"
        Me.pageOpponentResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOpponentResults.Size = New System.Drawing.Size(625, 497)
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
        Me.tabctrlOpponentTotals.Size = New System.Drawing.Size(610, 445)
        Me.tabctrlOpponentTotals.TabIndex = 20
        '
        'pageOpponentGoals
        '
        Me.pageOpponentGoals.Controls.Add(Me.dgvOpponentGoals)
        Me.pageOpponentGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageOpponentGoals.Name = "pageOpponentGoals"
        Me.pageOpponentGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOpponentGoals.Size = New System.Drawing.Size(602, 419)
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
        'cmdSaveOpponentResults
        '
        Me.cmdSaveOpponentResults.Location = New System.Drawing.Point(6, 457)
        Me.cmdSaveOpponentResults.Name = "cmdSaveOpponentResults"
        Me.cmdSaveOpponentResults.Size = New System.Drawing.Size(60, 25)
        Me.cmdSaveOpponentResults.TabIndex = 19
        Me.cmdSaveOpponentResults.Text = "Save"
        Me.cmdSaveOpponentResults.UseVisualStyleBackColor = True
        '
        'pageTeamResults
        '
        Me.pageTeamResults.Controls.Add(Me.cmdSaveTeamResults)
        Me.pageTeamResults.Controls.Add(Me.txtGameResults)
        Me.pageTeamResults.Controls.Add(Me.lblGameResults)
        Me.pageTeamResults.Location = New System.Drawing.Point(4, 22)
        Me.pageTeamResults.Name = "pageTeamResults"
        Me.pageTeamResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pageTeamResults.Size = New System.Drawing.Size(625, 497)
        Me.pageTeamResults.TabIndex = 2
        Me.pageTeamResults.Text = "Team Results"
        Me.pageTeamResults.UseVisualStyleBackColor = True
        '
        'cmdSaveTeamResults
        '
        Me.cmdSaveTeamResults.Location = New System.Drawing.Point(10, 453)
        Me.cmdSaveTeamResults.Name = "cmdSaveTeamResults"
        Me.cmdSaveTeamResults.Size = New System.Drawing.Size(60, 25)
        Me.cmdSaveTeamResults.TabIndex = 2
        Me.cmdSaveTeamResults.Text = "Save"
        Me.cmdSaveTeamResults.UseVisualStyleBackColor = True
        '
        'txtGameResults
        '
        Me.txtGameResults.Location = New System.Drawing.Point(9, 28)
        Me.txtGameResults.Multiline = True
        Me.txtGameResults.Name = "txtGameResults"
        Me.txtGameResults.Size = New System.Drawing.Size(590, 410)
        Me.txtGameResults.TabIndex = 1
        '
        'lblGameResults
        '
        Me.lblGameResults.AutoSize = True
        Me.lblGameResults.Location = New System.Drawing.Point(6, 12)
        Me.lblGameResults.Name = "lblGameResults"
        Me.lblGameResults.Size = New System.Drawing.Size(76, 13)
        Me.lblGameResults.TabIndex = 0
        Me.lblGameResults.Text = "Game Results:"
        '
        'grpGameScore
        '
        Me.grpGameScore.Controls.Add(Me.lblTheirScore)
        Me.grpGameScore.Controls.Add(Me.lblOurScore)
        Me.grpGameScore.Controls.Add(Me.txtTheirScore)
        Me.grpGameScore.Controls.Add(Me.txtOurScore)
        Me.grpGameScore.Location = New System.Drawing.Point(523, 12)
        Me.grpGameScore.Name = "grpGameScore"
        Me.grpGameScore.Size = New System.Drawing.Size(125, 84)
        Me.grpGameScore.TabIndex = 14
        Me.grpGameScore.TabStop = False
        Me.grpGameScore.Text = "Game Score"
        '
        'lblTheirScore
        '
        Me.lblTheirScore.AutoSize = True
        Me.lblTheirScore.Location = New System.Drawing.Point(7, 53)
        Me.lblTheirScore.Name = "lblTheirScore"
        Me.lblTheirScore.Size = New System.Drawing.Size(37, 13)
        Me.lblTheirScore.TabIndex = 3
        Me.lblTheirScore.Text = "Them:"
        '
        'lblOurScore
        '
        Me.lblOurScore.AutoSize = True
        Me.lblOurScore.Location = New System.Drawing.Point(7, 25)
        Me.lblOurScore.Name = "lblOurScore"
        Me.lblOurScore.Size = New System.Drawing.Size(23, 13)
        Me.lblOurScore.TabIndex = 2
        Me.lblOurScore.Text = "Us:"
        '
        'txtTheirScore
        '
        Me.txtTheirScore.Location = New System.Drawing.Point(56, 50)
        Me.txtTheirScore.Name = "txtTheirScore"
        Me.txtTheirScore.ReadOnly = True
        Me.txtTheirScore.Size = New System.Drawing.Size(42, 20)
        Me.txtTheirScore.TabIndex = 1
        Me.txtTheirScore.Text = "0"
        '
        'txtOurScore
        '
        Me.txtOurScore.Location = New System.Drawing.Point(56, 19)
        Me.txtOurScore.Name = "txtOurScore"
        Me.txtOurScore.ReadOnly = True
        Me.txtOurScore.Size = New System.Drawing.Size(42, 20)
        Me.txtOurScore.TabIndex = 0
        Me.txtOurScore.Text = "0"
        '
        'frmGameResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 639)
        Me.Controls.Add(Me.grpGameScore)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblPlayedAgainst)
        Me.Controls.Add(Me.lblGameDate)
        Me.Controls.Add(Me.lblGameNum)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGameResults"
        Me.Text = "Game Results"
        Me.TabControl1.ResumeLayout(False)
        Me.pagePlayerResults.ResumeLayout(False)
        Me.pagePlayerResults.PerformLayout()
        Me.tabctrlPlayerTotals.ResumeLayout(False)
        Me.pageGoals.ResumeLayout(False)
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOpponentResults.ResumeLayout(False)
        Me.tabctrlOpponentTotals.ResumeLayout(False)
        Me.pageOpponentGoals.ResumeLayout(False)
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageTeamResults.ResumeLayout(False)
        Me.pageTeamResults.PerformLayout()
        Me.grpGameScore.ResumeLayout(False)
        Me.grpGameScore.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblGameNum As System.Windows.Forms.Label
    Friend WithEvents lblGameDate As System.Windows.Forms.Label
    Friend WithEvents cmdSaveOurResults As System.Windows.Forms.Button
    Friend WithEvents lblPlayedAgainst As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pagePlayerResults As System.Windows.Forms.TabPage
    Friend WithEvents pageOpponentResults As System.Windows.Forms.TabPage
    Friend WithEvents cmdSaveOpponentResults As System.Windows.Forms.Button
    Friend WithEvents pageTeamResults As System.Windows.Forms.TabPage
    Friend WithEvents lblGameResults As System.Windows.Forms.Label
    Friend WithEvents txtGameResults As System.Windows.Forms.TextBox
    Friend WithEvents grpGameScore As System.Windows.Forms.GroupBox
    Friend WithEvents lblTheirScore As System.Windows.Forms.Label
    Friend WithEvents lblOurScore As System.Windows.Forms.Label
    Friend WithEvents txtTheirScore As System.Windows.Forms.TextBox
    Friend WithEvents txtOurScore As System.Windows.Forms.TextBox
    Friend WithEvents cmdSaveTeamResults As System.Windows.Forms.Button
    Friend WithEvents dgvPlayerGoals As System.Windows.Forms.DataGridView
    Friend WithEvents tabctrlPlayerTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageGoals As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlOpponentTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageOpponentGoals As System.Windows.Forms.TabPage
    Friend WithEvents dgvOpponentGoals As System.Windows.Forms.DataGridView
    Friend WithEvents lblPlayerMsg As System.Windows.Forms.Label
End Class
