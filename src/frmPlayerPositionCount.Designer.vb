<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerPositionCount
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayerPositionCount))
        Me.dgvPlayerPosCnt = New System.Windows.Forms.DataGridView
        CType(Me.dgvPlayerPosCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPlayerPosCnt
        '
        Me.dgvPlayerPosCnt.AllowUserToAddRows = False
        Me.dgvPlayerPosCnt.AllowUserToDeleteRows = False
        Me.dgvPlayerPosCnt.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvPlayerPosCnt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPlayerPosCnt.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvPlayerPosCnt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayerPosCnt.Location = New System.Drawing.Point(12, 12)
        Me.dgvPlayerPosCnt.Name = "dgvPlayerPosCnt"
        Me.dgvPlayerPosCnt.RowHeadersVisible = False
        Me.dgvPlayerPosCnt.Size = New System.Drawing.Size(575, 359)
        Me.dgvPlayerPosCnt.TabIndex = 0
        '
        'frmPlayerPositionCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 390)
        Me.Controls.Add(Me.dgvPlayerPosCnt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlayerPositionCount"
        Me.Text = "Position Count (Game)"
        CType(Me.dgvPlayerPosCnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPlayerPosCnt As System.Windows.Forms.DataGridView
End Class
