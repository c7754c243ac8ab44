<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAllPlayers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditAllPlayers))
        Me.dgvPlayers = New System.Windows.Forms.DataGridView
        Me.pnlPlayers = New System.Windows.Forms.Panel
        Me.cmdSave = New System.Windows.Forms.Button
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayers.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvPlayers
        '
        Me.dgvPlayers.AllowUserToAddRows = False
        Me.dgvPlayers.AllowUserToDeleteRows = False
        Me.dgvPlayers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayers.Location = New System.Drawing.Point(26, 30)
        Me.dgvPlayers.Name = "dgvPlayers"
        Me.dgvPlayers.Size = New System.Drawing.Size(536, 356)
        Me.dgvPlayers.TabIndex = 0
        '
        'pnlPlayers
        '
        Me.pnlPlayers.Controls.Add(Me.dgvPlayers)
        Me.pnlPlayers.Location = New System.Drawing.Point(12, 41)
        Me.pnlPlayers.Name = "pnlPlayers"
        Me.pnlPlayers.Size = New System.Drawing.Size(868, 399)
        Me.pnlPlayers.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(12, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'frmEditAllPlayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 462)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.pnlPlayers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditAllPlayers"
        Me.Text = "Edit All Players"
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPlayers As System.Windows.Forms.DataGridView
    Friend WithEvents pnlPlayers As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
