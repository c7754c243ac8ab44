<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGroup))
        Me.tabctrlGroups = New System.Windows.Forms.TabControl
        Me.pageAddGroup = New System.Windows.Forms.TabPage
        Me.cmdAddGroup = New System.Windows.Forms.Button
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.lblGroupName = New System.Windows.Forms.Label
        Me.pageUpdateGroup = New System.Windows.Forms.TabPage
        Me.cmdUpdateGroups = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvGroups = New System.Windows.Forms.DataGridView
        Me.tabctrlGroups.SuspendLayout()
        Me.pageAddGroup.SuspendLayout()
        Me.pageUpdateGroup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabctrlGroups
        '
        Me.tabctrlGroups.Controls.Add(Me.pageAddGroup)
        Me.tabctrlGroups.Controls.Add(Me.pageUpdateGroup)
        Me.tabctrlGroups.Location = New System.Drawing.Point(12, 12)
        Me.tabctrlGroups.Name = "tabctrlGroups"
        Me.tabctrlGroups.SelectedIndex = 0
        Me.tabctrlGroups.Size = New System.Drawing.Size(337, 242)
        Me.tabctrlGroups.TabIndex = 0
        '
        'pageAddGroup
        '
        Me.pageAddGroup.Controls.Add(Me.cmdAddGroup)
        Me.pageAddGroup.Controls.Add(Me.txtGroupName)
        Me.pageAddGroup.Controls.Add(Me.lblGroupName)
        Me.pageAddGroup.Location = New System.Drawing.Point(4, 22)
        Me.pageAddGroup.Name = "pageAddGroup"
        Me.pageAddGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAddGroup.Size = New System.Drawing.Size(329, 216)
        Me.pageAddGroup.TabIndex = 0
        Me.pageAddGroup.Text = "Add Group"
        Me.pageAddGroup.UseVisualStyleBackColor = True
        '
        'cmdAddGroup
        '
        Me.cmdAddGroup.Location = New System.Drawing.Point(101, 65)
        Me.cmdAddGroup.Name = "cmdAddGroup"
        Me.cmdAddGroup.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddGroup.TabIndex = 2
        Me.cmdAddGroup.Text = "Save"
        Me.cmdAddGroup.UseVisualStyleBackColor = True
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(101, 24)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(100, 20)
        Me.txtGroupName.TabIndex = 1
        '
        'lblGroupName
        '
        Me.lblGroupName.AutoSize = True
        Me.lblGroupName.Location = New System.Drawing.Point(25, 27)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(70, 13)
        Me.lblGroupName.TabIndex = 0
        Me.lblGroupName.Text = "Group Name:"
        '
        'pageUpdateGroup
        '
        Me.pageUpdateGroup.Controls.Add(Me.cmdUpdateGroups)
        Me.pageUpdateGroup.Controls.Add(Me.Panel1)
        Me.pageUpdateGroup.Location = New System.Drawing.Point(4, 22)
        Me.pageUpdateGroup.Name = "pageUpdateGroup"
        Me.pageUpdateGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.pageUpdateGroup.Size = New System.Drawing.Size(329, 216)
        Me.pageUpdateGroup.TabIndex = 1
        Me.pageUpdateGroup.Text = "Update Groups"
        Me.pageUpdateGroup.UseVisualStyleBackColor = True
        '
        'cmdUpdateGroups
        '
        Me.cmdUpdateGroups.Location = New System.Drawing.Point(15, 177)
        Me.cmdUpdateGroups.Name = "cmdUpdateGroups"
        Me.cmdUpdateGroups.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdateGroups.TabIndex = 1
        Me.cmdUpdateGroups.Text = "Save"
        Me.cmdUpdateGroups.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvGroups)
        Me.Panel1.Location = New System.Drawing.Point(15, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(287, 157)
        Me.Panel1.TabIndex = 0
        '
        'dgvGroups
        '
        Me.dgvGroups.AllowUserToAddRows = False
        Me.dgvGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGroups.Location = New System.Drawing.Point(12, 3)
        Me.dgvGroups.Name = "dgvGroups"
        Me.dgvGroups.Size = New System.Drawing.Size(240, 76)
        Me.dgvGroups.TabIndex = 0
        '
        'frmAddGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 266)
        Me.Controls.Add(Me.tabctrlGroups)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddGroup"
        Me.Text = "Position Groups"
        Me.tabctrlGroups.ResumeLayout(False)
        Me.pageAddGroup.ResumeLayout(False)
        Me.pageAddGroup.PerformLayout()
        Me.pageUpdateGroup.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabctrlGroups As System.Windows.Forms.TabControl
    Friend WithEvents pageAddGroup As System.Windows.Forms.TabPage
    Friend WithEvents pageUpdateGroup As System.Windows.Forms.TabPage
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents cmdAddGroup As System.Windows.Forms.Button
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateGroups As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvGroups As System.Windows.Forms.DataGridView
End Class
