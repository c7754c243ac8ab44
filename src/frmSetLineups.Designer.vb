<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetLineups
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
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetLineups))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.grpTotals = New System.Windows.Forms.GroupBox
        Me.rdoShowTotalsForGroup = New System.Windows.Forms.RadioButton
        Me.rdoShowTotalsForPosition = New System.Windows.Forms.RadioButton
        Me.cmdShowPosForSeason = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.dgvPositions = New System.Windows.Forms.DataGridView
        Me.grpTotals.SuspendLayout()
        CType(Me.dgvPositions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(7, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(750, 525)
        Me.TabControl1.TabIndex = 0
        '
        'grpTotals
        '
        Me.grpTotals.Controls.Add(Me.rdoShowTotalsForGroup)
        Me.grpTotals.Controls.Add(Me.rdoShowTotalsForPosition)
        Me.grpTotals.Location = New System.Drawing.Point(652, 535)
        Me.grpTotals.Name = "grpTotals"
        Me.grpTotals.Size = New System.Drawing.Size(105, 70)
        Me.grpTotals.TabIndex = 1
        Me.grpTotals.TabStop = False
        Me.grpTotals.Text = "Totals"
        '
        'rdoShowTotalsForGroup
        '
        Me.rdoShowTotalsForGroup.AutoSize = True
        Me.rdoShowTotalsForGroup.Checked = True
        Me.rdoShowTotalsForGroup.Location = New System.Drawing.Point(7, 19)
        Me.rdoShowTotalsForGroup.Name = "rdoShowTotalsForGroup"
        Me.rdoShowTotalsForGroup.Size = New System.Drawing.Size(72, 17)
        Me.rdoShowTotalsForGroup.TabIndex = 1
        Me.rdoShowTotalsForGroup.TabStop = True
        Me.rdoShowTotalsForGroup.Text = "For Group"
        Me.rdoShowTotalsForGroup.UseVisualStyleBackColor = True
        '
        'rdoShowTotalsForPosition
        '
        Me.rdoShowTotalsForPosition.AutoSize = True
        Me.rdoShowTotalsForPosition.Location = New System.Drawing.Point(7, 42)
        Me.rdoShowTotalsForPosition.Name = "rdoShowTotalsForPosition"
        Me.rdoShowTotalsForPosition.Size = New System.Drawing.Size(80, 17)
        Me.rdoShowTotalsForPosition.TabIndex = 0
        Me.rdoShowTotalsForPosition.Text = "For Position"
        Me.rdoShowTotalsForPosition.UseVisualStyleBackColor = True
        '
        'cmdShowPosForSeason
        '
        Me.cmdShowPosForSeason.Location = New System.Drawing.Point(652, 611)
        Me.cmdShowPosForSeason.Name = "cmdShowPosForSeason"
        Me.cmdShowPosForSeason.Size = New System.Drawing.Size(105, 30)
        Me.cmdShowPosForSeason.TabIndex = 2
        Me.cmdShowPosForSeason.Text = "Season Counts"
        Me.cmdShowPosForSeason.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(652, 668)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(105, 30)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "Print Lineups"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'dgvPositions
        '
        Me.dgvPositions.AllowUserToAddRows = False
        Me.dgvPositions.AllowUserToDeleteRows = False
        Me.dgvPositions.AllowUserToResizeRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvPositions.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.dgvPositions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dgvPositions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPositions.DefaultCellStyle = dataGridViewCellStyle2
        Me.dgvPositions.Location = New System.Drawing.Point(7, 535)
        Me.dgvPositions.Name = "dgvPositions"
        Me.dgvPositions.RowHeadersVisible = False
        Me.dgvPositions.Size = New System.Drawing.Size(639, 163)
        Me.dgvPositions.TabIndex = 4
        '
        'frmSetLineups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 714)
        Me.Controls.Add(Me.dgvPositions)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdShowPosForSeason)
        Me.Controls.Add(Me.grpTotals)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetLineups"
        Me.Text = "Lineups"
        Me.grpTotals.ResumeLayout(False)
        Me.grpTotals.PerformLayout()
        CType(Me.dgvPositions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents grpTotals As System.Windows.Forms.GroupBox
    Friend WithEvents rdoShowTotalsForGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoShowTotalsForPosition As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShowPosForSeason As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents dgvPositions As System.Windows.Forms.DataGridView
End Class
