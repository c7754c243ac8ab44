''' <summary>
''' Shows one game's results for a season and lets the user edit and save them: our goals per player
''' per break, opponent goals per break, extra per-field totals on generated tabs for each side, and
''' the free-text game results. Load reads the season, team and game records, then builds every grid
''' from the season's break count, so grid columns and stored Break_Number values line up by
''' position. Player grids have hidden Player_ID and Player_Name columns before the break columns,
''' while opponent grids hold only break columns and one row. The two goal save buttons delete the
''' stored rows for their side and then re-add one row per positive cell. The helper objects keep
''' filter state (season, game, field id) in properties that later calls depend on.
''' </summary>
Public Class frmGameResults
    ''' <summary>
    ''' Set through Season_ID before the form loads; -1 is the unset marker checked in Load.
    ''' </summary>
    Private iSeasonID As Integer
    Private iGameID As Integer
    Private team As clsTeams
    Private season As clsSeasons
    Private game As clsGames
    Private player As clsPlayers
    ''' <summary>
    ''' Its Game_ID is set once in Load; Break_Number, Player_ID, Goals and Is_Our_Team are
    ''' overwritten for every record SaveGoals adds.
    ''' </summary>
    Private goal As clsGoals
    Private resultfield As clsResultFields
    ''' <summary>
    ''' Season_ID and Game_ID are set in Load, but Field_ID is reassigned for every tab during setup
    ''' and every save, so any call that reads or deletes results must set Field_ID first.
    ''' </summary>
    Private fieldresult As clsFieldResults
    ''' <summary>
    ''' Players of the season, one row each, built once in Load; every player grid, goals and field
    ''' totals alike, gets its rows from this table in this order.
    ''' </summary>
    Private dtblPlayers As DataTable
    Private util As clsUtilityLib
    Private notify As clsNotify

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iSeasonID = -1
        iGameID = -1
    End Sub

    ''' <summary>
    ''' Objects are loaded in dependency order, and the season's Number_Of_Breaks must be known
    ''' before any grid is built. Any failure, including the missing-id check, lands in the catch,
    ''' which logs it and shows one notification, leaving the form partly filled.
    ''' </summary>
    Private Sub frmGameResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim dtblOpponentGoals As DataTable
            Dim dtblPlayerGoals As DataTable
            ' The ids start at -1 in the constructor. The caller must set Season_ID and Game_ID
            ' before the form is shown. notify comes first, for the error handler below.
            notify = New clsNotify
            If iSeasonID = -1 Or iGameID = -1 Then Throw New Exception("Programming Error! Season ID or Game ID not passed in to form.")
            team = New clsTeams
            season = New clsSeasons
            game = New clsGames
            player = New clsPlayers
            resultfield = New clsResultFields
            fieldresult = New clsFieldResults
            goal = New clsGoals
            util = New clsUtilityLib
            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            ' The team id comes from the season record, so the season must be loaded first.
            team.Team_ID = season.Team_ID
            team.GetTeamForID()
            game.Game_ID = iGameID
            game.GetGameForGameID()
            ' These ids act as filters for the later queries made through player, goal and
            ' fieldresult.
            player.Season_ID = iSeasonID
            goal.Game_ID = iGameID
            fieldresult.Season_ID = iSeasonID
            fieldresult.Game_ID = iGameID
            ' Needs team, season and game already loaded.
            ShowGameInfo()

            ' GetGoalCountForGameID(True) counts our goals, False the opponent's; SaveGoals uses
            ' the same calls to refresh these boxes after a save.
            txtOurScore.Text = goal.GetGoalCountForGameID(True)
            txtTheirScore.Text = goal.GetGoalCountForGameID(False)

            ' With no players there are no rows to enter goals in, so saving our results is turned
            ' off and a message is shown.
            dtblPlayers = BuildPlayersDataTable()
            If dtblPlayers.Rows.Count = 0 Then
                cmdSaveOurResults.Enabled = False
                lblPlayerMsg.Visible = True
            End If
            ' Columns must exist before PopulatePlayerDataGrid adds rows, since rows are added as
            ' arrays matched to columns by position.
            SetupDataGridView(dgvPlayerGoals, "PlayerGoals", True)
            dtblPlayerGoals = goal.GetGoalsForGameID(True)
            PopulatePlayerDataGrid(dgvPlayerGoals, dtblPlayerGoals)
            ' Adds one tab per result field for our team once the goals grid is filled.
            SetupPlayerTotals()

            SetupDataGridView(dgvOpponentGoals, "OpponentGoals", False)
            dtblOpponentGoals = goal.GetGoalsForGameID(False)
            PopulateOpponentDataGrid(dgvOpponentGoals, dtblOpponentGoals)
            SetupOpponentTotals()

        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmGameResults.frmGameResults_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a table with Player_ID, Player_Name and one column per break, then copies only id and
    ''' name from the season's players; the break columns stay empty. A missing id reads as 0
    ''' through the DsIntField default.
    ''' </summary>
    Private Function BuildPlayersDataTable() As DataTable
        Try
            Dim dtbl As New DataTable
            Dim dcol As DataColumn
            Dim drow As DataRow
            Dim sBreakName As String = "Quarter "
            dcol = New DataColumn("Player_ID", GetType(System.Int32))
            dtbl.Columns.Add(dcol)
            dcol = New DataColumn("Player_Name", GetType(System.String))
            dtbl.Columns.Add(dcol)
            ' Two breaks are called halves; any other count is called quarters, e.g. 4 gives
            ' "Quarter 1" to "Quarter 4".
            If season.Number_Of_Breaks = 2 Then
                sBreakName = "Half "
            End If
            For i As Integer = 1 To season.Number_Of_Breaks
                dcol = New DataColumn(sBreakName & i, GetType(System.Int32))
                dtbl.Columns.Add(dcol)
            Next

            Dim dtblPlayer As DataTable = player.GetPlayersForSeasonID(False)
            For i As Integer = 0 To dtblPlayer.Rows.Count - 1
                drow = dtbl.NewRow
                drow.Item("Player_ID") = util.DsIntField(dtblPlayer, i, "Player_ID", 0)
                drow.Item("Player_Name") = util.DsStrField(dtblPlayer, i, "Player_Name", False, Nothing)
                dtbl.Rows.Add(drow)
            Next
            Return dtbl
        Catch ex As Exception
            Throw New Exception("frmGameResults.BuildPlayersDataTable->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' For each result field from GetResultFields(True, True), adds a tab named "page" plus the
    ''' field id, e.g. "page7", holding a grid of all players with that field's stored values.
    ''' SaveOurUserResults reads the id back out of this name by dropping four characters, so the
    ''' prefix must stay as it is.
    ''' </summary>
    Private Sub SetupPlayerTotals()
        Try
            Dim dgv As DataGridView
            Dim dtblFieldResults As New DataTable
            Dim dtblResultFields As DataTable = resultfield.GetResultFields(True, True)
            For i As Integer = 0 To dtblResultFields.Rows.Count - 1
                Dim tabpage As New TabPage
                tabpage.Name = "page" & util.DsIntField(dtblResultFields, i, "Field_ID", 0)
                tabpage.Text = util.DsStrField(dtblResultFields, i, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(dtblResultFields, i, "Field_Name", False, Nothing), True)
                ' Field_ID must be set before the query, since GetResultForGameAndFieldID uses it
                ' together with the game and season set in Load.
                fieldresult.Field_ID = util.DsIntField(dtblResultFields, i, "Field_ID", 0)
                dtblFieldResults = fieldresult.GetResultForGameAndFieldID(True)
                PopulatePlayerDataGrid(dgv, dtblFieldResults)
                tabpage.Controls.Add(dgv)
                tabctrlPlayerTotals.Controls.Add(tabpage)
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupPlayerTotals->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Styles the grid and adds its columns: for our team a hidden Player_ID and a read-only
    ''' Player_Name, then one column per break; opponent grids get only the break columns. Column
    ''' order is what the populate and save methods use to map a column to a break number.
    ''' </summary>
    Private Sub SetupDataGridView(ByRef dgv As DataGridView, ByVal sFieldName As String, ByVal bIsOurTeam As Boolean)
        Try
            Dim sBreakName As String = "Quarter "
            With dgv.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgv.Font, FontStyle.Bold)
            End With
            With dgv
                ' Cells go into edit mode as soon as they are entered, so a value can be typed
                ' without a double-click.
                .EditMode = DataGridViewEditMode.EditOnEnter
                ' The grid name is "dgv" plus the field name, e.g. "PlayerGoals" gives
                ' "dgvPlayerGoals".
                .Name = "dgv" & sFieldName
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False
                ' The rows are the season's players or the one opponent row; a row typed in
                ' below them would be saved, and lost again when the form reopens.
                .AllowUserToAddRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)

                If bIsOurTeam Then
                    Dim Player_ID As New DataGridViewTextBoxColumn
                    Player_ID.HeaderText = "Player_ID"
                    Player_ID.Name = "Player_ID"
                    Player_ID.Visible = False
                    dgv.Columns.Add(Player_ID)

                    Dim playername As New DataGridViewTextBoxColumn
                    playername.HeaderText = "Player"
                    playername.Name = "Player_Name"
                    playername.ReadOnly = True
                    dgv.Columns.Add(playername)
                End If
                If season.Number_Of_Breaks = 2 Then
                    sBreakName = "Half "
                End If
                For i As Integer = 1 To season.Number_Of_Breaks
                    Dim breaks As New DataGridViewTextBoxColumn
                    breaks.HeaderText = sBreakName & i
                    breaks.Name = sBreakName & i
                    breaks.Visible = True
                    dgv.Columns.Add(breaks)
                Next

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                ' Fill docking makes the fixed size above only a starting size inside the tab
                ' page.
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupDataGridView->" & ex.Message, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Adds one row per player in dtblPlayers with blank break cells, then places each stored value
    ''' in the row whose hidden Player_ID matches, in the column for its break.
    ''' </summary>
    Private Sub PopulatePlayerDataGrid(ByRef dgv As DataGridView, Optional ByRef dtblFieldTotals As DataTable = Nothing)
        Try
            Dim iPlayerID As Integer = 0
            Dim iFieldValue As Integer
            Dim iBreakNumber As Integer
            ' VB array bounds are inclusive, so 1 + breaks gives 2 + breaks elements, one per grid
            ' column; with 4 breaks that is id, name and four blanks.
            Dim sPlayerRow(1 + season.Number_Of_Breaks) As String
            For i As Integer = 0 To dtblPlayers.Rows.Count - 1
                sPlayerRow(0) = util.DsStrField(dtblPlayers, i, "Player_ID", False, Nothing)
                sPlayerRow(1) = util.DsStrField(dtblPlayers, i, "Player_Name", False, Nothing)
                For j As Integer = 1 To season.Number_Of_Breaks
                    sPlayerRow(j + 1) = ""
                Next
                dgv.Rows.Add(sPlayerRow)
            Next
            If Not dtblFieldTotals Is Nothing Then
                For i As Integer = 0 To dtblFieldTotals.Rows.Count - 1
                    iPlayerID = util.DsIntField(dtblFieldTotals, i, "Player_ID", 0)
                    iFieldValue = util.DsIntField(dtblFieldTotals, i, "Field_Value", 0)
                    ' A missing Break_Number reads as 1.
                    iBreakNumber = util.DsIntField(dtblFieldTotals, i, "Break_Number", 1)
                    For j As Integer = 0 To dgv.Rows.Count - 1
                        ' The search stops at the first matching row; a value whose player is not
                        ' in dtblPlayers is not shown.
                        If dgv.Rows(j).Cells(0).FormattedValue = iPlayerID Then
                            ' Break 1 goes to column 2 and break 3 to column 4, the inverse of the
                            ' iCol - 1 used when saving.
                            dgv.Rows(j).Cells(1 + iBreakNumber).Value = iFieldValue
                            Exit For
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            Throw New Exception("frmGameResults.PopulatePlayerDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as SetupPlayerTotals, but for opponent fields from GetResultFields(False, True),
    ''' opponent grids and tabctrlOpponentTotals.
    ''' </summary>
    Private Sub SetupOpponentTotals()
        Try
            Dim dgv As DataGridView
            Dim dtblFieldResults As New DataTable
            Dim dtblResultFields As DataTable = resultfield.GetResultFields(False, True)
            For i As Integer = 0 To dtblResultFields.Rows.Count - 1
                Dim tabpage As New TabPage
                tabpage.Name = "page" & util.DsIntField(dtblResultFields, i, "Field_ID", 0)
                tabpage.Text = util.DsStrField(dtblResultFields, i, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(dtblResultFields, i, "Field_Name", False, Nothing), False)
                fieldresult.Field_ID = util.DsIntField(dtblResultFields, i, "Field_ID", 0)
                dtblFieldResults = fieldresult.GetResultForGameAndFieldID(False)
                PopulateOpponentDataGrid(dgv, dtblFieldResults)
                tabpage.Controls.Add(dgv)
                tabctrlOpponentTotals.Controls.Add(tabpage)
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupOpponentTotals->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Adds the single opponent row, then writes each stored value into the column for its break.
    ''' The index is break minus one because opponent grids have no id or name columns, e.g. break 2
    ''' goes to column 1; values with the same break overwrite each other, so the last one read is
    ''' shown.
    ''' </summary>
    Private Sub PopulateOpponentDataGrid(ByRef dgv As DataGridView, Optional ByRef dtblFieldTotals As DataTable = Nothing)
        Try
            Dim iFieldValue As Integer
            Dim iBreakNumber As Integer
            dgv.Rows.Add()
            If Not dtblFieldTotals Is Nothing Then
                For i As Integer = 0 To dtblFieldTotals.Rows.Count - 1
                    iFieldValue = util.DsIntField(dtblFieldTotals, i, "Field_Value", 0)
                    iBreakNumber = util.DsIntField(dtblFieldTotals, i, "Break_Number", 1)
                    dgv.Rows(0).Cells(iBreakNumber - 1).Value = iFieldValue
                Next
            End If
        Catch ex As Exception
            Throw New Exception("frmGameResults.PopulateOpponentDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the loaded team, season and game values into the header labels and the results box.
    ''' </summary>
    Private Sub ShowGameInfo()
        Try
            lblTeam.Text = "Team: " & team.Team_Name
            lblSeason.Text = "Season: " & season.Season_Name
            lblGameNum.Text = "Game Number: " & game.Game_Number
            lblGameDate.Text = "Game Date: " & game.Game_Date
            lblPlayedAgainst.Text = "Played Against: " & game.Played_Against
            txtGameResults.Text = game.Game_Results
        Catch ex As Exception
            Throw New Exception("frmGameResults.ShowGameInfo->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Goals are saved first, then the field totals; if SaveGoals throws, the totals are not saved
    ''' and the user sees one error.
    ''' </summary>
    Private Sub cmdSaveOurResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveOurResults.Click
        Try
            'Save goals
            SaveGoals(True)
            SaveOurUserResults()
            notify.SuccessNotification("Player Results Saved", "Success")
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not save results.", err.InsertError("frmGameResults.cmdSaveOurResults_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Walks the player total tabs, takes the field id back out of each tab name, deletes the
    ''' stored values for that field and our team, then saves the tab's grid again.
    ''' </summary>
    Private Sub SaveOurUserResults()
        Try
            Dim i As Integer = 1
            Dim sField As String = ""
            ' This grid is created only for its type, which the loop compares against each control
            ' on a page.
            Dim dgv As New DataGridView
            'Save field values
            For Each page As TabPage In tabctrlPlayerTotals.TabPages
                ' The counter makes the loop pass over the first page and read field ids from the
                ' names of the rest.
                If i > 1 Then
                    ' Drops the four-letter "page" prefix, e.g. "page12" becomes "12", which is
                    ' then assigned to Field_ID.
                    sField = Microsoft.VisualBasic.Right(page.Name, page.Name.Length - 4)
                    fieldresult.Field_ID = sField
                    For Each ctrl As Control In page.Controls
                        If ctrl.GetType Is dgv.GetType Then
                            ' Delete comes before add, so values cleared or set to 0 in the grid
                            ' do not survive and saved values are not added twice.
                            fieldresult.DeleteResultForGameAndFieldID(True)
                            SaveOurResults(ctrl)
                        End If
                    Next
                End If
                i += 1
            Next
        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveOurUserResults->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stores each numeric cell above 0 in the break columns as one result, using the Field_ID
    ''' already set by the caller; blank, text and zero cells are skipped, and the caller's delete
    ''' is what removes them from storage.
    ''' </summary>
    Private Sub SaveOurResults(ByRef dgv As DataGridView)
        Try
            For iRow As Integer = 0 To dgv.Rows.Count - 1
                For iCol As Integer = 2 To dgv.Columns.Count - 1
                    If dgv.Rows(iRow).Cells(iCol).FormattedValue <> "" And IsNumeric(dgv.Rows(iRow).Cells(iCol).FormattedValue) Then
                        If dgv.Rows(iRow).Cells(iCol).FormattedValue > 0 Then
                            ' Column 2 is break 1, e.g. a value typed in column 4 is saved as
                            ' break 3.
                            fieldresult.Break_Number = iCol - 1
                            fieldresult.Player_ID = dgv.Rows(iRow).Cells(0).FormattedValue
                            fieldresult.Field_Value = dgv.Rows(iRow).Cells(iCol).FormattedValue
                            fieldresult.Is_Our_Team = True
                            fieldresult.AddResults()
                        End If
                    End If
                Next
            Next
            ' Loads the result field record matching the field just saved into resultfield.
            resultfield.Field_ID = fieldresult.Field_ID
            resultfield.GetResultFieldForID()
        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveOurResults->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces all stored goals for one side of the game: deletes them, re-adds one record per
    ''' positive cell, then refreshes that side's score box from the stored count. Our grid starts
    ''' at column 2 and maps column j to break j - 1; the opponent grid starts at column 0 and maps
    ''' column j to break j + 1.
    ''' </summary>
    Private Sub SaveGoals(ByVal bIsOurTeam As Boolean)
        Try
            goal.DeleteGoalsForGameID(bIsOurTeam)
            Dim i As Integer
            Dim j As Integer
            If bIsOurTeam Then
                'Save player goals
                For i = 0 To dgvPlayerGoals.Rows.Count - 1
                    For j = 2 To dgvPlayerGoals.Columns.Count - 1
                        If dgvPlayerGoals.Rows(i).Cells(j).FormattedValue <> "" And IsNumeric(dgvPlayerGoals.Rows(i).Cells(j).FormattedValue) Then
                            If dgvPlayerGoals.Rows(i).Cells(j).FormattedValue > 0 Then
                                goal.Break_Number = j - 1
                                goal.Player_ID = dgvPlayerGoals.Rows(i).Cells(0).FormattedValue
                                goal.Goals = dgvPlayerGoals.Rows(i).Cells(j).FormattedValue
                                goal.Is_Our_Team = bIsOurTeam
                                goal.AddGoals()
                            End If
                        End If
                    Next
                Next
                txtOurScore.Text = goal.GetGoalCountForGameID(True)
            Else
                'Save opponent goals
                For i = 0 To dgvOpponentGoals.Rows.Count - 1
                    For j = 0 To dgvOpponentGoals.Columns.Count - 1
                        If dgvOpponentGoals.Rows(i).Cells(j).FormattedValue <> "" And IsNumeric(dgvOpponentGoals.Rows(i).Cells(j).FormattedValue) Then
                            If dgvOpponentGoals.Rows(i).Cells(j).FormattedValue > 0 Then
                                ' Column 0 is break 1, e.g. a value in column 2 is saved as break
                                ' 3.
                                goal.Break_Number = j + 1
                                ' Opponent goals carry Player_ID -1, as no player row exists for
                                ' them.
                                goal.Player_ID = -1
                                goal.Goals = dgvOpponentGoals.Rows(i).Cells(j).FormattedValue
                                goal.Is_Our_Team = bIsOurTeam
                                goal.AddGoals()
                            End If
                        End If
                    Next
                Next
                txtTheirScore.Text = goal.GetGoalCountForGameID(False)
            End If
        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveGoals->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same order as the player save: goals first, then the opponent field totals.
    ''' </summary>
    Private Sub cmdSaveOpponentResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveOpponentResults.Click
        Try
            'Save goals
            SaveGoals(False)
            SaveOpponentUserResults()
            notify.SuccessNotification("Opponent Results Saved!", "Success")
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not save results.", err.InsertError("frmGameResults.cmdSaveOpponentResults_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Opponent version of SaveOurUserResults; it passes over the first page of
    ''' tabctrlOpponentTotals the same way and deletes with Is_Our_Team False.
    ''' </summary>
    Private Sub SaveOpponentUserResults()
        Try
            Dim i As Integer = 1
            Dim sField As String = ""
            Dim dgv As New DataGridView
            'Save field values
            For Each page As TabPage In tabctrlOpponentTotals.TabPages
                If i > 1 Then
                    sField = Microsoft.VisualBasic.Right(page.Name, page.Name.Length - 4)
                    fieldresult.Field_ID = sField
                    For Each ctrl As Control In page.Controls
                        If ctrl.GetType Is dgv.GetType Then
                            fieldresult.DeleteResultForGameAndFieldID(False)
                            SaveOpponentResults(ctrl)
                        End If
                    Next
                End If
                i += 1
            Next
        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveOpponentUserResults->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Saves each positive numeric cell of the single opponent row as break column + 1 with
    ''' Player_ID -1, so column 0 is break 1.
    ''' </summary>
    Private Sub SaveOpponentResults(ByRef dgv As DataGridView)
        Try
            For iRow As Integer = 0 To dgv.Rows.Count - 1
                For iCol As Integer = 0 To dgv.Columns.Count - 1
                    If dgv.Rows(iRow).Cells(iCol).FormattedValue <> "" And IsNumeric(dgv.Rows(iRow).Cells(iCol).FormattedValue) Then
                        If dgv.Rows(iRow).Cells(iCol).FormattedValue > 0 Then
                            fieldresult.Break_Number = iCol + 1
                            fieldresult.Player_ID = -1
                            fieldresult.Field_Value = dgv.Rows(iRow).Cells(iCol).FormattedValue
                            fieldresult.Is_Our_Team = False
                            fieldresult.AddResults()
                        End If
                    End If
                Next
            Next
            resultfield.Field_ID = fieldresult.Field_ID
            resultfield.GetResultFieldForID()
        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveOpponentResults->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes only the free-text results back to the loaded game and updates it; goals and totals
    ''' are saved by the other two buttons.
    ''' </summary>
    Private Sub cmdSaveTeamResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveTeamResults.Click
        Try
            game.Game_Results = txtGameResults.Text
            game.UpdateGame()
            notify.SuccessNotification("Team Results Saved!", "Success")
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not save results.", err.InsertError("frmGameResults.cmdSaveTeamResults_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Must be set before the form is shown; Load throws while it is still -1.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property
    ''' <summary>
    ''' Like Season_ID, must be set before the form is shown or Load throws.
    ''' </summary>
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal value As Integer)
            iGameID = value
        End Set
    End Property
End Class
