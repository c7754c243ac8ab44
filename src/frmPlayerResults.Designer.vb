<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayerResults))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pagePlayerResults = New System.Windows.Forms.TabPage
        Me.tabctrlPlayerTotals = New System.Windows.Forms.TabControl
        Me.pageGoals = New System.Windows.Forms.TabPage
        Me.dgvPlayerGoals = New System.Windows.Forms.DataGridView
        Me.pageOpponentResults = New System.Windows.Forms.TabPage
        Me.tabctrlOpponentTotals = New System.Windows.Forms.TabControl
        Me.pageOpponentGoals = New System.Windows.Forms.TabPage
        Me.dgvOpponentGoals = New System.Windows.Forms.DataGridView
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.pagePlayerResults.SuspendLayout()
        Me.tabctrlPlayerTotals.SuspendLayout()
        Me.pageGoals.SuspendLayout()
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOpponentResults.SuspendLayout()
        Me.tabctrlOpponentTotals.SuspendLayout()
        Me.pageOpponentGoals.SuspendLayout()
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pagePlayerResults)
        Me.TabControl1.Controls.Add(Me.pageOpponentResults)
        Me.TabControl1.Location = New System.Drawing.Point(19, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(633, 523)
        Me.TabControl1.TabIndex = 14
        '
        'pagePlayerResults
        '
        Me.pagePlayerResults.Controls.Add(Me.tabctrlPlayerTotals)
        Me.pagePlayerResults.Location = New System.Drawing.Point(4, 22)
        Me.pagePlayerResults.Name = "pagePlayerResults"
        Me.pagePlayerResults.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePlayerResults.Size = New System.Drawing.Size(625, 497)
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
        Me.tabctrlPlayerTotals.Size = New System.Drawing.Size(610, 485)
        Me.tabctrlPlayerTotals.TabIndex = 13
        '
        'pageGoals
        '
        Me.pageGoals.Controls.Add(Me.dgvPlayerGoals)
        Me.pageGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageGoals.Name = "pageGoals"
        Me.pageGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageGoals.Size = New System.Drawing.Size(602, 459)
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
        Me.tabctrlOpponentTotals.Size = New System.Drawing.Size(610, 485)
        Me.tabctrlOpponentTotals.TabIndex = 20
        '
        'pageOpponentGoals
        '
        Me.pageOpponentGoals.Controls.Add(Me.dgvOpponentGoals)
        Me.pageOpponentGoals.Location = New System.Drawing.Point(4, 22)
        Me.pageOpponentGoals.Name = "pageOpponentGoals"
        Me.pageOpponentGoals.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOpponentGoals.Size = New System.Drawing.Size(602, 459)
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
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(19, 13)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(48, 17)
        Me.lblTeam.TabIndex = 15
        Me.lblTeam.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(181, 13)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(60, 17)
        Me.lblSeason.TabIndex = 16
        Me.lblSeason.Text = "Season:"
        '
        'frmPlayerResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 585)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlayerResults"
        Me.Text = "frmPlayerResults"
        Me.TabControl1.ResumeLayout(False)
        Me.pagePlayerResults.ResumeLayout(False)
        Me.tabctrlPlayerTotals.ResumeLayout(False)
        Me.pageGoals.ResumeLayout(False)
        CType(Me.dgvPlayerGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOpponentResults.ResumeLayout(False)
        Me.tabctrlOpponentTotals.ResumeLayout(False)
        Me.pageOpponentGoals.ResumeLayout(False)
        CType(Me.dgvOpponentGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pagePlayerResults As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlPlayerTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageGoals As System.Windows.Forms.TabPage
    Friend WithEvents dgvPlayerGoals As System.Windows.Forms.DataGridView
    Friend WithEvents pageOpponentResults As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlOpponentTotals As System.Windows.Forms.TabControl
    Friend WithEvents pageOpponentGoals As System.Windows.Forms.TabPage
    Friend WithEvents dgvOpponentGoals As System.Windows.Forms.DataGridView
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
End Class
