<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPracticePlan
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
        Me.lblPracticeDate = New System.Windows.Forms.Label
        Me.lblShortDescription = New System.Windows.Forms.Label
        Me.lblPlan = New System.Windows.Forms.Label
        Me.lblComments = New System.Windows.Forms.Label
        Me.dtpPracticeDate = New System.Windows.Forms.DateTimePicker
        Me.txtShortDescription = New System.Windows.Forms.TextBox
        Me.txtPlan = New System.Windows.Forms.TextBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPracticeDate
        '
        Me.lblPracticeDate.AutoSize = True
        Me.lblPracticeDate.Location = New System.Drawing.Point(37, 19)
        Me.lblPracticeDate.Name = "lblPracticeDate"
        Me.lblPracticeDate.Size = New System.Drawing.Size(76, 13)
        Me.lblPracticeDate.TabIndex = 7
        Me.lblPracticeDate.Text = "Practice Date:"
        '
        'lblShortDescription
        '
        Me.lblShortDescription.AutoSize = True
        Me.lblShortDescription.Location = New System.Drawing.Point(21, 52)
        Me.lblShortDescription.Name = "lblShortDescription"
        Me.lblShortDescription.Size = New System.Drawing.Size(92, 13)
        Me.lblShortDescription.TabIndex = 8
        Me.lblShortDescription.Text = "Short Description:"
        '
        'lblPlan
        '
        Me.lblPlan.AutoSize = True
        Me.lblPlan.Location = New System.Drawing.Point(82, 84)
        Me.lblPlan.Name = "lblPlan"
        Me.lblPlan.Size = New System.Drawing.Size(31, 13)
        Me.lblPlan.TabIndex = 9
        Me.lblPlan.Text = "Plan:"
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(54, 250)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(59, 13)
        Me.lblComments.TabIndex = 10
        Me.lblComments.Text = "Comments:"
        '
        'dtpPracticeDate
        '
        Me.dtpPracticeDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtpPracticeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPracticeDate.Location = New System.Drawing.Point(119, 13)
        Me.dtpPracticeDate.Name = "dtpPracticeDate"
        Me.dtpPracticeDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpPracticeDate.TabIndex = 1
        '
        'txtShortDescription
        '
        Me.txtShortDescription.Location = New System.Drawing.Point(119, 49)
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Size = New System.Drawing.Size(380, 20)
        Me.txtShortDescription.TabIndex = 2
        '
        'txtPlan
        '
        Me.txtPlan.Location = New System.Drawing.Point(119, 81)
        Me.txtPlan.Multiline = True
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPlan.Size = New System.Drawing.Size(380, 155)
        Me.txtPlan.TabIndex = 3
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(119, 247)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(380, 80)
        Me.txtComments.TabIndex = 4
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(119, 342)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(215, 342)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 6
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'frmPracticePlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 381)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.txtPlan)
        Me.Controls.Add(Me.txtShortDescription)
        Me.Controls.Add(Me.dtpPracticeDate)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.lblPlan)
        Me.Controls.Add(Me.lblShortDescription)
        Me.Controls.Add(Me.lblPracticeDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPracticePlan"
        Me.Text = "Practice Plan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPracticeDate As System.Windows.Forms.Label
    Friend WithEvents lblShortDescription As System.Windows.Forms.Label
    Friend WithEvents lblPlan As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents dtpPracticeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtShortDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtPlan As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
End Class
