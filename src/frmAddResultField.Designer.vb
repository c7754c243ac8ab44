<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddResultField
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddResultField))
        Me.tabctrlAddOrUpdate = New System.Windows.Forms.TabControl()
        Me.pageAddField = New System.Windows.Forms.TabPage()
        Me.cmdAddNewField = New System.Windows.Forms.Button()
        Me.grpTracking = New System.Windows.Forms.GroupBox()
        Me.rdoTrackForThem = New System.Windows.Forms.RadioButton()
        Me.rdoTrackForUs = New System.Windows.Forms.RadioButton()
        Me.txtFieldName = New System.Windows.Forms.TextBox()
        Me.lblFieldName = New System.Windows.Forms.Label()
        Me.pageUpdateFields = New System.Windows.Forms.TabPage()
        Me.cmdMoveDown = New System.Windows.Forms.Button()
        Me.cmdMoveUp = New System.Windows.Forms.Button()
        Me.tabctrlResultFields = New System.Windows.Forms.TabControl()
        Me.pageOurFields = New System.Windows.Forms.TabPage()
        Me.dgvOurResultFields = New System.Windows.Forms.DataGridView()
        Me.pageTheirFields = New System.Windows.Forms.TabPage()
        Me.dgvTheirResultFields = New System.Windows.Forms.DataGridView()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.tabctrlAddOrUpdate.SuspendLayout()
        Me.pageAddField.SuspendLayout()
        Me.grpTracking.SuspendLayout()
        Me.pageUpdateFields.SuspendLayout()
        Me.tabctrlResultFields.SuspendLayout()
        Me.pageOurFields.SuspendLayout()
        CType(Me.dgvOurResultFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageTheirFields.SuspendLayout()
        CType(Me.dgvTheirResultFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabctrlAddOrUpdate
        '
        Me.tabctrlAddOrUpdate.Controls.Add(Me.pageAddField)
        Me.tabctrlAddOrUpdate.Controls.Add(Me.pageUpdateFields)
        Me.tabctrlAddOrUpdate.Location = New System.Drawing.Point(12, 12)
        Me.tabctrlAddOrUpdate.Name = "tabctrlAddOrUpdate"
        Me.tabctrlAddOrUpdate.SelectedIndex = 0
        Me.tabctrlAddOrUpdate.Size = New System.Drawing.Size(513, 294)
        Me.tabctrlAddOrUpdate.TabIndex = 0
        '
        'pageAddField
        '
        Me.pageAddField.Controls.Add(Me.cmdAddNewField)
        Me.pageAddField.Controls.Add(Me.grpTracking)
        Me.pageAddField.Controls.Add(Me.txtFieldName)
        Me.pageAddField.Controls.Add(Me.lblFieldName)
        Me.pageAddField.Location = New System.Drawing.Point(4, 22)
        Me.pageAddField.Name = "pageAddField"
        Me.pageAddField.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAddField.Size = New System.Drawing.Size(505, 268)
        Me.pageAddField.TabIndex = 0
        Me.pageAddField.Text = "Add Stat Field"
        Me.pageAddField.UseVisualStyleBackColor = True
        '
        'cmdAddNewField
        '
        Me.cmdAddNewField.Location = New System.Drawing.Point(183, 170)
        Me.cmdAddNewField.Name = "cmdAddNewField"
        Me.cmdAddNewField.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddNewField.TabIndex = 5
        Me.cmdAddNewField.Text = "Save"
        Me.cmdAddNewField.UseVisualStyleBackColor = True
        '
        'grpTracking
        '
        Me.grpTracking.Controls.Add(Me.rdoTrackForThem)
        Me.grpTracking.Controls.Add(Me.rdoTrackForUs)
        Me.grpTracking.Location = New System.Drawing.Point(117, 65)
        Me.grpTracking.Name = "grpTracking"
        Me.grpTracking.Size = New System.Drawing.Size(166, 78)
        Me.grpTracking.TabIndex = 4
        Me.grpTracking.TabStop = False
        Me.grpTracking.Text = "Tracking"
        '
        'rdoTrackForThem
        '
        Me.rdoTrackForThem.AutoSize = True
        Me.rdoTrackForThem.Location = New System.Drawing.Point(13, 45)
        Me.rdoTrackForThem.Name = "rdoTrackForThem"
        Me.rdoTrackForThem.Size = New System.Drawing.Size(121, 17)
        Me.rdoTrackForThem.TabIndex = 3
        Me.rdoTrackForThem.Text = "Track For Opponent"
        Me.rdoTrackForThem.UseVisualStyleBackColor = True
        '
        'rdoTrackForUs
        '
        Me.rdoTrackForUs.AutoSize = True
        Me.rdoTrackForUs.Checked = True
        Me.rdoTrackForUs.Location = New System.Drawing.Point(13, 21)
        Me.rdoTrackForUs.Name = "rdoTrackForUs"
        Me.rdoTrackForUs.Size = New System.Drawing.Size(126, 17)
        Me.rdoTrackForUs.TabIndex = 2
        Me.rdoTrackForUs.TabStop = True
        Me.rdoTrackForUs.Text = "Track For Our Teams"
        Me.rdoTrackForUs.UseVisualStyleBackColor = True
        '
        'txtFieldName
        '
        Me.txtFieldName.Location = New System.Drawing.Point(183, 28)
        Me.txtFieldName.Name = "txtFieldName"
        Me.txtFieldName.Size = New System.Drawing.Size(100, 20)
        Me.txtFieldName.TabIndex = 1
        '
        'lblFieldName
        '
        Me.lblFieldName.AutoSize = True
        Me.lblFieldName.Location = New System.Drawing.Point(98, 35)
        Me.lblFieldName.Name = "lblFieldName"
        Me.lblFieldName.Size = New System.Drawing.Size(85, 13)
        Me.lblFieldName.TabIndex = 0
        Me.lblFieldName.Text = "Stat Field Name:"
        '
        'pageUpdateFields
        '
        Me.pageUpdateFields.Controls.Add(Me.cmdMoveDown)
        Me.pageUpdateFields.Controls.Add(Me.cmdMoveUp)
        Me.pageUpdateFields.Controls.Add(Me.tabctrlResultFields)
        Me.pageUpdateFields.Controls.Add(Me.cmdUpdate)
        Me.pageUpdateFields.Location = New System.Drawing.Point(4, 22)
        Me.pageUpdateFields.Name = "pageUpdateFields"
        Me.pageUpdateFields.Padding = New System.Windows.Forms.Padding(3)
        Me.pageUpdateFields.Size = New System.Drawing.Size(505, 268)
        Me.pageUpdateFields.TabIndex = 1
        Me.pageUpdateFields.Text = "Update Stat Fields"
        Me.pageUpdateFields.UseVisualStyleBackColor = True
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.Location = New System.Drawing.Point(432, 67)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(54, 23)
        Me.cmdMoveDown.TabIndex = 4
        Me.cmdMoveDown.Text = "Down"
        Me.cmdMoveDown.UseVisualStyleBackColor = True
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.Location = New System.Drawing.Point(432, 38)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(54, 23)
        Me.cmdMoveUp.TabIndex = 3
        Me.cmdMoveUp.Text = "Up"
        Me.cmdMoveUp.UseVisualStyleBackColor = True
        '
        'tabctrlResultFields
        '
        Me.tabctrlResultFields.Controls.Add(Me.pageOurFields)
        Me.tabctrlResultFields.Controls.Add(Me.pageTheirFields)
        Me.tabctrlResultFields.Location = New System.Drawing.Point(19, 19)
        Me.tabctrlResultFields.Name = "tabctrlResultFields"
        Me.tabctrlResultFields.SelectedIndex = 0
        Me.tabctrlResultFields.Size = New System.Drawing.Size(400, 193)
        Me.tabctrlResultFields.TabIndex = 2
        '
        'pageOurFields
        '
        Me.pageOurFields.Controls.Add(Me.dgvOurResultFields)
        Me.pageOurFields.Location = New System.Drawing.Point(4, 22)
        Me.pageOurFields.Name = "pageOurFields"
        Me.pageOurFields.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOurFields.Size = New System.Drawing.Size(392, 167)
        Me.pageOurFields.TabIndex = 0
        Me.pageOurFields.Text = "Our Team"
        Me.pageOurFields.UseVisualStyleBackColor = True
        '
        'dgvOurResultFields
        '
        Me.dgvOurResultFields.AllowUserToAddRows = False
        Me.dgvOurResultFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOurResultFields.Location = New System.Drawing.Point(6, 6)
        Me.dgvOurResultFields.Name = "dgvOurResultFields"
        Me.dgvOurResultFields.Size = New System.Drawing.Size(314, 106)
        Me.dgvOurResultFields.TabIndex = 0
        '
        'pageTheirFields
        '
        Me.pageTheirFields.Controls.Add(Me.dgvTheirResultFields)
        Me.pageTheirFields.Location = New System.Drawing.Point(4, 22)
        Me.pageTheirFields.Name = "pageTheirFields"
        Me.pageTheirFields.Padding = New System.Windows.Forms.Padding(3)
        Me.pageTheirFields.Size = New System.Drawing.Size(392, 167)
        Me.pageTheirFields.TabIndex = 1
        Me.pageTheirFields.Text = "Opponent"
        Me.pageTheirFields.UseVisualStyleBackColor = True
        '
        'dgvTheirResultFields
        '
        Me.dgvTheirResultFields.AllowUserToAddRows = False
        Me.dgvTheirResultFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTheirResultFields.Location = New System.Drawing.Point(6, 15)
        Me.dgvTheirResultFields.Name = "dgvTheirResultFields"
        Me.dgvTheirResultFields.Size = New System.Drawing.Size(314, 106)
        Me.dgvTheirResultFields.TabIndex = 1
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(19, 230)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 1
        Me.cmdUpdate.Text = "Save"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'frmAddResultField
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 319)
        Me.Controls.Add(Me.tabctrlAddOrUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddResultField"
        Me.Text = "Stat Fields"
        Me.tabctrlAddOrUpdate.ResumeLayout(False)
        Me.pageAddField.ResumeLayout(False)
        Me.pageAddField.PerformLayout()
        Me.grpTracking.ResumeLayout(False)
        Me.grpTracking.PerformLayout()
        Me.pageUpdateFields.ResumeLayout(False)
        Me.tabctrlResultFields.ResumeLayout(False)
        Me.pageOurFields.ResumeLayout(False)
        CType(Me.dgvOurResultFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageTheirFields.ResumeLayout(False)
        CType(Me.dgvTheirResultFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabctrlAddOrUpdate As System.Windows.Forms.TabControl
    Friend WithEvents pageAddField As System.Windows.Forms.TabPage
    Friend WithEvents txtFieldName As System.Windows.Forms.TextBox
    Friend WithEvents lblFieldName As System.Windows.Forms.Label
    Friend WithEvents pageUpdateFields As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddNewField As System.Windows.Forms.Button
    Friend WithEvents grpTracking As System.Windows.Forms.GroupBox
    Friend WithEvents rdoTrackForThem As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTrackForUs As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents dgvOurResultFields As System.Windows.Forms.DataGridView
    Friend WithEvents tabctrlResultFields As System.Windows.Forms.TabControl
    Friend WithEvents pageOurFields As System.Windows.Forms.TabPage
    Friend WithEvents pageTheirFields As System.Windows.Forms.TabPage
    Friend WithEvents cmdMoveDown As System.Windows.Forms.Button
    Friend WithEvents cmdMoveUp As System.Windows.Forms.Button
    Friend WithEvents dgvTheirResultFields As System.Windows.Forms.DataGridView
End Class
