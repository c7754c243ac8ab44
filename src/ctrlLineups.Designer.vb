<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlLineups
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFormation = New System.Windows.Forms.Label
        Me.cbSchemes = New System.Windows.Forms.ComboBox
        Me.lstPlayers = New System.Windows.Forms.ListBox
        Me.tblFieldGrid = New System.Windows.Forms.TableLayoutPanel
        Me.SuspendLayout()
        '
        'lblFormation
        '
        Me.lblFormation.AutoSize = True
        Me.lblFormation.Location = New System.Drawing.Point(3, 8)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(56, 13)
        Me.lblFormation.TabIndex = 0
        Me.lblFormation.Text = "Formation:"
        '
        'cbSchemes
        '
        Me.cbSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSchemes.Location = New System.Drawing.Point(65, 5)
        Me.cbSchemes.Name = "cbSchemes"
        Me.cbSchemes.Size = New System.Drawing.Size(200, 21)
        Me.cbSchemes.TabIndex = 1
        '
        'lstPlayers
        '
        Me.lstPlayers.Location = New System.Drawing.Point(3, 35)
        Me.lstPlayers.Name = "lstPlayers"
        Me.lstPlayers.Size = New System.Drawing.Size(150, 446)
        Me.lstPlayers.TabIndex = 2
        '
        'tblFieldGrid
        '
        Me.tblFieldGrid.BackColor = System.Drawing.Color.ForestGreen
        Me.tblFieldGrid.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblFieldGrid.ColumnCount = 5
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.Location = New System.Drawing.Point(160, 35)
        Me.tblFieldGrid.Name = "tblFieldGrid"
        Me.tblFieldGrid.RowCount = 5
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.Size = New System.Drawing.Size(570, 446)
        Me.tblFieldGrid.TabIndex = 3
        '
        'ctrlLineups
        '
        Me.Controls.Add(Me.tblFieldGrid)
        Me.Controls.Add(Me.lstPlayers)
        Me.Controls.Add(Me.cbSchemes)
        Me.Controls.Add(Me.lblFormation)
        Me.Name = "ctrlLineups"
        Me.Size = New System.Drawing.Size(735, 490)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormation As System.Windows.Forms.Label
    Friend WithEvents cbSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents lstPlayers As System.Windows.Forms.ListBox
    Friend WithEvents tblFieldGrid As System.Windows.Forms.TableLayoutPanel

End Class
