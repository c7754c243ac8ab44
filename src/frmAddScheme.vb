' Lets the user define or edit a formation for a season by clicking cells of a field grid. A
' left-click names a position on one of the panels wired in SetupForm, and a right-click clears
' it. hashPositions, mapping block number to position name, is the single record of what is
' selected. Team, season and scheme combos cascade, and the chosen season supplies the player
' maximum that both clicking and saving check. Saving either inserts a new scheme or deletes and
' rewrites the positions of an existing one, giving each position the group chosen for its band of
' blocks, while existing schemes are read back into the table and painted onto the grid.
Imports System.Data.OleDb

Public Class frmAddScheme
    ''' <summary>
    ''' Replaced wholesale by GetPositionsForScheme and emptied when switching to add-new mode. Its
    ''' count is compared with the season maximum on every left-click and again on save.
    ''' </summary>
    Dim hashPositions As Hashtable 'hash table of selected positions for the scheme - key = block_num, value = position_name

    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    Private season As clsSeasons
    ''' <summary>
    ''' A value of -1 means no preset. FillComboBoxes applies these only when both are above zero,
    ''' and only reads them while the form loads.
    ''' </summary>
    Private iSeasonID As Integer = -1
    Private iTeamID As Integer = -1
    Private notify As clsNotify

#Region "Events"
    ''' <summary>
    ''' Setup components at form load time.
    ''' </summary>
    Private Sub frmAddScheme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The table must exist before ShowSchemeBox runs at the end of Load, since add-new
            ' mode clears it and show-existing mode refills it.
            hashPositions = New Hashtable()
            util = New clsUtilityLib()
            myutil = New clsLineupUtilLib()
            season = New clsSeasons()
            notify = New clsNotify()

            cbSchemes.Top = 34

            SetupForm()

            ' The combos are filled before ShowSchemeBox so that, in show-existing mode,
            ' GetPositionsForScheme finds a scheme already selected.
            FillComboBoxes()
            ShowSchemeBox()
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", errs.InsertError("frmAddScheme.frmAddScheme_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Set the MouseDown events for the positions the user clicks on in the Add Scheme form.
    ''' </summary>
    Private Sub SetupForm()
        Try
            ' Every panel shares one handler, which recovers the block number from the panel's own
            ' name. A new grid cell therefore needs only a matching PanelN/LabelN pair and a line
            ' here.
            AddHandler Panel1.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel2.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel3.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel4.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel5.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel6.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel7.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel8.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel9.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel10.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel11.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel12.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel13.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel14.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel15.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel16.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel17.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel18.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel19.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel20.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel21.MouseDown, AddressOf Panel_MouseDown
        Catch ex As Exception
            Throw New Exception("frmAddScheme.SetupForm->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fill the seasons combobox for the team selected when the given event occurs.
    ''' </summary>
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            ' The seasons list depends on the team; the schemes list depends in turn on the
            ' season, through the handler below.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmAddScheme.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fill the schemes combobox for the season selected when the given event occurs.
    ''' </summary>
    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            ' Loads the chosen season so that Max_Players_On_Field reflects it. Both the click
            ' limit in Panel_MouseDown and the count check in cmdSave_Click read this value.
            season.Season_ID = cbSeasons.SelectedValue
            season.GetSeasonForSeasonID()

            ' The grid is painted from the database only in show-existing mode, so it is wiped
            ' here before the scheme list changes. In add-new mode the user's unsaved layout stays
            ' on screen.
            If rdoShowExisting.Checked = True Then
                ClearPositionsOnGrid()
            End If
            myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmAddScheme.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Get the positions for the formation selected and display on the field grid.
    ''' </summary>
    Private Sub cbSchemes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSchemes.SelectedIndexChanged
        Try
            ' In add-new mode the scheme combo is hidden, and a change in its selection must not
            ' overwrite the layout being drawn.
            If rdoShowExisting.Checked = True Then
                GetPositionsForScheme()
            End If
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmAddScheme.cbSchemes_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Fill all the schemes for the selected season.
    ''' </summary>
    Private Sub FillComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

            ' Both presets must be positive. The team is set first: this raises
            ' cbTeams_SelectedIndexChanged, which refills cbSeasons for that team before the
            ' season value is matched against it.
            If iTeamID > 0 And iSeasonID > 0 Then
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If
            myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
            FillGroupsComboBoxes()
        Catch ex As Exception
            Throw New Exception("frmAddScheme.FillComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set the position label in the selected field position to visible and displays the position name 
    ''' on the form. Also sets the panel to change color to display what is positioned on the field.
    ''' </summary>
    ''' <param name="sender">The object that was clicked.</param>
    ''' <param name="e">The mouse pointer button that was clicked.</param>
    Private Sub Panel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            Dim lblPosition As New Label
            Dim iIndex As Integer
            Dim iTempIndex As Integer = 0
            Dim pnlTemp As New Panel
            Dim sPositionName As String = ""

            pnlTemp = sender
            ' The number is whatever follows the first lowercase l. For "Panel12", IndexOf gives
            ' 4, so iTempIndex is 5, and Right takes the last 7 - 5 = 2 characters, "12", which
            ' becomes the Integer key; the child label looked up is "Label12".
            iTempIndex = pnlTemp.Name.IndexOf("l") + 1
            iIndex = Strings.Right(pnlTemp.Name, pnlTemp.Name.Length - iTempIndex)
            lblPosition = pnlTemp.Controls.Item("Label" & iIndex)

            If e.Button = Windows.Forms.MouseButtons.Left Then ' activates the position on the grid
                ' Once the count reaches the season maximum, every left-click is refused, including
                ' one on a block already in the table.
                If hashPositions.Count < season.Max_Players_On_Field Then
                    ' An empty answer, including Cancel, leaves both the block and the table
                    ' unchanged.
                    sPositionName = InputBox("Position Name", "Name the Position")
                    If sPositionName <> "" Then
                        lblPosition.Visible = True
                        lblPosition.Text = sPositionName
                        pnlTemp.BackColor = Color.LightBlue

                        'add to hash table
                        If hashPositions.Contains(iIndex) = False Then
                            hashPositions.Add(iIndex, lblPosition.Text)
                        Else
                            hashPositions.Item(iIndex) = lblPosition.Text
                        End If
                    End If
                Else
                    notify.WarningNotification("You have reached the maximum number of players on the field (" & season.Max_Players_On_Field & ").", "Max Players Reached")
                End If

            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then 'deactivates the position on the grid
                ' Hashtable.Remove ignores a key that is not present, so right-clicking an unnamed
                ' cell leaves the table as it was.
                lblPosition.Visible = False
                pnlTemp.BackColor = Color.Transparent

                'remove from hash table
                hashPositions.Remove(iIndex)
            End If
        Catch ex As Exception
            Throw New Exception("frmAddScheme.Panel_MouseDown->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Add the scheme to the database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' A team with no season yet has nowhere to keep the formation.
            If cbSeasons.SelectedValue Is Nothing Then
                notify.WarningNotification("Please choose a season.", "Missing Data Values")
                Exit Sub
            End If
            Dim textenum As IDictionaryEnumerator
            Dim position As clsPositions
            Dim scheme As clsSchemes
            Dim iScheme_ID As Integer

            position = New clsPositions
            scheme = New clsSchemes

            ' The table must hold exactly the season maximum. Any smaller count falls through to
            ' the warning at the end, and nothing is written.
            If hashPositions.Count = season.Max_Players_On_Field Then
                'loop through hash table and add each selected position
                textenum = hashPositions.GetEnumerator()
                If rdoAddNew.Checked = True Then ' adding a new scheme
                    If txtSchemeName.Text.Trim = "" Then
                        notify.WarningNotification("Please enter a name for the formation!", "Missing Data Values")
                        Exit Sub
                    Else
                        'check if scheme name exists for this season ID
                        scheme.Season_ID = cbSeasons.SelectedValue
                        scheme.Scheme_Name = txtSchemeName.Text.Trim
                        ' Formation names must be unique within a season.
                        If scheme.SchemeNameExistsForSeason = True Then
                            notify.WarningNotification("Formation name already exists for this season. Please enter a different name.", "Missing Data Values")
                            Exit Sub
                        Else 'add the new scheme to the database
                            ' Scheme_ID is read back from the scheme object after AddScheme and
                            ' becomes the owner of every position written below. The combo is
                            ' refilled so that the new formation appears in the list.
                            scheme.AddScheme()
                            iScheme_ID = scheme.Scheme_ID
                            myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
                        End If
                    End If
                Else ' updating the existing scheme
                    ' An empty combo yields Nothing, which VB converts to 0, so the check below
                    ' also covers the case where no scheme is selected.
                    iScheme_ID = cbSchemes.SelectedValue
                    If iScheme_ID = 0 Then
                        notify.WarningNotification("No formation selected - can't save!", "Missing Data Values")
                        Exit Sub
                    End If
                    scheme.Scheme_ID = iScheme_ID
                    ' A formation already used to place players is never rewritten. Otherwise its
                    ' old positions are deleted first, so the loop below recreates the full set
                    ' rather than adding to it.
                    If scheme.ArePlayersPositionedInScheme = True Then
                        notify.WarningNotification("Can't update this formation! Players have been positioned using this formation.", "Can't Update")
                        Exit Sub
                    Else
                        position.Scheme_ID = iScheme_ID
                        position.DeletePositionsForScheme()
                    End If
                End If

                'add the positions for the scheme
                While textenum.MoveNext
                    position = New clsPositions
                    position.Scheme_ID = iScheme_ID
                    position.Block_Num = textenum.Key
                    position.Position_Name = textenum.Value
                    'get group ID
                    Select Case position.Block_Num
                        Case 1, 2, 3, 4, 5
                            position.Group_ID = cbGroupForward.SelectedValue
                        Case 6, 7, 8, 9, 10
                            position.Group_ID = cbGroupHalfback.SelectedValue
                        Case 11, 12, 13, 14, 15
                            position.Group_ID = cbGroupHalfFull.SelectedValue
                        Case 16, 17, 18, 19, 20
                            position.Group_ID = cbGroupFullback.SelectedValue
                        Case Else
                            position.Group_ID = cbGroupGoalie.SelectedValue
                    End Select
                    position.AddPosition()
                End While
                notify.SuccessNotification("Positions successfully added to the formation!", "Success")
            Else
                notify.WarningNotification("You have not defined all positions on the field! Should be " & season.Max_Players_On_Field & " players on the field.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Could not save formation.", errs.InsertError("frmAddScheme.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Display the name of the scheme or the scheme combobox based on taking a new name or an existing name.
    ''' </summary>
    Private Sub ShowSchemeBox()
        Try
            ' Exactly one of the name box and the scheme combo is visible, matching the radio
            ' choice.
            txtSchemeName.Visible = rdoAddNew.Checked
            cbSchemes.Visible = rdoShowExisting.Checked

            If rdoShowExisting.Checked = True Then
                GetPositionsForScheme()
            Else
                ClearPositionsOnGrid()
                ' CheckedChanged may fire before Load has created the table, hence the Nothing
                ' check.
                If hashPositions IsNot Nothing Then
                    hashPositions.Clear()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("frmAddScheme.ShowSchemeBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set the form to take a new scheme.
    ''' </summary>
    Private Sub rdoAddNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAddNew.CheckedChanged
        Try
            ' Both radio handlers just defer to ShowSchemeBox, which reads the radios' current
            ' Checked states rather than the sender.
            ShowSchemeBox()
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmAddScheme.rdoAddNew_CheckedChanged->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Set the form to show existing schemes.
    ''' </summary>
    Private Sub rdoShowExisting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoShowExisting.CheckedChanged
        Try
            ShowSchemeBox()
        Catch ex As Exception
            Dim errs As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmAddScheme.rdoShowExisting_CheckedChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region

#Region "Positions on Field"
    ''' <summary>
    ''' Get the positions for the selected formation.
    ''' </summary>
    Private Sub GetPositionsForScheme()
        Dim dt As DataTable
        Dim current As Integer
        Dim position As clsPositions

        Try
            position = New clsPositions
            dt = New DataTable

            ' The scheme to load comes from the combo's current selection.
            position.Scheme_ID = cbSchemes.SelectedValue
            dt = position.GetPositionsForScheme

            ' A fresh table discards any unsaved clicks. Hashtable.Add throws on a repeated key,
            ' so two rows with the same Block_Num would abort the load.
            hashPositions = New Hashtable
            For current = 0 To dt.Rows.Count - 1
                hashPositions.Add(util.DsIntField(dt, current, "Block_Num", 0), util.DsStrField(dt, current, "Position_Name", False, Nothing))
            Next

            DisplayPositionsOnGrid()

        Catch ex As Exception
            Throw New Exception("frmAddScheme.GetPositionsForScheme->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Display the positions for the selected scheme on the grid.
    ''' </summary>
    Private Sub DisplayPositionsOnGrid()
        Try
            Dim lblPosition As New Label
            Dim pnlFieldPos As New Panel
            Dim textenum As IDictionaryEnumerator
            Dim iIndex As Integer
            Dim position As New clsPositions

            ' Scheme_ID is set once, and each name lookup inside the loop reuses it.
            position.Scheme_ID = cbSchemes.SelectedValue
            ' The grid is cleared first, so blocks absent from this scheme lose any earlier
            ' highlight.
            ClearPositionsOnGrid()
            textenum = hashPositions.GetEnumerator
            While textenum.MoveNext
                iIndex = textenum.Key
                ' The panel is found by name within tblFieldGrid, and its label by name within
                ' that panel, matching the names Panel_MouseDown relies on.
                pnlFieldPos = tblFieldGrid.Controls.Item("Panel" & iIndex)
                lblPosition = pnlFieldPos.Controls.Item("Label" & iIndex)
                lblPosition.Visible = True
                lblPosition.Text = textenum.Value
                pnlFieldPos.BackColor = Color.LightBlue

                'set the group ID for this position
                position.Position_Name = textenum.Value
                ' The group is looked up by scheme and position name, not by block number.
                position.GetPositionForSchemeAndName()
                ' There is one combo per band, so each position in a band overwrites it, and the
                ' value left is from whichever position the enumeration reaches last. Saving then
                ' writes that single group back to the whole band.
                Select Case iIndex
                    Case 1, 2, 3, 4, 5
                        cbGroupForward.SelectedValue = position.Group_ID
                    Case 6, 7, 8, 9, 10
                        cbGroupHalfback.SelectedValue = position.Group_ID
                    Case 11, 12, 13, 14, 15
                        cbGroupHalfFull.SelectedValue = position.Group_ID
                    Case 16, 17, 18, 19, 20
                        cbGroupFullback.SelectedValue = position.Group_ID
                    Case Else
                        cbGroupGoalie.SelectedValue = position.Group_ID
                End Select
            End While
        Catch ex As Exception
            Throw New Exception("frmAddScheme.DisplayPositionsOnGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clear all positions on the grid. Set the color of the panels to transparent, 
    ''' the texts to invisible and the text value to the text name.
    ''' </summary>
    Private Sub ClearPositionsOnGrid()
        Try
            Dim ctrlTableLayout, ctrlLabel As New Control
            Dim pnlGrid As New Panel
            Dim lblPosition As New Label

            For Each ctrlTableLayout In tblFieldGrid.Controls
                ' Types are compared exactly, so only controls whose runtime type is Panel or
                ' Label are reset, not subclasses. The throwaway pnlGrid and lblPosition exist
                ' only to supply those types.
                If ctrlTableLayout.GetType.Equals(pnlGrid.GetType) Then
                    ctrlTableLayout.BackColor = Color.Transparent
                    For Each ctrlLabel In ctrlTableLayout.Controls
                        If ctrlLabel.GetType.Equals(lblPosition.GetType) Then
                            ' While hidden, a label's text is reset to its own name, such as
                            ' "Label7".
                            ctrlLabel.Text = ctrlLabel.Name
                            ctrlLabel.Visible = False
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Throw New Exception("frmAddScheme.ClearPositionsOnGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fill the default group combo for each position group.
    ''' </summary>
    Private Sub FillGroupsComboBoxes()
        Dim groups As clsGroups
        Dim dt As DataTable

        Try
            groups = New clsGroups
            dt = New DataTable

            dt = groups.GetGroups(True)

            'set the settings for each combo box
            cbGroupForward.DisplayMember = "Group_Name"
            cbGroupForward.ValueMember = "Group_ID"
            ' Each combo binds to its own copy. Combos bound to one shared DataTable on a form
            ' share a currency position, so picking a group in one would move all five.
            cbGroupForward.DataSource = dt.Copy
            ' The default indices 0, 1, 2, 2 and 3 assume at least four groups. With fewer rows,
            ' setting SelectedIndex throws, and the form load fails.
            cbGroupForward.SelectedIndex = 0

            cbGroupHalfback.DisplayMember = "Group_Name"
            cbGroupHalfback.ValueMember = "Group_ID"
            cbGroupHalfback.DataSource = dt.Copy
            cbGroupHalfback.SelectedIndex = 1

            cbGroupHalfFull.DisplayMember = "Group_Name"
            cbGroupHalfFull.ValueMember = "Group_ID"
            cbGroupHalfFull.DataSource = dt.Copy
            cbGroupHalfFull.SelectedIndex = 2

            cbGroupFullback.DisplayMember = "Group_Name"
            cbGroupFullback.ValueMember = "Group_ID"
            cbGroupFullback.DataSource = dt.Copy
            cbGroupFullback.SelectedIndex = 2

            cbGroupGoalie.DisplayMember = "Group_Name"
            cbGroupGoalie.ValueMember = "Group_ID"
            cbGroupGoalie.DataSource = dt.Copy
            cbGroupGoalie.SelectedIndex = 3

        Catch ex As Exception
            Throw New Exception("frmAddScheme.FillGroupsComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' These presets are write-only and are read only by FillComboBoxes during Load, so they take
    ''' effect only if set before the form is shown. Values of zero or less are ignored.
    ''' </summary>
    Public WriteOnly Property Season_ID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

#End Region

End Class
