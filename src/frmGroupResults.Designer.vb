<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupResults))
        Me.lblSeasons = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.lstSeasons = New System.Windows.Forms.ListBox
        Me.dgvGroupTotals = New System.Windows.Forms.DataGridView
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Goals = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Percentage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdGetResults = New System.Windows.Forms.Button
        Me.lblTotalGoals = New System.Windows.Forms.Label
        Me.txtTotalGoals = New System.Windows.Forms.TextBox
        CType(Me.dgvGroupTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(15, 39)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
        Me.lblSeasons.TabIndex = 31
        Me.lblSeasons.Text = "Seasons:"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(24, 20)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 30
        Me.lblTeam.Text = "Team:"
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(72, 12)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 29
        '
        'lstSeasons
        '
        Me.lstSeasons.FormattingEnabled = True
        Me.lstSeasons.Location = New System.Drawing.Point(72, 39)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSeasons.Size = New System.Drawing.Size(120, 95)
        Me.lstSeasons.TabIndex = 28
        '
        'dgvGroupTotals
        '
        Me.dgvGroupTotals.AllowUserToAddRows = False
        Me.dgvGroupTotals.AllowUserToDeleteRows = False
        Me.dgvGroupTotals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGroupTotals.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Group, Me.Goals, Me.Percentage})
        Me.dgvGroupTotals.Location = New System.Drawing.Point(8, 191)
        Me.dgvGroupTotals.Name = "dgvGroupTotals"
        Me.dgvGroupTotals.ReadOnly = True
        Me.dgvGroupTotals.RowHeadersVisible = False
        Me.dgvGroupTotals.Size = New System.Drawing.Size(303, 178)
        Me.dgvGroupTotals.TabIndex = 32
        '
        'Group
        '
        Me.Group.HeaderText = "Group"
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        '
        'Goals
        '
        Me.Goals.HeaderText = "Goals"
        Me.Goals.Name = "Goals"
        Me.Goals.ReadOnly = True
        '
        'Percentage
        '
        Me.Percentage.HeaderText = "Percentage"
        Me.Percentage.Name = "Percentage"
        Me.Percentage.ReadOnly = True
        '
        'cmdGetResults
        '
        Me.cmdGetResults.Location = New System.Drawing.Point(72, 150)
        Me.cmdGetResults.Name = "cmdGetResults"
        Me.cmdGetResults.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetResults.TabIndex = 33
        Me.cmdGetResults.Text = "Results"
        Me.cmdGetResults.UseVisualStyleBackColor = True
        '
        'lblTotalGoals
        '
        Me.lblTotalGoals.AutoSize = True
        Me.lblTotalGoals.Location = New System.Drawing.Point(159, 156)
        Me.lblTotalGoals.Name = "lblTotalGoals"
        Me.lblTotalGoals.Size = New System.Drawing.Size(64, 13)
        Me.lblTotalGoals.TabIndex = 34
        Me.lblTotalGoals.Text = "Total Goals:"
        '
        'txtTotalGoals
        '
        Me.txtTotalGoals.Location = New System.Drawing.Point(229, 149)
        Me.txtTotalGoals.Name = "txtTotalGoals"
        Me.txtTotalGoals.ReadOnly = True
        Me.txtTotalGoals.Size = New System.Drawing.Size(64, 20)
        Me.txtTotalGoals.TabIndex = 35
        '
        'frmGroupResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 381)
        Me.Controls.Add(Me.txtTotalGoals)
        Me.Controls.Add(Me.lblTotalGoals)
        Me.Controls.Add(Me.cmdGetResults)
        Me.Controls.Add(Me.dgvGroupTotals)
        Me.Controls.Add(Me.lblSeasons)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.lstSeasons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGroupResults"
        Me.Text = "Position Group Results"
        CType(Me.dgvGroupTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
    Friend WithEvents dgvGroupTotals As System.Windows.Forms.DataGridView
    Friend WithEvents cmdGetResults As System.Windows.Forms.Button
    Friend WithEvents lblTotalGoals As System.Windows.Forms.Label
    Friend WithEvents txtTotalGoals As System.Windows.Forms.TextBox
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Goals As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Percentage As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
