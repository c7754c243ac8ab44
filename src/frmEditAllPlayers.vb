''' <summary>
''' Shows every player in one editable grid and writes the edited rows back. On load, the grid
''' columns are built first, then rows are filled from the player table. Columns, cells and the save
''' loop are all tied together by the column Name strings. Saving reads each row back into a fresh
''' player object and updates only rows that carry a stored positive Player_ID. It then reports how
''' many rows were updated and reloads the grid from the store. Errors in the load and save handlers
''' are logged and shown to the user. Errors in the helper methods are rethrown with their method
''' path prefixed.
''' </summary>
Public Class frmEditAllPlayers
    ''' <summary>
    ''' Load's instance supplies GetAllPlayers. cmdSave replaces it with a new object for each saved
    ''' row, so after a save this field holds the last saved row's object.
    ''' </summary>
    Private player As clsPlayers
    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    Private notify As clsNotify

    Private Sub frmEditAllPlayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            player = New clsPlayers()
            util = New clsUtilityLib()
            myutil = New clsLineupUtilLib()
            notify = New clsNotify

            ' Must run before FillPlayerDataGrid, because filling and saving look cells up by the
            ' column Names created here. It adds new columns on every call, so it runs only once,
            ' from Load.
            SetupPlayersDataGrid()
            FillPlayerDataGrid()
        Catch ex As Exception
            Dim errHand As New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmEditAllPlayers.frmEditAllPlayers_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub SetupPlayersDataGrid()
        Try
            ' set cell style for header row
            With dgvPlayers.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvPlayers.Font, FontStyle.Bold)
            End With

            With dgvPlayers
                ' Clicking a cell starts editing at once, so there is usually a live editing
                ' control; FillPlayerDataGrid calls RefreshEdit for that reason.
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvPlayers"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' set up columns
                Dim colId As New DataGridViewTextBoxColumn
                colId.HeaderText = "Player_ID"
                colId.Name = "Player_ID"
                colId.Visible = False
                dgvPlayers.Columns.Add(colId)

                Dim colPlayerName As New DataGridViewTextBoxColumn
                colPlayerName.HeaderText = "Display Name"
                colPlayerName.Name = "Player_Name"
                colPlayerName.Width = 110
                dgvPlayers.Columns.Add(colPlayerName)

                Dim colPlayerFName As New DataGridViewTextBoxColumn
                colPlayerFName.HeaderText = "First Name"
                colPlayerFName.Name = "Player_First_Name"
                colPlayerFName.Width = 90
                dgvPlayers.Columns.Add(colPlayerFName)

                Dim colPlayerLName As New DataGridViewTextBoxColumn
                colPlayerLName.HeaderText = "Last Name"
                colPlayerLName.Name = "Player_Last_Name"
                colPlayerLName.Width = 90
                dgvPlayers.Columns.Add(colPlayerLName)

                Dim colParents As New DataGridViewTextBoxColumn
                colParents.HeaderText = "Parents"
                colParents.Name = "Parents"
                colParents.Width = 90
                dgvPlayers.Columns.Add(colParents)

                Dim colAddress As New DataGridViewTextBoxColumn
                colAddress.HeaderText = "Address"
                colAddress.Name = "Address"
                dgvPlayers.Columns.Add(colAddress)

                Dim colPhone As New DataGridViewTextBoxColumn
                colPhone.HeaderText = "Phone"
                colPhone.Name = "Phone"
                colPhone.Width = 90
                dgvPlayers.Columns.Add(colPhone)

                Dim colEmail As New DataGridViewTextBoxColumn
                colEmail.HeaderText = "Email"
                colEmail.Name = "Email"
                dgvPlayers.Columns.Add(colEmail)

                Dim colComments As New DataGridViewTextBoxColumn
                colComments.HeaderText = "Comments"
                colComments.Name = "Player_Comments"
                dgvPlayers.Columns.Add(colComments)

                Dim colActive As New DataGridViewCheckBoxColumn
                colActive.HeaderText = "Active"
                colActive.Name = "Is_Active"
                colActive.Width = 50
                dgvPlayers.Columns.Add(colActive)

                ' go to full row selection in grid
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False

                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.SetupPlayersDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub FillPlayerDataGrid()
        Try
            Dim dt As New DataTable()
            ' Clearing first keeps a reload after saving from duplicating rows. Because no data
            ' rows are left, the row added on pass i sits at index i, which the Rows(i) lookups
            ' below rely on.
            dgvPlayers.Rows.Clear()

            dt = player.GetAllPlayers(False, False)
            For i As Integer = 0 To dt.Rows.Count - 1
                dgvPlayers.Rows.Add()
                dgvPlayers.Rows(i).Cells("Player_ID").Value = util.DsIntField(dt, i, "Player_ID", 0)
                dgvPlayers.Rows(i).Cells("Player_Name").Value = util.DsStrField(dt, i, "Player_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_First_Name").Value = util.DsStrField(dt, i, "Player_First_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Last_Name").Value = util.DsStrField(dt, i, "Player_Last_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Parents").Value = util.DsStrField(dt, i, "Parents", False, Nothing)
                dgvPlayers.Rows(i).Cells("Address").Value = util.DsStrField(dt, i, "Address", False, Nothing)
                dgvPlayers.Rows(i).Cells("Phone").Value = util.DsStrField(dt, i, "Phone", False, Nothing)
                dgvPlayers.Rows(i).Cells("Email").Value = util.DsStrField(dt, i, "Email", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Comments").Value = util.DsStrField(dt, i, "Player_Comments", False, Nothing)
                ' The integer flag, defaulting to 0 when absent, is formatted as a string and
                ' passed to BoolToString with "True"/"False" choices. CBool of the returned text
                ' gives the Boolean the checkbox column holds.
                dgvPlayers.Rows(i).Cells("Is_Active").Value = CBool(util.BoolToString(CStr(util.DsIntField(dt, i, "Is_Active", 0)), "True", "False"))
            Next
            ' With EditOnEnter the current cell may already be in edit mode. RefreshEdit makes its
            ' editing control show the freshly loaded value instead of the previous one.
            dgvPlayers.RefreshEdit()
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.FillPlayerDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub frmEditAllPlayers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Resize errors are swallowed on purpose here, because this event fires repeatedly while
        ' the form is dragged and a message box would interrupt it.
        Try
            ResizeGrid()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' The panel keeps 30 pixels of horizontal margin and 50 below, and the docked grid
            ' fills it. For a 800x600 form with the panel at Top 40, the panel becomes 770 wide
            ' and 510 high.
            pnlPlayers.Width = Me.Width - 30
            pnlPlayers.Height = (Me.Height - pnlPlayers.Top) - 50
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim rowCount As Integer = 0
            For Each row As DataGridViewRow In dgvPlayers.Rows
                ' Rows with a blank display name are skipped entirely, which also passes over the
                ' empty row a grid can show for new entries.
                If row.Cells("Player_Name").FormattedValue.ToString() <> "" Then
                    player = New clsPlayers
                    player.Player_Name = row.Cells("Player_Name").FormattedValue.ToString()
                    player.Player_First_Name = row.Cells("Player_First_Name").FormattedValue.ToString()
                    player.Player_Last_Name = row.Cells("Player_Last_Name").FormattedValue.ToString()
                    player.Parents = row.Cells("Parents").FormattedValue.ToString()
                    player.Address = row.Cells("Address").FormattedValue.ToString()
                    player.Phone = row.Cells("Phone").FormattedValue.ToString()
                    player.Email = row.Cells("Email").FormattedValue.ToString()
                    player.Player_Comments = row.Cells("Player_Comments").FormattedValue.ToString()
                    player.Is_Active = CBool(row.Cells("Is_Active").FormattedValue)

                    ' Only existing records are updated; a new row typed into the grid has no ID
                    ' and is neither inserted nor counted. For example, "12" passes both checks,
                    ' becomes 12 and is updated. An empty or "0" value is skipped, and the
                    ' non-empty test runs first so CDbl never sees "".
                    If row.Cells("Player_ID").FormattedValue.ToString() <> "" AndAlso CDbl(row.Cells("Player_ID").FormattedValue.ToString()) > 0 Then
                        player.Player_ID = CInt(row.Cells("Player_ID").FormattedValue.ToString())
                        player.UpdatePlayer()
                        rowCount += 1
                    End If
                End If
            Next
            ' The count covers only rows actually sent to UpdatePlayer, not every visible row.
            notify.SuccessNotification("Successfully updated " & rowCount & " players.", "Success")

            ' reload the grid
            FillPlayerDataGrid()
        Catch ex As Exception
            Dim errHand As New clsErrorHandler()
            notify.ErrorNotification("Could not update players.", errHand.InsertError("frmEditAllPlayers.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
