''' <summary>
''' Lets the user add a season to a team and edit that team's existing seasons. On load it creates
''' its helper objects, builds the seasons grid, and fills the team and breaks combo boxes, then
''' preselects the team passed in through TeamID. Each team selection reloads the grid through the
''' shared clsSeasons object, whose Team_ID is set from the combo box before every query or write.
''' The add button saves one new season from the input fields. The update button writes every grid
''' row back. Either button closes the dialog with OK when it succeeds.
''' </summary>
Public Class frmAddSeason

    Private season As clsSeasons
    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    ''' <summary>
    ''' Holds -1 until TeamID is set. Only values above zero are applied on load, so the default
    ''' leaves the combo box selection untouched.
    ''' </summary>
    Private iTeamID As Int32 = -1
    Private notify As clsNotify

#Region "Form Events"

    Private Sub frmAddSeason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            season = New clsSeasons
            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            notify = New clsNotify

            'Setup Data Grid lists
            SetupDataGridView()

            'Fill combo boxes on form
            FillComboBoxes()

            ' Changing SelectedValue raises SelectedIndexChanged, which fills the grid with the
            ' preselected team's seasons.
            If iTeamID > 0 Then
                cbTeams.SelectedValue = iTeamID
            End If


        Catch ex As Exception

            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmAddSeason.frmAddSeason_Load->" & ex.Message), _
                                     "Program Error")
        End Try

    End Sub

#End Region

#Region "Helper Functions"

    Private Sub FillComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
            myutil.FillNumBreaksComboBox(cbNumBreaks)
        Catch ex As Exception
            ' Prefixing the method name builds a call chain for the log, e.g.
            ' "frmAddSeason.frmAddSeason_Load->frmAddSeason.FillComboBoxes->" followed by the
            ' inner message.
            Throw New Exception("frmAddSeason.FillComboBoxes->" & ex.Message, ex)
        End Try

    End Sub

#End Region

#Region "Combo Box Events"

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            FillSeasonDataGrid()
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHand.InsertError("frmAddSeason.cbTeams_SelectedIndexChanged->" & ex.Message), _
                                     "Program Error")
        End Try
    End Sub

#End Region

#Region "Tab Control Events"

    Private Sub cmdAddSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSeason.Click
        Try
            ' A name made only of spaces trims to empty and is rejected. The trimmed name is what
            ' gets stored.
            If txtSeason.Text.Trim <> "" Then
                With season
                    .Team_ID = cbTeams.SelectedValue
                    .Season_Name = txtSeason.Text.Trim
                    .Max_Players_On_Field = numMaxPlayers.Value
                    .Number_Of_Breaks = cbNumBreaks.SelectedValue
                    .AddSeason()
                End With
                notify.SuccessNotification("Season Added!", "Success")
                ' When the form is shown modally, setting DialogResult closes it and hands OK back
                ' to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                notify.WarningNotification("Please enter a season name.", "Missing Data Values")
                ' Leaves the form open so the user can type a name and try again.
                Exit Sub
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not add season.", errHand.InsertError("frmAddSeason.cmdAddSeason_Click->" & ex.Message), _
                                     "Program Error")

        End Try
    End Sub

#End Region

#Region "Update Seasons Tab"

    'This routine setups the data grid/columns, etc. for updating seasons
    Private Sub SetupDataGridView()

        Try
            With dgvSeasons.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvSeasons.Font, FontStyle.Bold)
            End With

            With dgvSeasons
                ' EditOnEnter puts a cell into edit mode as soon as it is entered. Season_ID is
                ' hidden and the last two columns are read-only, so in practice only Season_Name
                ' is edited.
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvSeasons"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = _
                    DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' These column Names are the keys that cmdUpdate_Click reads cells by. Their order
                ' must match the rowVals indices used in FillSeasonDataGrid.
                Dim column0 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                column0.HeaderText = "Season_ID"
                column0.Name = "Season_ID"
                column0.Visible = False
                dgvSeasons.Columns.Add(column0)

                Dim column1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                column1.HeaderText = "Season"
                column1.Name = "Season_Name"
                dgvSeasons.Columns.Add(column1)

                Dim column2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                column2.HeaderText = "Max On Field"
                column2.Name = "Max_Players_On_Field"
                column2.Width = 125
                column2.ReadOnly = True
                dgvSeasons.Columns.Add(column2)

                Dim column3 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                column3.HeaderText = "Half / Quarters"
                column3.Name = "Number_Of_Breaks"
                column3.Width = 125
                column3.ReadOnly = True
                dgvSeasons.Columns.Add(column3)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill
            End With

        Catch ex As Exception
            Throw New Exception("frmAddSeason.SetupDataGridView->" & ex.Message, ex)
        End Try

    End Sub
    Private Sub FillSeasonDataGrid()

        Try
            Dim rowVals(4) As String

            ' Clearing first stops rows from an earlier team selection piling up when the team
            ' changes.
            Me.dgvSeasons.Rows.Clear()

            season.Team_ID = cbTeams.SelectedValue

            Dim SeasonDT As DataTable
            ' GetSeasonsForTeam is called right after Team_ID is taken from the combo box, so the
            ' grid follows the current selection.
            SeasonDT = season.GetSeasonsForTeam

            Dim row As Int32
            For row = 0 To SeasonDT.Rows.Count - 1
                rowVals(0) = util.DsIntField(SeasonDT, row, "Season_ID", 0)
                rowVals(1) = util.DsStrField(SeasonDT, row, "Season_Name", False, Nothing)
                rowVals(2) = util.DsStrField(SeasonDT, row, "Max_Players_On_Field", False, Nothing)
                ' A missing value defaults to 4 and shows as "Quarters". Any other number, such as
                ' 2, shows as "Halves".
                If util.DsIntField(SeasonDT, row, "Number_Of_Breaks", 4) = 4 Then
                    rowVals(3) = "Quarters"
                Else
                    rowVals(3) = "Halves"
                End If

                dgvSeasons.Rows.Add(rowVals)
            Next

        Catch ex As Exception
            Throw New Exception("frmAddSeason.FillSeasonDataGrid->" & ex.Message, ex)
        End Try

    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            season.Team_ID = cbTeams.SelectedValue
            ' The single season object is reused for each row, and its fields are overwritten
            ' before each save.
            For row As Integer = 0 To Me.dgvSeasons.Rows.Count - 1
                With season
                    .Season_ID = dgvSeasons.Rows(row).Cells("Season_ID").FormattedValue
                    .Season_Name = dgvSeasons.Rows(row).Cells("Season_Name").FormattedValue
                    .Max_Players_On_Field = dgvSeasons.Rows(row).Cells("Max_Players_On_Field").FormattedValue
                    ' Reverses the display mapping: "Quarters" becomes 4 and any other text
                    ' becomes 2. So a stored value of 3 shows as "Halves" and is saved back as 2.
                    .Number_Of_Breaks = IIf(dgvSeasons.Rows(row).Cells("Number_Of_Breaks").FormattedValue = "Quarters", 4, 2)

                    ' Rows whose name cell is blank are skipped, so clearing a name leaves that
                    ' season as it was in storage.
                    If .Season_Name <> "" Then
                        .UpdateSeason()
                    End If
                End With
            Next
            notify.SuccessNotification("Seasons successfully updated!", "Success")
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not update seasons.", errHand.InsertError("frmAddSeason.cmdUpdate_Click->" & ex.Message), _
                                     "Program Error")
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Only the Load handler reads iTeamID, so this must be set before the form is shown to have
    ''' any effect.
    ''' </summary>
    Public WriteOnly Property TeamID() As Integer
        Set(ByVal value As Integer)
            Me.iTeamID = value
        End Set
    End Property

#End Region

End Class
