<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopySeason
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblSeasonName = New System.Windows.Forms.Label
        Me.lblNewSeason = New System.Windows.Forms.Label
        Me.txtSeasonName = New System.Windows.Forms.TextBox
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(43, 20)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(70, 13)
        Me.lblSeason.TabIndex = 3
        Me.lblSeason.Text = "Copy Season:"
        '
        'lblSeasonName
        '
        Me.lblSeasonName.AutoSize = True
        Me.lblSeasonName.Location = New System.Drawing.Point(119, 20)
        Me.lblSeasonName.Name = "lblSeasonName"
        Me.lblSeasonName.Size = New System.Drawing.Size(0, 13)
        Me.lblSeasonName.TabIndex = 4
        '
        'lblNewSeason
        '
        Me.lblNewSeason.AutoSize = True
        Me.lblNewSeason.Location = New System.Drawing.Point(12, 53)
        Me.lblNewSeason.Name = "lblNewSeason"
        Me.lblNewSeason.Size = New System.Drawing.Size(101, 13)
        Me.lblNewSeason.TabIndex = 5
        Me.lblNewSeason.Text = "New Season Name:"
        '
        'txtSeasonName
        '
        Me.txtSeasonName.Location = New System.Drawing.Point(119, 50)
        Me.txtSeasonName.Name = "txtSeasonName"
        Me.txtSeasonName.Size = New System.Drawing.Size(200, 20)
        Me.txtSeasonName.TabIndex = 1
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(119, 86)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(75, 23)
        Me.cmdCopy.TabIndex = 2
        Me.cmdCopy.Text = "Copy"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'frmCopySeason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 126)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.txtSeasonName)
        Me.Controls.Add(Me.lblNewSeason)
        Me.Controls.Add(Me.lblSeasonName)
        Me.Controls.Add(Me.lblSeason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmCopySeason"
        Me.Text = "Copy Season"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblSeasonName As System.Windows.Forms.Label
    Friend WithEvents lblNewSeason As System.Windows.Forms.Label
    Friend WithEvents txtSeasonName As System.Windows.Forms.TextBox
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
End Class
