''' <summary>
''' Lets the user add a new group from a text box and rename existing groups in a grid, saving each
''' through a clsGroups object. Load creates the shared group, util and notify helpers and builds a
''' two-column grid. The other handlers rely on those helpers, so Load must run first. Switching
''' tabs refills the grid from GetGroups, and the update button walks the grid, sending each named
''' row's hidden ID and name to UpdateGroup. Private methods rethrow errors with their name
''' prefixed, and the event handlers log that chain through clsErrorHandler and show the result with
''' clsNotify.
''' </summary>
Public Class frmAddGroup
    Dim group As clsGroups
    Dim util As clsUtilityLib
    Dim notify As clsNotify

#Region " Form Events "
    Private Sub frmAddGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.group = New clsGroups
            Me.util = New clsUtilityLib
            Me.notify = New clsNotify
            SetupDataGridView()
        Catch ex As Exception
            Dim errorhandler As New clsErrorHandler
            ' The prefixed message is logged by InsertError, and its return value becomes the
            ' second argument of the error notification.
            notify.ErrorNotification("Could not load form.", errorhandler.InsertError("frmAddGroup.frmAddGroup_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
#End Region

#Region "Private Methods"
    Private Sub SetupDataGridView()
        Try
            'Set up the control's appearance
            With dgvGroups.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvGroups.Font, FontStyle.Bold)
            End With
            With Me.dgvGroups
                ' With EditOnEnter, a name cell can be typed into as soon as it is selected, and
                ' those edits are what cmdUpdateGroups_Click reads back.
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvGroups"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                Dim groupID As New DataGridViewTextBoxColumn
                groupID.HeaderText = "Group_ID"
                groupID.Name = "Group_ID"
                ' The ID column stays hidden but still holds each row's key, so an update can pair
                ' an edited name with the right group.
                groupID.Visible = False
                dgvGroups.Columns.Add(groupID)

                Dim groupName As New DataGridViewTextBoxColumn
                groupName.HeaderText = "Group Name"
                groupName.Name = "Group_Name"
                dgvGroups.Columns.Add(groupName)

                'Orient
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            ' No message is shown here; the calling Load handler catches this exception and
            ' reports it.
            Throw New Exception("frmAddGroup.SetupDataGridView->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region " Add Group Page "
    Private Sub cmdAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddGroup.Click
        Try
            ' Because of Trim, a name made only of spaces gets the warning. A fresh clsGroups is
            ' built for each add, so nothing from an earlier add or update carries over.
            If Me.txtGroupName.Text.Trim <> "" Then
                'instantiate the group object
                Me.group = New clsGroups

                'set the object's properties from form values
                Me.group.Group_Name = Me.txtGroupName.Text.Trim

                'pass the object to the business object's AddGroup method
                Me.group.AddGroup()

                'notify the user of successful insertion
                notify.SuccessNotification("Group Successfully Added", "Success")
            Else
                ' Nothing is saved on this path, and the text box keeps its contents.
                notify.WarningNotification("Please enter a Group Name.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim errorhandler As New clsErrorHandler
            notify.ErrorNotification("Could not add group.", errorhandler.InsertError("frmAddGroup.cmdAddGroup_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
#End Region

#Region " Update Groups Page "
    Private Sub cmdUpdateGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateGroups.Click
        Try
            ' Rows whose name shows as empty are skipped, so blank rows never reach UpdateGroup;
            ' every other row is sent, whether or not it was edited.
            For i As Integer = 0 To dgvGroups.Rows.Count - 1
                If dgvGroups.Rows(i).Cells("Group_Name").FormattedValue <> "" Then
                    'Instantiate the group object
                    Me.group = New clsGroups

                    'set object's properties from form values
                    Me.group.Group_ID = CInt(dgvGroups.Rows(i).Cells("Group_ID").FormattedValue)
                    Me.group.Group_Name = CStr(dgvGroups.Rows(i).Cells("Group_Name").FormattedValue)

                    'pass the object to the business object's UpdateGroup method
                    Me.group.UpdateGroup()
                End If
            Next

            'Notify the user of successful update
            notify.SuccessNotification("Groups successfully updated!", "Success")
        Catch ex As Exception
            ' If one row fails, the rows before it have already been saved and the rest are not
            ' attempted.
            Dim errorhandler As New clsErrorHandler
            notify.ErrorNotification("Could not update group.", errorhandler.InsertError("frmAddGroup.cmdUpdateGroups_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each tab change reloads the grid from the data source, so groups added on the add page
    ''' appear when the update page is shown.
    ''' </summary>
    Private Sub tabctrlGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabctrlGroups.SelectedIndexChanged
        Try
            FillDataGridView()
        Catch ex As Exception
            Dim errorhandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errorhandler.InsertError("frmAddGroup.tabctrlGroups_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub FillDataGridView()
        Try
            Dim dt As DataTable
            ' The tab change fires on every visit to the page, so the grid is cleared first.
            ' Without this, rows would be added twice, and Rows(i) below would no longer line up
            ' with dt row i.
            Me.dgvGroups.Rows.Clear()
            ' GetGroups is called on whatever clsGroups instance Me.group holds at the time, which
            ' is the one from Load or from the last add or update.
            dt = Me.group.GetGroups(True)
            For i As Integer = 0 To dt.Rows.Count - 1
                Me.dgvGroups.Rows.Add()
                ' Grid row i is filled from table row i through the util field readers, with 0
                ' passed for the ID and Nothing for the name.
                Me.dgvGroups.Rows(i).Cells("Group_ID").Value = Me.util.DsIntField(dt, i, "Group_ID", 0)
                Me.dgvGroups.Rows(i).Cells("Group_Name").Value = Me.util.DsStrField(dt, i, "Group_Name", False, Nothing)
            Next
            ' RefreshEdit reloads the current cell's displayed value, so a cell left in edit mode
            ' shows the reloaded data rather than stale text.
            Me.dgvGroups.RefreshEdit()
        Catch ex As Exception
            ' Each level adds its own name, so the logged message reads like
            ' "frmAddGroup.tabctrlGroups_SelectedIndexChanged->frmAddGroup.FillDataGridView->" followed by the
            ' original text.
            Throw New Exception("frmAddGroup.FillDataGridView->" & ex.Message, ex)
        End Try
    End Sub

#End Region

End Class
