' Lets a user pick a team and season, see that season's players in a read-only grid, and add,
' edit, attach or detach players, with printing and an e-mail list export. Choosing a team refills
' the season list, and choosing a season clears the detail text boxes and reloads the grid through
' the shared clsPlayers object. That object's Season_ID and Player_ID are set again before each
' call that relies on them. Entering a grid row loads that player into the text boxes, and Save
' writes the boxes back through the same object: it adds a player when txtPlayerID is empty and
' updates one otherwise. A caller can preselect a team and season through the write-only
' properties before the form loads, then read Player_Saved to learn whether anything was written.
Imports System.Data.OleDb


Public Class frmAddPlayers

    'classes
    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    Private notify As clsNotify
    ''' <summary>
    ''' One clsPlayers instance is shared by every handler; its Season_ID and Player_ID act as
    ''' parameters for its data calls, so each handler sets them just before calling.
    ''' </summary>
    Private player As clsPlayers

    'private member variables 
    Private dtblPlayers As DataTable
    ''' <summary>
    ''' Team and season to preselect, set through Team_ID and Season_ID before the form loads; -1
    ''' means none, and LoadComboBoxes applies them only when both are above zero.
    ''' </summary>
    Private iSeasonID As Int32 = -1
    Private iTeamID As Int32 = -1
    ''' <summary>
    ''' Becomes True on a save, an add to the team or a confirmed removal, and nothing in this form
    ''' sets it back to False; callers read it through Player_Saved.
    ''' </summary>
    Private bPlayerSaved As Boolean = False
    ''' <summary>The grid row the next printed page starts with; 0 when a print starts.</summary>
    Private iPrintRow As Int32 = 0

    ''' <summary>
    ''' The helper objects are created first because the grid setup and combo fills use them; the
    ''' grid columns must exist before LoadComboBoxes, since a season selection fills the grid by
    ''' column name.
    ''' </summary>
    Private Sub frmAddPlayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            notify = New clsNotify
            player = New clsPlayers

            SetupPlayersDataGrid()

            'fill combo boxes
            LoadComboBoxes()

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            ' Event handlers end the error chain: the prefixed message is logged through
            ' clsErrorHandler and shown to the user, and no exception leaves the handler.
            notify.ErrorNotification("Could not load form.", oError.InsertError("frmAddPlayers.frmAddPlayers_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' cbPlayers is filled with every player, with no team or season limit, and it is the source
    ''' for cmdAddToTeam_Click.
    ''' </summary>
    Private Sub LoadComboBoxes()
        Try

            'format combo boxes
            myutil.FillPlayersComboBox(cbPlayers, clsLineupUtilLib.LimitPlayerResults.LimitByNothing, -1, -1, True, True)
            myutil.FillTeamsComboBox(cbTeams)


            'set the correct selected index (comes from team|season page)
            If iTeamID > 0 And iSeasonID > 0 Then
                ' The team is set before the season because changing the team raises
                ' cbTeams_SelectedIndexChanged, which refills cbSeasons for that team; a season
                ' set first would be lost when the list is refilled.
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If

        Catch ex As Exception
            ' Helpers rethrow with their name prefixed and the original as the inner exception, so
            ' the logged text shows the call path, e.g.
            ' frmAddPlayers.frmAddPlayers_Load->frmAddPlayers.LoadComboBoxes->followed by the
            ' first message.
            Throw New Exception("frmAddPlayers.LoadComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try

            ' Refills the season list for the newly chosen team; a resulting season change then
            ' clears the text boxes and reloads the grid through cbSeasons_SelectedIndexChanged.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not make selection.", oError.InsertError("frmAddPlayers.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try

            ' The boxes are cleared first so a player from the previous season is not left
            ' showing, since a filled txtPlayerID would make the next Save update that player
            ' instead of adding one.
            ClearPlayerInfo()
            player.Season_ID = cbSeasons.SelectedValue
            FillPlayerDataGrid()

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not make selection.", oError.InsertError("frmAddPlayers.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the nine columns in a fixed order: hidden Player_ID at index 0, then display name,
    ''' first name, last name, parents, address, phone, email and comments at 1 to 8.
    ''' PrintDocument1_PrintPage reads cells by these indexes, while the other code uses the names,
    ''' so any reordering must be matched in the print code.
    ''' </summary>
    Private Sub SetupPlayersDataGrid()
        Try
            With dgvPlayers
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                .ColumnHeadersDefaultCellStyle.Font = _
                   New Font(.Font, FontStyle.Bold)
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvPlayers"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = True
                ' Read-only and without the new-row placeholder, so every row is a loaded player
                ' and all edits go through the text boxes.
                .ReadOnly = True
                .AllowUserToAddRows = False

                'header
                Dim player_idColumn As DataGridViewTextBoxColumn
                player_idColumn = New DataGridViewTextBoxColumn
                player_idColumn.HeaderText = "Player_ID"
                player_idColumn.Name = "Player_ID"
                player_idColumn.Visible = False
                dgvPlayers.Columns.Add(player_idColumn)

                Dim player_nameColumn As DataGridViewTextBoxColumn
                player_nameColumn = New DataGridViewTextBoxColumn
                player_nameColumn.HeaderText = "Display Name"
                player_nameColumn.Name = "Player_Name"
                player_nameColumn.Width = 110
                dgvPlayers.Columns.Add(player_nameColumn)

                Dim player_firstColumn As DataGridViewTextBoxColumn
                player_firstColumn = New DataGridViewTextBoxColumn
                player_firstColumn.HeaderText = "First Name"
                player_firstColumn.Name = "Player_First_Name"
                player_firstColumn.Width = 90
                dgvPlayers.Columns.Add(player_firstColumn)

                Dim player_lastColumn As DataGridViewTextBoxColumn
                player_lastColumn = New DataGridViewTextBoxColumn
                player_lastColumn.HeaderText = "Last Name"
                player_lastColumn.Name = "Player_Last_Name"
                player_lastColumn.Width = 90
                dgvPlayers.Columns.Add(player_lastColumn)

                Dim parentsColumn As DataGridViewTextBoxColumn
                parentsColumn = New DataGridViewTextBoxColumn
                parentsColumn.HeaderText = "Parents"
                parentsColumn.Name = "Parents"
                parentsColumn.Width = 90
                dgvPlayers.Columns.Add(parentsColumn)

                Dim addressColumn As DataGridViewTextBoxColumn
                addressColumn = New DataGridViewTextBoxColumn
                addressColumn.HeaderText = "Address"
                addressColumn.Name = "Address"
                dgvPlayers.Columns.Add(addressColumn)

                Dim phoneColumn As DataGridViewTextBoxColumn
                phoneColumn = New DataGridViewTextBoxColumn
                phoneColumn.HeaderText = "Phone"
                phoneColumn.Name = "Phone"
                phoneColumn.Width = 90
                dgvPlayers.Columns.Add(phoneColumn)

                Dim EmailColumn As DataGridViewTextBoxColumn
                EmailColumn = New DataGridViewTextBoxColumn
                EmailColumn.HeaderText = "Email"
                EmailColumn.Name = "Email"
                dgvPlayers.Columns.Add(EmailColumn)

                Dim commentsColumn As DataGridViewTextBoxColumn
                commentsColumn = New DataGridViewTextBoxColumn
                commentsColumn.HeaderText = "Comments"
                commentsColumn.Name = "Player_Comments"
                dgvPlayers.Columns.Add(commentsColumn)

                ' Whole-row, single selection makes SelectedRows(0) in cmdRemoveFromTeam_Click the
                ' one chosen player.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                ' Fill docking makes the grid take its container's size, which overrides the
                ' Location and Size set above.
                .Dock = DockStyle.Fill

            End With

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.SetupPlayersDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub FillPlayerDataGrid()
        Try

            Dim oDataTable As New DataTable
            Dim i As Int32

            ' The rows are rebuilt from the database on every call, so the grid shows the result
            ' of the latest save, add or removal.
            dgvPlayers.Rows.Clear()

            player.Season_ID = cbSeasons.SelectedValue
            oDataTable = player.GetPlayersForSeasonID(False)

            For i = 0 To oDataTable.Rows.Count - 1
                ' The grid was just cleared and has no placeholder row, so the row added here has
                ' index i.
                dgvPlayers.Rows.Add()
                dgvPlayers.Rows(i).Cells("Player_ID").Value = util.DsIntField(oDataTable, i, "Player_ID", 0)
                dgvPlayers.Rows(i).Cells("Player_Name").Value = util.DsStrField(oDataTable, i, "Player_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_First_Name").Value = util.DsStrField(oDataTable, i, "Player_First_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Last_Name").Value = util.DsStrField(oDataTable, i, "Player_Last_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Parents").Value = util.DsStrField(oDataTable, i, "Parents", False, Nothing)
                dgvPlayers.Rows(i).Cells("Address").Value = util.DsStrField(oDataTable, i, "Address", False, Nothing)
                dgvPlayers.Rows(i).Cells("Phone").Value = util.DsStrField(oDataTable, i, "Phone", False, Nothing)
                dgvPlayers.Rows(i).Cells("Email").Value = util.DsStrField(oDataTable, i, "Email", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Comments").Value = util.DsStrField(oDataTable, i, "Player_Comments", False, Nothing)
            Next i


        Catch ex As Exception
            Throw New Exception("frmAddPlayers.FillPlayerDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgvPlayers_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlayers.RowEnter
        Try
            Dim iPlayerID As Int32 = -1

            ' A row whose Player_ID cell has no value maps to -1 and loads nothing; both IIf
            ' branches are evaluated, and both only read the cell.
            iPlayerID = IIf(dgvPlayers.Rows(e.RowIndex).Cells("Player_ID").Value IsNot Nothing, dgvPlayers.Rows(e.RowIndex).Cells("Player_ID").Value, -1)

            If iPlayerID > -1 Then
                GetPlayerInfo(iPlayerID)
                ' The button text only shows update mode; cmdSave_Click chooses between add and
                ' update from txtPlayerID, not from this text.
                cmdSave.Text = "Save"
            End If

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not make selection.", oError.InsertError("frmAddPlayers.dgvPlayers_RowEnter->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetPlayerInfo(ByVal iPlayerID As Int32)
        Try
            ' Setting Player_ID and calling GetPlayerForID fills the shared object, whose
            ' properties are then copied into the boxes; the ID landing in txtPlayerID is what
            ' later makes Save update rather than add.
            player.Player_ID = iPlayerID
            player.GetPlayerForID()

            txtPlayerID.Text = player.Player_ID
            txtPlayerName.Text = player.Player_Name
            txtPlayerFirstName.Text = player.Player_First_Name
            txtPlayerLastName.Text = player.Player_Last_Name
            txtPlayerAddress.Text = player.Address
            txtPlayerPhone.Text = player.Phone
            txtPlayerComments.Text = player.Player_Comments
            txtPlayerEmail.Text = player.Email
            txtPlayerParents.Text = player.Parents

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.GetPlayerInfo->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying txtPlayerID is the step that matters: with it blank, the next Save adds a new
    ''' player.
    ''' </summary>
    Private Sub ClearPlayerInfo()
        Try
            txtPlayerID.Text = ""
            txtPlayerName.Text = ""
            txtPlayerFirstName.Text = ""
            txtPlayerLastName.Text = ""
            txtPlayerAddress.Text = ""
            txtPlayerPhone.Text = ""
            txtPlayerComments.Text = ""
            txtPlayerEmail.Text = ""
            txtPlayerParents.Text = ""

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.ClearPlayerInfo->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddNew.Click
        Try
            cmdSave.Text = "Add Player"
            ClearPlayerInfo()
        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not make selection.", oError.InsertError("frmAddPlayers.cmdAddNew_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            ' The flag is set before the write is attempted.
            bPlayerSaved = True
            ' Copies the selected season and every text box into the shared object, including a
            ' Player_ID of -1 when the box is empty, before either branch runs.
            FillPlayerClass()

            If txtPlayerID.Text = "" Then
                'add a new player, active whatever the player shown before was
                player.Is_Active = True
                ' AddPlayer runs before AddPlayerToSeason, so the season link is made for the
                ' player just added and the season chosen in cbSeasons.
                player.AddPlayer()
                player.AddPlayerToSeason()
                ' The new player is now the one being edited, so a second save updates them.
                txtPlayerID.Text = player.Player_ID
            Else
                'update the player record
                player.UpdatePlayer()
            End If


            ' Reloads the grid so added or renamed players appear.
            FillPlayerDataGrid()

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not save player.", oError.InsertError("frmAddPlayers.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub FillPlayerClass()
        Try
            ' The season is read from the combo box at save time, so a new player joins whichever
            ' season is selected now.
            player.Season_ID = cbSeasons.SelectedValue

            ' -1 marks a player with no ID yet. txtPlayerID is only filled from a loaded or just
            ' added player, so it holds a whole number or nothing.
            player.Player_ID = IIf(txtPlayerID.Text <> "", txtPlayerID.Text, -1)
            player.Player_Name = txtPlayerName.Text
            player.Player_First_Name = txtPlayerFirstName.Text
            player.Player_Last_Name = txtPlayerLastName.Text
            player.Phone = txtPlayerPhone.Text
            player.Email = txtPlayerEmail.Text
            player.Address = txtPlayerAddress.Text
            player.Parents = txtPlayerParents.Text
            player.Player_Comments = txtPlayerComments.Text

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.FillPlayerClass->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdRemoveFromTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveFromTeam.Click
        Try

            'before removing, ensure that they don't have any goals for this season
            'ALSO make sure they don't have any results assigned to the fields
            Dim oGoals As New clsGoals
            Dim oResultFields As New clsResultFields
            Dim oFieldResults As New clsFieldResults
            Dim oFields As DataTable

            'loop variables
            Dim i As Int32
            Dim iResultFieldCount As Int32 = 0

            'working variables
            Dim iGoalCount As Int32 = 0
            Dim sPlayerError As String = ""
            Dim bCanDelete As Boolean = True
            Dim sPlayerName As String

            If dgvPlayers.SelectedRows.Count > 0 Then
                'get the name of the player before we lose the selected row
                Dim iPlayerID As Int32 = dgvPlayers.SelectedRows(0).Cells("Player_ID").Value.ToString
                sPlayerName = dgvPlayers.SelectedRows(0).Cells("Player_Name").Value.ToString

                'see if there are any goals
                oGoals.Season_ID = cbSeasons.SelectedValue
                oGoals.Player_ID = iPlayerID
                iGoalCount = oGoals.GetGoalCountForSeasonIDAndPlayerID()

                'check if there are any goals
                If iGoalCount > 0 Then
                    bCanDelete = False
                    sPlayerError = sPlayerError & vbCrLf & iGoalCount & " Goals"
                End If

                'check results assigned to fields
                oFields = oResultFields.GetResultFields(True, False)

                oFieldResults.Season_ID = cbSeasons.SelectedValue
                oFieldResults.Player_ID = iPlayerID

                ' Every field from GetResultFields is checked with the same season and player, and
                ' each non-zero count adds a line, so the warning lists all blockers and not just
                ' the first.
                For i = 0 To oFields.Rows.Count - 1
                    oFieldResults.Field_ID = util.DsIntField(oFields, i, "Field_ID", 0)
                    iResultFieldCount = oFieldResults.GetResultCountForSeasonPlayerAndFieldID()

                    If iResultFieldCount > 0 Then
                        bCanDelete = False
                        sPlayerError = sPlayerError & vbCrLf & iResultFieldCount & " " & util.DsStrField(oFields, i, "Field_Name", False, Nothing)
                    End If
                Next

                'check for total false
                If bCanDelete = False Then
                    sPlayerError = sPlayerName & " cannot be removed from team. The following results prevent deletion." & sPlayerError
                    notify.WarningNotification(sPlayerError, "Cannot Remove")
                    ' Returns before the question is asked, so nothing is removed while any
                    ' blocker remains.
                    Exit Sub
                End If

                'continue if they want to
                If notify.QuestionNotification("Remove " & sPlayerName & " from team?", "Continue?") Then
                    player.Player_ID = iPlayerID
                    player.Season_ID = cbSeasons.SelectedValue
                    player.RemovePlayerFromSeason()

                    ' Reloads from the database so the removed player disappears from the grid.
                    FillPlayerDataGrid()
                    bPlayerSaved = True
                End If

            Else
                notify.WarningNotification("Please select a player for removal.", "Missing Data Values")
            End If

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not remove player from team.", oError.InsertError("frmAddPlayers.cmdRemoveFromTeam_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdAddToTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToTeam.Click
        Try

            'check if the player is on the team this season
            player.Player_ID = cbPlayers.SelectedValue
            player.Season_ID = cbSeasons.SelectedValue

            If player.IsPlayerOnTeamThisSeason = False Then

                bPlayerSaved = True

                player.AddPlayerToSeason()
                FillPlayerDataGrid()

            Else
                notify.WarningNotification("Player is already on the team.", "Player on Team")
            End If

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not add player to team.", oError.InsertError("frmAddPlayers.cmdAddToTeam_Click->" & ex.Message), "Program Error")

        End Try


    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' The preview dialog drives PrintDocument1 and raises PrintPage once for each page;
            ' landscape is set again on every print.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not print.", oError.InsertError("frmAddPlayers.cmdPrint_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try

            Dim i As Int32
            ' y_track is the running vertical position and the x values are fixed column starts.
            ' Each player takes three line spaces: two for text, then a rule, then one of gap.
            ' Example: with line_space 13 the header block ends at 25+26+13+26+13 = 103, and each
            ' row then adds 39.
            Dim y_track As Int32 = 25
            Dim x_first As Int32 = 25
            Dim x_parents As Int32 = 225
            Dim x_phone As Int32 = 375
            Dim x_email As Int32 = 475
            Dim x_address As Int32 = 700
            Dim font_row As Font = New Font("Arial", 8, FontStyle.Regular)
            Dim font_heading As Font = New Font("Arial", 8, FontStyle.Bold)
            ' GetHeight returns a Single, which is rounded to a whole number here.
            Dim line_space As Int32 = font_row.GetHeight(e.Graphics)

            'print header
            e.Graphics.DrawString("Team: " & cbTeams.Text, font_heading, Brushes.Black, x_first, y_track)
            e.Graphics.DrawString("Season: " & cbSeasons.Text, font_heading, Brushes.Black, 300, y_track)

            y_track = y_track + (line_space * 2)
            e.Graphics.DrawLine(Pens.Black, 25, y_track, 900, y_track)

            'print column headers for the player information (2 lines)
            y_track = y_track + (line_space * 1)
            e.Graphics.DrawString("Name", font_heading, Brushes.Black, x_first, y_track)
            e.Graphics.DrawString("Parents", font_heading, Brushes.Black, x_parents, y_track)
            e.Graphics.DrawString("Phone", font_heading, Brushes.Black, x_phone, y_track)
            e.Graphics.DrawString("EMail", font_heading, Brushes.Black, x_email, y_track)
            e.Graphics.DrawString("Address", font_heading, Brushes.Black, x_address, y_track)

            y_track = y_track + (line_space * 2)
            e.Graphics.DrawLine(Pens.Black, 25, y_track, 900, y_track)

            'cycle through the results to print
            y_track = y_track + (line_space * 1)
            ' Starts at iPrintRow so each page continues where the previous one stopped; the first
            ' page of a print starts at row 0.
            For i = iPrintRow To dgvPlayers.Rows.Count - 1
                ' The name column joins first and last name (cells 2 and 3), not the display name
                ' in cell 1.
                e.Graphics.DrawString(dgvPlayers.Rows(i).Cells(2).FormattedValue & " " & dgvPlayers.Rows(i).Cells(3).FormattedValue, font_row, Brushes.Black, x_first, y_track)
                e.Graphics.DrawString(dgvPlayers.Rows(i).Cells(4).FormattedValue, font_row, Brushes.Black, x_parents, y_track)
                e.Graphics.DrawString(dgvPlayers.Rows(i).Cells(6).FormattedValue, font_row, Brushes.Black, x_phone, y_track)
                e.Graphics.DrawString(dgvPlayers.Rows(i).Cells(7).FormattedValue, font_row, Brushes.Black, x_email, y_track)
                ' The address is drawn 12 units above the row's position, so it sits higher than
                ' the other columns.
                e.Graphics.DrawString(dgvPlayers.Rows(i).Cells(5).FormattedValue, font_row, Brushes.Black, x_address, y_track - 12)

                y_track = y_track + (line_space * 2)
                e.Graphics.DrawLine(Pens.Black, 25, y_track, 900, y_track)

                y_track = y_track + (line_space * 1)
                ' A row with no room left above the bottom margin goes on the next page.
                If i < dgvPlayers.Rows.Count - 1 AndAlso y_track + (line_space * 3) > e.MarginBounds.Bottom Then
                    e.HasMorePages = True
                    Exit For
                End If
            Next
            ' The next page starts after the last row drawn here; after the last page, the next
            ' print starts over.
            iPrintRow = IIf(e.HasMorePages, i + 1, 0)
            ' Both fonts are created again for each page and disposed when the page is done.
            font_row.Dispose()
            font_heading.Dispose()

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Could not print.", oError.InsertError("frmAddPlayers.PrintDocument1_PrintPage->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list from a fresh query for the selected season, not from the grid. Blank
    ''' addresses are skipped and every address ends with "; ", so two players give "a; b; " on a
    ''' single line. The chosen file is overwritten, not appended to.
    ''' </summary>
    Private Sub cmdEmailList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailList.Click
        Try

            Dim dtblPlayers As DataTable
            Dim i As Int32
            Dim ioFile As IO.StreamWriter
            Dim sEmailAddress As String = ""
            Dim sEmailList As New Text.StringBuilder

            SaveFileDialog1.Filter = "TXT|*.txt"
            ' The suggested name joins the team and season text, e.g. team T and season S give
            ' T-S_EmailList.txt.
            SaveFileDialog1.FileName = cbTeams.Text & "-" & cbSeasons.Text & "_EmailList.txt"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                player.Season_ID = cbSeasons.SelectedValue
                dtblPlayers = player.GetPlayersForSeasonID(False)

                For i = 0 To dtblPlayers.Rows.Count - 1
                    sEmailAddress = util.DsStrField(dtblPlayers, i, "Email", False, Nothing)

                    If sEmailAddress <> "" Then
                        sEmailList.Append(sEmailAddress & "; ")
                    End If
                Next

                ioFile = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)
                ' WriteLine on the StringBuilder writes its text, followed by a line break.
                ioFile.WriteLine(sEmailList)
                ioFile.Close()
                notify.SuccessNotification("Wrote the file!", "Success")

            End If

        Catch ex As Exception
            Dim oError As New clsErrorHandler
            notify.ErrorNotification("Cannot create list.", oError.InsertError("frmAddPlayers.cmdEmailList_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Write-only inputs from the caller; only LoadComboBoxes reads them, so setting them after the
    ''' form has loaded has no effect.
    ''' </summary>
    Public WriteOnly Property Season_ID() As Int32
        Set(ByVal value As Int32)
            iSeasonID = value
        End Set
    End Property

    Public WriteOnly Property Team_ID() As Int32
        Set(ByVal value As Int32)
            iTeamID = value
        End Set
    End Property

    ''' <summary>
    ''' Reports whether a save, an add to the team or a removal ran while this form was open.
    ''' </summary>
    Public ReadOnly Property Player_Saved() As Boolean
        Get
            Return bPlayerSaved
        End Get
    End Property

    ''' <summary>
    ''' Exceptions from resizing are caught and dropped here, so a resize never shows an error.
    ''' </summary>
    Private Sub frmAddPlayers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            'resize the grid
            ResizeDataGrid()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ResizeDataGrid()
        Try

            ' Keeps the panel 20 units from the right and 50 from the bottom of the form's outer
            ' size; e.g. a form 800 wide with the panel at left 10 gives a width of 770.
            pnlPlayers.Width = Me.Width - pnlPlayers.Left - 20
            pnlPlayers.Height = Me.Height - pnlPlayers.Top - 50

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.ResizeDataGrid->" & ex.Message, ex)
        End Try
    End Sub

End Class
