<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditGame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditGame))
        Me.dtpickGameDate = New System.Windows.Forms.DateTimePicker
        Me.txtPlayAgainst = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.numGameNum = New System.Windows.Forms.NumericUpDown
        Me.lblGameNum = New System.Windows.Forms.Label
        Me.lblGameDate = New System.Windows.Forms.Label
        Me.lblPlayAgainst = New System.Windows.Forms.Label
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpickGameDate
        '
        Me.dtpickGameDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtpickGameDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpickGameDate.Location = New System.Drawing.Point(96, 44)
        Me.dtpickGameDate.Name = "dtpickGameDate"
        Me.dtpickGameDate.Size = New System.Drawing.Size(133, 20)
        Me.dtpickGameDate.TabIndex = 2
        '
        'txtPlayAgainst
        '
        Me.txtPlayAgainst.Location = New System.Drawing.Point(96, 79)
        Me.txtPlayAgainst.Name = "txtPlayAgainst"
        Me.txtPlayAgainst.Size = New System.Drawing.Size(190, 20)
        Me.txtPlayAgainst.TabIndex = 3
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(49, 117)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 4
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(145, 117)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 5
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'numGameNum
        '
        Me.numGameNum.Location = New System.Drawing.Point(96, 13)
        Me.numGameNum.Name = "numGameNum"
        Me.numGameNum.Size = New System.Drawing.Size(52, 20)
        Me.numGameNum.TabIndex = 1
        '
        'lblGameNum
        '
        Me.lblGameNum.AutoSize = True
        Me.lblGameNum.Location = New System.Drawing.Point(12, 20)
        Me.lblGameNum.Name = "lblGameNum"
        Me.lblGameNum.Size = New System.Drawing.Size(78, 13)
        Me.lblGameNum.TabIndex = 6
        Me.lblGameNum.Text = "Game Number:"
        '
        'lblGameDate
        '
        Me.lblGameDate.AutoSize = True
        Me.lblGameDate.Location = New System.Drawing.Point(26, 51)
        Me.lblGameDate.Name = "lblGameDate"
        Me.lblGameDate.Size = New System.Drawing.Size(64, 13)
        Me.lblGameDate.TabIndex = 7
        Me.lblGameDate.Text = "Game Date:"
        '
        'lblPlayAgainst
        '
        Me.lblPlayAgainst.AutoSize = True
        Me.lblPlayAgainst.Location = New System.Drawing.Point(10, 86)
        Me.lblPlayAgainst.Name = "lblPlayAgainst"
        Me.lblPlayAgainst.Size = New System.Drawing.Size(80, 13)
        Me.lblPlayAgainst.TabIndex = 8
        Me.lblPlayAgainst.Text = "Played Against:"
        '
        'frmEditGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 172)
        Me.Controls.Add(Me.lblPlayAgainst)
        Me.Controls.Add(Me.lblGameDate)
        Me.Controls.Add(Me.lblGameNum)
        Me.Controls.Add(Me.numGameNum)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.txtPlayAgainst)
        Me.Controls.Add(Me.dtpickGameDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditGame"
        Me.Text = "Edit / Delete Game"
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpickGameDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPlayAgainst As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents numGameNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGameNum As System.Windows.Forms.Label
    Friend WithEvents lblGameDate As System.Windows.Forms.Label
    Friend WithEvents lblPlayAgainst As System.Windows.Forms.Label
End Class
