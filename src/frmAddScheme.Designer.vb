<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddScheme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddScheme))
        Me.pnlBackground = New System.Windows.Forms.Panel
        Me.tblFieldGrid = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.txtSchemeName = New System.Windows.Forms.TextBox
        Me.cbSchemes = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoShowExisting = New System.Windows.Forms.RadioButton
        Me.rdoAddNew = New System.Windows.Forms.RadioButton
        Me.cbGroupForward = New System.Windows.Forms.ComboBox
        Me.cbGroupHalfback = New System.Windows.Forms.ComboBox
        Me.cbGroupHalfFull = New System.Windows.Forms.ComboBox
        Me.cbGroupFullback = New System.Windows.Forms.ComboBox
        Me.cbGroupGoalie = New System.Windows.Forms.ComboBox
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblScheme = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.pnlBackground.SuspendLayout()
        Me.tblFieldGrid.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackground
        '
        Me.pnlBackground.BackgroundImage = CType(resources.GetObject("pnlBackground.BackgroundImage"), System.Drawing.Image)
        Me.pnlBackground.Controls.Add(Me.tblFieldGrid)
        Me.pnlBackground.Location = New System.Drawing.Point(19, 83)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(571, 409)
        Me.pnlBackground.TabIndex = 0
        '
        'tblFieldGrid
        '
        Me.tblFieldGrid.BackColor = System.Drawing.Color.Transparent
        Me.tblFieldGrid.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblFieldGrid.ColumnCount = 5
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.Controls.Add(Me.Panel1, 0, 0)
        Me.tblFieldGrid.Controls.Add(Me.Panel2, 1, 0)
        Me.tblFieldGrid.Controls.Add(Me.Panel3, 2, 0)
        Me.tblFieldGrid.Controls.Add(Me.Panel4, 3, 0)
        Me.tblFieldGrid.Controls.Add(Me.Panel5, 4, 0)
        Me.tblFieldGrid.Controls.Add(Me.Panel6, 0, 1)
        Me.tblFieldGrid.Controls.Add(Me.Panel7, 1, 1)
        Me.tblFieldGrid.Controls.Add(Me.Panel8, 2, 1)
        Me.tblFieldGrid.Controls.Add(Me.Panel9, 3, 1)
        Me.tblFieldGrid.Controls.Add(Me.Panel10, 4, 1)
        Me.tblFieldGrid.Controls.Add(Me.Panel11, 0, 2)
        Me.tblFieldGrid.Controls.Add(Me.Panel12, 1, 2)
        Me.tblFieldGrid.Controls.Add(Me.Panel13, 2, 2)
        Me.tblFieldGrid.Controls.Add(Me.Panel14, 3, 2)
        Me.tblFieldGrid.Controls.Add(Me.Panel15, 4, 2)
        Me.tblFieldGrid.Controls.Add(Me.Panel16, 0, 3)
        Me.tblFieldGrid.Controls.Add(Me.Panel17, 1, 3)
        Me.tblFieldGrid.Controls.Add(Me.Panel18, 2, 3)
        Me.tblFieldGrid.Controls.Add(Me.Panel19, 3, 3)
        Me.tblFieldGrid.Controls.Add(Me.Panel20, 4, 3)
        Me.tblFieldGrid.Controls.Add(Me.Panel21, 2, 4)
        Me.tblFieldGrid.Location = New System.Drawing.Point(27, 14)
        Me.tblFieldGrid.Name = "tblFieldGrid"
        Me.tblFieldGrid.RowCount = 5
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblFieldGrid.Size = New System.Drawing.Size(524, 379)
        Me.tblFieldGrid.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(97, 68)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(108, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(97, 68)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(212, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(97, 68)
        Me.Panel3.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(316, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(97, 68)
        Me.Panel4.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(420, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(100, 68)
        Me.Panel5.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Location = New System.Drawing.Point(4, 79)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(97, 68)
        Me.Panel6.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Location = New System.Drawing.Point(108, 79)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(97, 68)
        Me.Panel7.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Location = New System.Drawing.Point(212, 79)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(97, 68)
        Me.Panel8.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Location = New System.Drawing.Point(316, 79)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(97, 68)
        Me.Panel9.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Location = New System.Drawing.Point(420, 79)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(100, 68)
        Me.Panel10.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(3, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Label10"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Visible = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label11)
        Me.Panel11.Location = New System.Drawing.Point(4, 154)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(97, 68)
        Me.Panel11.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Location = New System.Drawing.Point(108, 154)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(97, 68)
        Me.Panel12.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(3, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Label12"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label13)
        Me.Panel13.Location = New System.Drawing.Point(212, 154)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(97, 68)
        Me.Panel13.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(3, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Label13"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.Visible = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Label14)
        Me.Panel14.Location = New System.Drawing.Point(316, 154)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(97, 68)
        Me.Panel14.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Label14"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label14.Visible = False
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Label15)
        Me.Panel15.Location = New System.Drawing.Point(420, 154)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(100, 68)
        Me.Panel15.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(3, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Label15"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Visible = False
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Label16)
        Me.Panel16.Location = New System.Drawing.Point(4, 229)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(97, 68)
        Me.Panel16.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(3, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Label16"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.Visible = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Label17)
        Me.Panel17.Location = New System.Drawing.Point(108, 229)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(97, 68)
        Me.Panel17.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Label17"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Visible = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Label18)
        Me.Panel18.Location = New System.Drawing.Point(212, 229)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(97, 68)
        Me.Panel18.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(3, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Label18"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Visible = False
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label19)
        Me.Panel19.Location = New System.Drawing.Point(316, 229)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(97, 68)
        Me.Panel19.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Label19"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label19.Visible = False
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Label20)
        Me.Panel20.Location = New System.Drawing.Point(420, 229)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(100, 68)
        Me.Panel20.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(3, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Label20"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label20.Visible = False
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label21)
        Me.Panel21.Location = New System.Drawing.Point(212, 304)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(97, 71)
        Me.Panel21.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 20)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Label21"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label21.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(457, 34)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(68, 23)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 2
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(68, 50)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 3
        '
        'txtSchemeName
        '
        Me.txtSchemeName.Location = New System.Drawing.Point(329, 34)
        Me.txtSchemeName.Name = "txtSchemeName"
        Me.txtSchemeName.Size = New System.Drawing.Size(121, 20)
        Me.txtSchemeName.TabIndex = 4
        '
        'cbSchemes
        '
        Me.cbSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSchemes.FormattingEnabled = True
        Me.cbSchemes.Location = New System.Drawing.Point(329, 53)
        Me.cbSchemes.Name = "cbSchemes"
        Me.cbSchemes.Size = New System.Drawing.Size(121, 21)
        Me.cbSchemes.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoShowExisting)
        Me.GroupBox1.Controls.Add(Me.rdoAddNew)
        Me.GroupBox1.Location = New System.Drawing.Point(213, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 65)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add / Edit"
        '
        'rdoShowExisting
        '
        Me.rdoShowExisting.AutoSize = True
        Me.rdoShowExisting.Location = New System.Drawing.Point(7, 42)
        Me.rdoShowExisting.Name = "rdoShowExisting"
        Me.rdoShowExisting.Size = New System.Drawing.Size(91, 17)
        Me.rdoShowExisting.TabIndex = 1
        Me.rdoShowExisting.Text = "Show Existing"
        Me.rdoShowExisting.UseVisualStyleBackColor = True
        '
        'rdoAddNew
        '
        Me.rdoAddNew.AutoSize = True
        Me.rdoAddNew.Checked = True
        Me.rdoAddNew.Location = New System.Drawing.Point(7, 20)
        Me.rdoAddNew.Name = "rdoAddNew"
        Me.rdoAddNew.Size = New System.Drawing.Size(69, 17)
        Me.rdoAddNew.TabIndex = 0
        Me.rdoAddNew.TabStop = True
        Me.rdoAddNew.Text = "Add New"
        Me.rdoAddNew.UseVisualStyleBackColor = True
        '
        'cbGroupForward
        '
        Me.cbGroupForward.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupForward.FormattingEnabled = True
        Me.cbGroupForward.Location = New System.Drawing.Point(7, 37)
        Me.cbGroupForward.Name = "cbGroupForward"
        Me.cbGroupForward.Size = New System.Drawing.Size(121, 21)
        Me.cbGroupForward.TabIndex = 7
        '
        'cbGroupHalfback
        '
        Me.cbGroupHalfback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupHalfback.FormattingEnabled = True
        Me.cbGroupHalfback.Location = New System.Drawing.Point(7, 112)
        Me.cbGroupHalfback.Name = "cbGroupHalfback"
        Me.cbGroupHalfback.Size = New System.Drawing.Size(121, 21)
        Me.cbGroupHalfback.TabIndex = 8
        '
        'cbGroupHalfFull
        '
        Me.cbGroupHalfFull.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupHalfFull.FormattingEnabled = True
        Me.cbGroupHalfFull.Location = New System.Drawing.Point(7, 187)
        Me.cbGroupHalfFull.Name = "cbGroupHalfFull"
        Me.cbGroupHalfFull.Size = New System.Drawing.Size(121, 21)
        Me.cbGroupHalfFull.TabIndex = 9
        '
        'cbGroupFullback
        '
        Me.cbGroupFullback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupFullback.FormattingEnabled = True
        Me.cbGroupFullback.Location = New System.Drawing.Point(7, 262)
        Me.cbGroupFullback.Name = "cbGroupFullback"
        Me.cbGroupFullback.Size = New System.Drawing.Size(121, 21)
        Me.cbGroupFullback.TabIndex = 10
        '
        'cbGroupGoalie
        '
        Me.cbGroupGoalie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupGoalie.FormattingEnabled = True
        Me.cbGroupGoalie.Location = New System.Drawing.Point(7, 337)
        Me.cbGroupGoalie.Name = "cbGroupGoalie"
        Me.cbGroupGoalie.Size = New System.Drawing.Size(121, 21)
        Me.cbGroupGoalie.TabIndex = 11
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(25, 30)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 12
        Me.lblTeam.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(16, 53)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(46, 13)
        Me.lblSeason.TabIndex = 13
        Me.lblSeason.Text = "Season:"
        '
        'lblScheme
        '
        Me.lblScheme.AutoSize = True
        Me.lblScheme.Location = New System.Drawing.Point(325, 20)
        Me.lblScheme.Name = "lblScheme"
        Me.lblScheme.Size = New System.Drawing.Size(56, 13)
        Me.lblScheme.TabIndex = 14
        Me.lblScheme.Text = "Formation:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbGroupGoalie)
        Me.GroupBox2.Controls.Add(Me.cbGroupFullback)
        Me.GroupBox2.Controls.Add(Me.cbGroupHalfFull)
        Me.GroupBox2.Controls.Add(Me.cbGroupHalfback)
        Me.GroupBox2.Controls.Add(Me.cbGroupForward)
        Me.GroupBox2.Location = New System.Drawing.Point(597, 83)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(141, 409)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Position Groups"
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInstructions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInstructions.Location = New System.Drawing.Point(538, 14)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(209, 54)
        Me.lblInstructions.TabIndex = 16
        Me.lblInstructions.Text = "Add a position:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click a square with the left-mouse button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Remove a position:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click a square with the right-mouse button." & _
            ""
        '
        'frmAddScheme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 504)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.cbSchemes)
        Me.Controls.Add(Me.txtSchemeName)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblScheme)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.pnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddScheme"
        Me.Text = "Formations"
        Me.pnlBackground.ResumeLayout(False)
        Me.tblFieldGrid.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
    Friend WithEvents tblFieldGrid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents txtSchemeName As System.Windows.Forms.TextBox
    Friend WithEvents cbSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoShowExisting As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAddNew As System.Windows.Forms.RadioButton
    Friend WithEvents cbGroupForward As System.Windows.Forms.ComboBox
    Friend WithEvents cbGroupHalfback As System.Windows.Forms.ComboBox
    Friend WithEvents cbGroupHalfFull As System.Windows.Forms.ComboBox
    Friend WithEvents cbGroupFullback As System.Windows.Forms.ComboBox
    Friend WithEvents cbGroupGoalie As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblScheme As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
End Class
