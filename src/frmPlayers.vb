' A Windows Forms dialog that lists the players of a chosen team and season in an editable grid.
' From there it saves new and changed rows, removes a player from the season when no goals or
' results block it, prints the roster in landscape, and writes the season's email addresses to a
' text file. Load builds the grid columns and fills the team and season combo boxes. Picking a
' team refills the seasons, and picking a season reloads the grid from that season's players. The
' form-level clsPlayers object carries Season_ID and Player_ID into each data call, so each caller
' sets those first. A caller can preset Season_ID and Team_ID before the form loads and can read
' Player_Deleted after it closes.
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing.StringFormat

Public Class frmPlayers
    ''' <summary>
    ''' Shared player object. It supplies the combo's player list and loads details in CellLeave.
    ''' cmdAddPlayers replaces it with a new instance for each saved row, and it carries Season_ID
    ''' for the grid reload, the removal and the email list.
    ''' </summary>
    Dim player As clsPlayers
    Dim util As clsUtilityLib
    Dim myutil As clsLineupUtilLib
    ''' <summary>
    ''' Preset season and team from the write-only properties. -1 means none was given, and
    ''' FillComboBoxes applies them only when both are above zero.
    ''' </summary>
    Dim iSeasonID As Integer = -1
    Dim iTeamID As Integer = -1
    Dim notify As clsNotify
    ''' <summary>
    ''' Set once a removal goes through and never cleared while the form is open; the caller reads
    ''' it through Player_Deleted.
    ''' </summary>
    Dim bPlayerDeleted As Boolean = False
    ''' <summary>The grid row the next printed page starts with; 0 when a print starts.</summary>
    Dim iPrintRow As Integer = 0

    ''' <summary>
    ''' The helper objects are created before anything else because grid setup calls
    ''' player.GetAllPlayers and the combo fill uses myutil. An exception rethrown by either setup
    ''' routine lands in the catch below, which logs it through clsErrorHandler and shows the
    ''' returned value.
    ''' </summary>
    Private Sub frmPlayers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            player = New clsPlayers
            notify = New clsNotify

            SetupPlayersDataGrid()

            FillComboBoxes()

        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Could not load form.", oErr.InsertError("frmPlayers.frmPlayers_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The columns are added in a fixed order, and other code depends on it. PrintPage reads cells
    ''' by index: 0 Player_ID, 1 Player combo, 2 display name, 3 first name, 4 last name, 5 parents,
    ''' 6 address, 7 phone, 8 email, 9 comments. CellLeave tests column index 1 for the combo.
    ''' Inserting or moving a column shifts all of these.
    ''' </summary>
    Private Sub SetupPlayersDataGrid()
        Dim oColumn As DataGridViewTextBoxColumn
        Dim colPlayerCombo As DataGridViewComboBoxColumn
        Dim dtPlayerList As DataTable


        Try
            With dgvPlayers.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvPlayers.Font, FontStyle.Bold)
            End With
            With dgvPlayers
                ' With EditOnEnter, a cell becomes an editing control as soon as it is entered,
                ' which gives CellLeave a ComboBox to read the chosen player from.
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvPlayers"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' Hidden key column. It stays empty for rows typed in by hand, and cmdAddPlayers
                ' treats such rows as new players.
                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Player_ID"
                oColumn.Name = "Player_ID"
                oColumn.Visible = False
                dgvPlayers.Columns.Add(oColumn)

                ' Lists players with the full name shown and Player_ID as the value. The save code
                ' never reads this cell; it only drives the row fill in CellLeave.
                colPlayerCombo = New DataGridViewComboBoxColumn()
                dtPlayerList = player.GetAllPlayers(True, True)
                colPlayerCombo.HeaderText = "Player"
                colPlayerCombo.Name = "Player"
                colPlayerCombo.DisplayMember = "Player_Full_Name"
                colPlayerCombo.ValueMember = "Player_ID"
                colPlayerCombo.DataSource = dtPlayerList
                colPlayerCombo.Width = 125
                dgvPlayers.Columns.Add(colPlayerCombo)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Display Name"
                oColumn.Name = "Player_Name"
                oColumn.Width = 110
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "First Name"
                oColumn.Name = "Player_First_Name"
                oColumn.Width = 90
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Last Name"
                oColumn.Name = "Player_Last_Name"
                oColumn.Width = 90
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Parents"
                oColumn.Name = "Parents"
                oColumn.Width = 90
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Address"
                oColumn.Name = "Address"
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Phone"
                oColumn.Name = "Phone"
                oColumn.Width = 90
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Email"
                oColumn.Name = "Email"
                dgvPlayers.Columns.Add(oColumn)

                oColumn = New DataGridViewTextBoxColumn()
                oColumn.HeaderText = "Comments"
                oColumn.Name = "Player_Comments"
                dgvPlayers.Columns.Add(oColumn)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False

                .BackgroundColor = Color.Honeydew

                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmPlayers.SetupPlayersDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fires when focus leaves any cell, but acts only for the Player combo column while its editor
    ''' is active. It loads the chosen player and copies every stored field into the same row.
    ''' </summary>
    Private Sub dgvPlayers_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlayers.CellLeave
        Dim cb As ComboBox

        Try

            ' EditingControl is Nothing when the cell was entered but not put into edit mode, so
            ' there is no selection to read.
            If e.ColumnIndex = 1 Then
                If (Me.dgvPlayers.EditingControl IsNot Nothing) Then
                    cb = CType(Me.dgvPlayers.EditingControl, ComboBox)
                    ' Only a chosen player fills the row (no choice at all is Nothing). The stored
                    ' details then replace anything already typed in that row.
                    If cb.SelectedValue IsNot Nothing AndAlso cb.SelectedValue > -1 Then
                        player.Player_ID = cb.SelectedValue
                        player.GetPlayerForID()
                        ' Writing the ID here makes a later save update this existing player
                        ' instead of creating a new one.
                        dgvPlayers.Rows(e.RowIndex).Cells("Player_ID").Value = player.Player_ID
                        dgvPlayers.Rows(e.RowIndex).Cells("Player_Name").Value = player.Player_Name
                        dgvPlayers.Rows(e.RowIndex).Cells("Player_First_Name").Value = player.Player_First_Name
                        dgvPlayers.Rows(e.RowIndex).Cells("Player_Last_Name").Value = player.Player_Last_Name
                        dgvPlayers.Rows(e.RowIndex).Cells("Parents").Value = player.Parents
                        dgvPlayers.Rows(e.RowIndex).Cells("Address").Value = player.Address
                        dgvPlayers.Rows(e.RowIndex).Cells("Phone").Value = player.Phone
                        dgvPlayers.Rows(e.RowIndex).Cells("Email").Value = player.Email
                        dgvPlayers.Rows(e.RowIndex).Cells("Player_Comments").Value = player.Player_Comments
                    End If
                End If
            End If
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", oErr.InsertError("frmPlayers.dgvPlayers_CellLeave->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Teams are filled first so the season list can be built for whichever team ends up selected.
    ''' Setting cbTeams.SelectedValue afterwards raises cbTeams_SelectedIndexChanged, which rebuilds
    ''' the seasons for that team before the preset season is selected. Selecting the season in turn
    ''' raises cbSeasons_SelectedIndexChanged and loads the grid.
    ''' </summary>
    Private Sub FillComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

            ' Both presets must be given. If either is missing, the combos keep whatever the fill
            ' routines selected.
            If iTeamID > 0 And iSeasonID > 0 Then
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If
        Catch ex As Exception
            Throw New Exception("frmPlayers.FillComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the season list for the newly chosen team; any resulting season change then reloads
    ''' the grid through cbSeasons_SelectedIndexChanged.
    ''' </summary>
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", oErr.InsertError("frmPlayers.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Saves every grid row into the selected season, counts the adds and updates for one summary
    ''' message, and then reloads the grid.
    ''' </summary>
    Private Sub cmdAddPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddPlayers.Click
        Dim row As DataGridViewRow
        Dim iNumRowsAdded As Integer
        Dim iNumRowsUpdated As Integer

        Try
            iNumRowsAdded = 0
            iNumRowsUpdated = 0

            For Each row In dgvPlayers.Rows
                ' Skips the blank new-entry row and any row whose Display Name is empty.
                ' FormattedValue turns an empty cell into "", so the ToString calls below do not
                ' meet Nothing.
                If row.IsNewRow = False AndAlso row.Cells("Player_Name").FormattedValue.ToString <> "" Then
                    ' A fresh object per row keeps an earlier row's Player_ID or other values from
                    ' carrying into this one.
                    player = New clsPlayers

                    player.Season_ID = cbSeasons.SelectedValue
                    player.Player_Name = row.Cells("Player_Name").FormattedValue.ToString
                    player.Player_First_Name = row.Cells("Player_First_Name").FormattedValue.ToString
                    player.Player_Last_Name = row.Cells("Player_Last_Name").FormattedValue.ToString
                    player.Parents = row.Cells("Parents").FormattedValue.ToString
                    player.Address = row.Cells("Address").FormattedValue.ToString
                    player.Phone = row.Cells("Phone").FormattedValue.ToString
                    player.Email = row.Cells("Email").FormattedValue.ToString
                    player.Player_Comments = row.Cells("Player_Comments").FormattedValue.ToString
                    player.Is_Active = True

                    ' A positive Player_ID marks an existing player. Its details are updated, and
                    ' it is linked to the season only if not already on the team. It always counts
                    ' as updated, and also as added when it is linked. For example, a player
                    ' already on the team gives 0 added and 1 updated, while a player from another
                    ' season gives 1 added and 1 updated.
                    If row.Cells("Player_ID").FormattedValue.ToString <> "" AndAlso CDbl(row.Cells("Player_ID").FormattedValue.ToString) > 0 Then
                        player.Player_ID = CInt(row.Cells("Player_ID").FormattedValue.ToString)
                        player.UpdatePlayer()
                        If player.IsPlayerOnTeamThisSeason = False Then
                            player.AddPlayerToSeason()
                            iNumRowsAdded += 1
                        End If
                        iNumRowsUpdated += 1
                    Else
                        ' Rows without an ID become new player records and are then linked to the
                        ' selected season.
                        player.Is_Active = True
                        player.AddPlayer()
                        player.AddPlayerToSeason()
                        iNumRowsAdded += 1
                    End If
                End If
            Next

            notify.SuccessNotification("Successfully added " & iNumRowsAdded & " players to the team." & vbNewLine & "Successfully updated " & iNumRowsUpdated & " players on the team.", "Success")

            ' The reload fills Player_ID from the stored season list, so rows that were just added
            ' carry an ID afterwards.
            FillPlayerDataGrid()

            ' When the form was shown with ShowDialog, setting DialogResult closes it and returns
            ' OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Could not save player info.", oErr.InsertError("frmPlayers.cmdAddPlayers_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each change of season replaces the grid contents with that season's players, dropping
    ''' unsaved edits.
    ''' </summary>
    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            FillPlayerDataGrid()
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", oErr.InsertError("frmPlayers.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid and rebuilds it from GetPlayersForSeasonID(False). Because the grid is
    ''' emptied first, grid row iRow lines up with table row iRow. Player_ID falls back to 0 when
    ''' the field has no value, and a row with ID 0 is saved as a new player.
    ''' </summary>
    Private Sub FillPlayerDataGrid()
        Dim dt As New DataTable
        Dim iRow As Integer

        Try
            dgvPlayers.Rows.Clear()

            player.Season_ID = cbSeasons.SelectedValue
            dt = player.GetPlayersForSeasonID(False)

            For iRow = 0 To dt.Rows.Count - 1
                dgvPlayers.Rows.Add()
                dgvPlayers.Rows(iRow).Cells("Player_ID").Value = util.DsIntField(dt, iRow, "Player_ID", 0)
                dgvPlayers.Rows(iRow).Cells("Player_Name").Value = util.DsStrField(dt, iRow, "Player_Name", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Player_First_Name").Value = util.DsStrField(dt, iRow, "Player_First_Name", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Player_Last_Name").Value = util.DsStrField(dt, iRow, "Player_Last_Name", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Parents").Value = util.DsStrField(dt, iRow, "Parents", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Address").Value = util.DsStrField(dt, iRow, "Address", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Phone").Value = util.DsStrField(dt, iRow, "Phone", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Email").Value = util.DsStrField(dt, iRow, "Email", False, Nothing)
                dgvPlayers.Rows(iRow).Cells("Player_Comments").Value = util.DsStrField(dt, iRow, "Player_Comments", False, Nothing)
            Next

        Catch ex As Exception
            Throw New Exception("frmPlayers.FillPlayerDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets landscape, then hands the document to the preview dialog, which raises PrintPage once
    ''' per page until HasMorePages is False.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Could not print.", oErr.InsertError("frmPlayers.cmdPrint_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page: a team and season header, a rule, the column headings and another rule, then
    ''' grid rows starting at iPrintRow. Each row uses three line heights: text, a rule two lines
    ''' down, and one line of space. For example, with a line height of 13, the headings are at 64
    ''' and the first row at 103.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim iYposition As Integer
        Dim iXstart As Integer
        Dim iRow As Integer
        Dim iXcolumnStart As Integer
        Dim iXcolumnParentStart As Integer
        Dim iXcolumnAddressStart As Integer
        Dim iXcolumnPhoneStart As Integer
        Dim iXcolumnEmailStart As Integer
        Dim fnt As Font
        Dim fntheader As Font
        Dim iLineHeight As Integer

        Try
            iYposition = 25
            fnt = New Font("Arial", 8, FontStyle.Regular)
            fntheader = New Font("Arial", 8, FontStyle.Bold)

            ' GetHeight returns a Single. It is rounded into an Integer here, so all spacing below
            ' is in whole page units.
            iLineHeight = fnt.GetHeight(e.Graphics)

            e.Graphics.DrawString("Team: " & cbTeams.Text, fntheader, Brushes.Black, 25, iYposition)
            e.Graphics.DrawString("Season: " & cbSeasons.Text, fntheader, Brushes.Black, 300, iYposition)

            iYposition = iYposition + (iLineHeight * 2)
            e.Graphics.DrawLine(Pens.Black, 25, iYposition, 800, iYposition)
            iYposition = iYposition + (iLineHeight * 1)

            ' Fixed x positions in page units. Phone is printed before Address, although the grid
            ' has Address first.
            iXcolumnStart = 25
            iXcolumnParentStart = 175
            iXcolumnPhoneStart = 325
            iXcolumnAddressStart = 425
            iXcolumnEmailStart = 600

            e.Graphics.DrawString("Name", fntheader, Brushes.Black, iXcolumnStart, iYposition)
            e.Graphics.DrawString("Parents", fntheader, Brushes.Black, iXcolumnParentStart, iYposition)
            e.Graphics.DrawString("Phone", fntheader, Brushes.Black, iXcolumnPhoneStart, iYposition)
            e.Graphics.DrawString("Address", fntheader, Brushes.Black, iXcolumnAddressStart, iYposition)
            e.Graphics.DrawString("EMail", fntheader, Brushes.Black, iXcolumnEmailStart, iYposition)

            iYposition = iYposition + (iLineHeight * 2)
            e.Graphics.DrawLine(Pens.Black, 25, iYposition, 800, iYposition)
            iYposition = iYposition + (iLineHeight * 1)

            ' The cell indexes follow the column order set up in SetupPlayersDataGrid. Index 3 and
            ' 4 form the name, then 5 parents, 7 phone, 6 address and 8 email. The display name
            ' and comments are not printed.
            For iRow = iPrintRow To dgvPlayers.Rows.Count - 1
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(3).FormattedValue & " " & dgvPlayers.Rows(iRow).Cells(4).FormattedValue, fnt, Brushes.Black, iXcolumnStart, iYposition)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(5).FormattedValue, fnt, Brushes.Black, iXcolumnParentStart, iYposition)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(7).FormattedValue, fnt, Brushes.Black, iXcolumnPhoneStart, iYposition)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(6).FormattedValue, fnt, Brushes.Black, iXcolumnAddressStart, iYposition)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(8).FormattedValue, fnt, Brushes.Black, iXcolumnEmailStart, iYposition)

                iYposition = iYposition + (iLineHeight * 2)
                e.Graphics.DrawLine(Pens.Black, 25, iYposition, 800, iYposition)
                iYposition = iYposition + (iLineHeight * 1)
                ' A row with no room left above the bottom margin goes on the next page; the blank
                ' new-entry row at the end starts none.
                If iRow < dgvPlayers.Rows.Count - 1 AndAlso Not dgvPlayers.Rows(iRow + 1).IsNewRow AndAlso iYposition + (iLineHeight * 3) > e.MarginBounds.Bottom Then
                    e.HasMorePages = True
                    Exit For
                End If
            Next
            ' The next page starts after the last row drawn here; after the last page, the next
            ' print starts over.
            iPrintRow = IIf(e.HasMorePages, iRow + 1, 0)
            fnt.Dispose()
            fntheader.Dispose()
        Catch ex As Exception
            Dim oErr As clsErrorHandler
            oErr = New clsErrorHandler

            notify.ErrorNotification("Could not print.", oErr.InsertError("frmPlayers.PrintDocument1_PrintPage->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected player from the selected season only when that player has no goals and
    ''' no field results recorded in it. Otherwise it lists each blocking count. A blocked message
    ''' reads the player's name, the sentence, then lines such as "2 Goals" and "3 " followed by a
    ''' field name.
    ''' </summary>
    Private Sub cmdRemoveFromTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveFromTeam.Click
        Dim bOkToDelete As Boolean
        Dim dt As DataTable
        Dim oGoals As clsGoals
        Dim iRow As Integer
        Dim iGoalCount As Integer
        Dim oResultFields As clsResultFields
        Dim oResults As clsFieldResults
        Dim sErrMsg As String
        Dim sPlayerName As String
        Dim iPlayerID As Integer
        Dim iResultCount As Integer

        Try
            oGoals = New clsGoals
            oResultFields = New clsResultFields
            oResults = New clsFieldResults
            iGoalCount = 0
            sErrMsg = ""
            iResultCount = 0
            bOkToDelete = True

            If dgvPlayers.SelectedRows.Count > 0 Then
                ' MultiSelect is off, so there is at most one selected row. FullRowSelect makes
                ' clicking any cell select its row.
                iPlayerID = CInt(dgvPlayers.SelectedRows(0).Cells("Player_ID").Value.ToString)
                sPlayerName = dgvPlayers.SelectedRows(0).Cells("Player_Name").Value.ToString

                ' Check to see if goals are in place. We cannot allow that to be deleted.
                oGoals.Season_ID = cbSeasons.SelectedValue
                oGoals.Player_ID = iPlayerID
                iGoalCount = oGoals.GetGoalCountForSeasonIDAndPlayerID

                If iGoalCount > 0 Then
                    bOkToDelete = False
                    sErrMsg = sErrMsg & vbNewLine & iGoalCount & " Goals"
                End If

                ' Get a list of fields.
                dt = oResultFields.GetResultFields(True, False)

                ' Check the results for the Player and Fields.
                oResults.Season_ID = cbSeasons.SelectedValue
                oResults.Player_ID = iPlayerID
                For iRow = 0 To dt.Rows.Count - 1
                    oResults.Field_ID = util.DsIntField(dt, iRow, "Field_ID", 0)
                    iResultCount = oResults.GetResultCountForSeasonPlayerAndFieldID

                    If iResultCount > 0 Then
                        bOkToDelete = False
                        sErrMsg = sErrMsg & vbNewLine & iResultCount & " " & util.DsStrField(dt, iRow, "Field_Name", False, Nothing)
                    End If
                Next

                ' Nothing is removed if any count was found. Otherwise the user must confirm
                ' before RemovePlayerFromSeason runs.
                If Not bOkToDelete Then
                    sErrMsg = sPlayerName & " cannot be deleted from team. The following results prevent deletion." & sErrMsg

                    notify.WarningNotification(sErrMsg, "Cannot Remove")

                    Exit Sub
                Else
                    If notify.QuestionNotification("Delete " & sPlayerName & " from team?", "Continue?") Then
                        player.Player_ID = iPlayerID
                        player.Season_ID = cbSeasons.SelectedValue

                        player.RemovePlayerFromSeason()

                        ' The reload drops the removed player from the grid, and the flag tells
                        ' the caller a removal happened.
                        FillPlayerDataGrid()

                        bPlayerDeleted = True
                    End If
                End If
            Else
                notify.WarningNotification("Please select a player for removal.", "Missing Data Values")
            End If

        Catch ex As Exception
            Dim oErr As clsErrorHandler

            oErr = New clsErrorHandler

            notify.ErrorNotification("Cannot remove player.", oErr.InsertError("frmPlayers.cmdRemoveFromTeam_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the address list from the stored season players rather than from the grid, so unsaved
    ''' grid edits are not included. Non-empty addresses are joined with "; ", so two addresses give
    ''' "first; second; " with a trailing separator.
    ''' </summary>
    Private Sub cmdEmailList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailList.Click
        Dim dt As DataTable
        Dim iRow As Integer
        Dim objWriter As StreamWriter
        Dim sEmail As String
        Dim sb As StringBuilder

        Try
            sb = New StringBuilder
            sEmail = ""

            SaveFileDialog1.Filter = "TXT|*.txt"
            ' Suggests a file name made from the team and season shown in the combos.
            SaveFileDialog1.FileName = cbTeams.Text & "-" & cbSeasons.Text & "_EmailList.txt"

            If SaveFileDialog1.ShowDialog = DialogResult.OK Then

                player.Season_ID = cbSeasons.SelectedValue
                dt = player.GetPlayersForSeasonID(False)

                For iRow = 0 To dt.Rows.Count - 1
                    sEmail = util.DsStrField(dt, iRow, "Email", False, Nothing)

                    If sEmail <> "" Then
                        sb.Append(sEmail & "; ")
                    End If
                Next iRow

                ' The False argument overwrites an existing file instead of appending to it.
                objWriter = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)
                ' WriteLine writes the builder's text followed by a line break.
                objWriter.WriteLine(sb)
                objWriter.Close()
                MsgBox("Wrote the file!")
            End If

        Catch ex As Exception
            Dim oErr As clsErrorHandler

            oErr = New clsErrorHandler

            notify.ErrorNotification("Cannot create list.", oErr.InsertError("frmPlayers.cmdEmailList_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Any error from resizing is swallowed, so resizing the window never shows a message.
    ''' </summary>
    Private Sub frmPlayers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            ResizeGrid()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the panel 30 units narrower than the form and ending 50 units above the form's bottom
    ''' edge.
    ''' </summary>
    Private Sub ResizeGrid()
        Try
            Me.pnlPlayers.Width = Me.Width - 30
            Me.pnlPlayers.Height = Me.Height - pnlPlayers.Top - 50
        Catch ex As Exception
            Throw New Exception("frmPlayers.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only FillComboBoxes reads this, during Load, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property Season_ID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    ''' <summary>
    ''' Used together with Season_ID. The preset is applied only when both values are above zero.
    ''' </summary>
    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

    ''' <summary>
    ''' True if any player was removed while the form was open, letting the caller know its own
    ''' player data may need refreshing.
    ''' </summary>
    Public ReadOnly Property Player_Deleted() As Boolean
        Get
            Return bPlayerDeleted
        End Get
    End Property
End Class
