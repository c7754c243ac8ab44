<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayers))
        Me.dgvPlayers = New System.Windows.Forms.DataGridView
        Me.pnlPlayers = New System.Windows.Forms.Panel
        Me.cmdAddPlayers = New System.Windows.Forms.Button
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.cmdRemoveFromTeam = New System.Windows.Forms.Button
        Me.cmdEmailList = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlayers.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvPlayers
        '
        Me.dgvPlayers.AllowUserToDeleteRows = False
        Me.dgvPlayers.AllowUserToOrderColumns = True
        Me.dgvPlayers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayers.Location = New System.Drawing.Point(38, 15)
        Me.dgvPlayers.Name = "dgvPlayers"
        Me.dgvPlayers.Size = New System.Drawing.Size(588, 334)
        Me.dgvPlayers.TabIndex = 0
        '
        'pnlPlayers
        '
        Me.pnlPlayers.Controls.Add(Me.dgvPlayers)
        Me.pnlPlayers.Location = New System.Drawing.Point(12, 90)
        Me.pnlPlayers.Name = "pnlPlayers"
        Me.pnlPlayers.Size = New System.Drawing.Size(952, 429)
        Me.pnlPlayers.TabIndex = 1
        '
        'cmdAddPlayers
        '
        Me.cmdAddPlayers.Location = New System.Drawing.Point(213, 41)
        Me.cmdAddPlayers.Name = "cmdAddPlayers"
        Me.cmdAddPlayers.Size = New System.Drawing.Size(60, 25)
        Me.cmdAddPlayers.TabIndex = 10
        Me.cmdAddPlayers.Text = "Save"
        Me.cmdAddPlayers.UseVisualStyleBackColor = True
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(21, 53)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(46, 13)
        Me.lblSeason.TabIndex = 9
        Me.lblSeason.Text = "Season:"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(30, 25)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 8
        Me.lblTeam.Text = "Team:"
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(73, 45)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 7
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(73, 17)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 6
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(288, 41)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(60, 25)
        Me.cmdPrint.TabIndex = 11
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'cmdRemoveFromTeam
        '
        Me.cmdRemoveFromTeam.Location = New System.Drawing.Point(845, 41)
        Me.cmdRemoveFromTeam.Name = "cmdRemoveFromTeam"
        Me.cmdRemoveFromTeam.Size = New System.Drawing.Size(119, 23)
        Me.cmdRemoveFromTeam.TabIndex = 12
        Me.cmdRemoveFromTeam.Text = "Remove From Team"
        Me.cmdRemoveFromTeam.UseVisualStyleBackColor = True
        '
        'cmdEmailList
        '
        Me.cmdEmailList.Location = New System.Drawing.Point(365, 41)
        Me.cmdEmailList.Name = "cmdEmailList"
        Me.cmdEmailList.Size = New System.Drawing.Size(60, 25)
        Me.cmdEmailList.TabIndex = 13
        Me.cmdEmailList.Text = "Email List"
        Me.cmdEmailList.UseVisualStyleBackColor = True
        '
        'frmPlayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 531)
        Me.Controls.Add(Me.cmdEmailList)
        Me.Controls.Add(Me.cmdRemoveFromTeam)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdAddPlayers)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.pnlPlayers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlayers"
        Me.Text = "Players"
        CType(Me.dgvPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlayers.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvPlayers As System.Windows.Forms.DataGridView
    Friend WithEvents pnlPlayers As System.Windows.Forms.Panel
    Friend WithEvents cmdAddPlayers As System.Windows.Forms.Button
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cmdRemoveFromTeam As System.Windows.Forms.Button
    Friend WithEvents cmdEmailList As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
