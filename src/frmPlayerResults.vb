''' <summary>
''' Shows a season's scoring for one team in read-only grids: a goals grid and one tab per result
''' field for the team's players, and the same set for the opponent in a single row. The season ID
''' must be set through Season_ID before the form loads. Load then fetches the season and team and
''' builds a shared player list. For each grid it calls SetupDataGridView to create the columns, a
''' populate method to add per-break values, and AddTotalsColumnAndRow to sum them. Player grids
''' have a hidden ID column, a name column, one column per break ("Half n" when the season has two
''' breaks, "Quarter n" otherwise) and a Total column, while opponent grids drop the ID and name
''' columns. Helper errors are rethrown with the method name prefixed, and Load reports the chained
''' message.
''' </summary>
Public Class frmPlayerResults
    ''' <summary>
    ''' The value -1 means no season was passed in, and Load throws if it is still -1.
    ''' </summary>
    Private iSeasonID As Integer = -1
    Private team As clsTeams
    Private season As clsSeasons
    Private game As clsGames
    Private player As clsPlayers
    Private goal As clsGoals
    Private resultfield As clsResultFields
    Private fieldresult As clsFieldResults
    ''' <summary>
    ''' Built once in Load and reused by every player grid, so the goals grid and each result tab
    ''' list the same players in the same order.
    ''' </summary>
    Private dtblPlayers As DataTable
    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    Private notify As clsNotify

    ''' <summary>
    ''' Season and team must be loaded before any grid, because SetupDataGridView and the populate
    ''' methods read season.Number_Of_Breaks and season.Season_ID. A failure in any helper arrives
    ''' here with its chain of method-name prefixes, and is logged and shown to the user instead of
    ''' escaping the Load handler.
    ''' </summary>
    Private Sub frmPlayerResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            team = New clsTeams()
            season = New clsSeasons()
            game = New clsGames()
            player = New clsPlayers()
            resultfield = New clsResultFields()
            fieldresult = New clsFieldResults()
            goal = New clsGoals()
            util = New clsUtilityLib()
            myutil = New clsLineupUtilLib()
            notify = New clsNotify()

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to the form.")
            End If

            ' Team_ID comes from the loaded season, so the season lookup has to run before the
            ' team lookup.
            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            team.Team_ID = season.Team_ID
            team.GetTeamForID()

            'Load the Game/Team/Opponent Info
            ShowGameInfo()

            ' Both objects get the season before BuildPlayersDataTable and the populate methods
            ' use them; PopulatePlayerDataGrid sets fieldresult.Season_ID again for each player.
            player.Season_ID = iSeasonID
            fieldresult.Season_ID = iSeasonID
            dtblPlayers = BuildPlayersDataTable()

            'Do Goals first because they are always there
            SetupDataGridView(dgvPlayerGoals, "PlayerGoals", True)
            ' A field ID of -1 selects the goals query instead of a result-field query.
            PopulatePlayerDataGrid(dgvPlayerGoals, -1)
            AddTotalsColumnAndRow(dgvPlayerGoals, True)

            SetupPlayerTotals()

            ' False builds the grid without ID and name columns, so break 1 lands in column 0.
            SetupDataGridView(dgvOpponentGoals, "OpponentGoals", False)
            PopulateOpponentDataGrid(dgvOpponentGoals, -1)
            AddTotalsColumnAndRow(dgvOpponentGoals, False)

            SetupOpponentTotals()

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmPlayerResults.frmPlayerResults_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Both objects must already be loaded by Load, since only their names are read here.
    ''' </summary>
    Private Sub ShowGameInfo()
        Try
            lblTeam.Text = "Team: " & team.Team_Name
            lblSeason.Text = "Season: " & season.Season_Name

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.ShowGameInfo->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one row per season player, with Player_ID, Player_Name and one integer column per
    ''' break. Only the ID and name are read back, by PopulatePlayerDataGrid, and a missing ID reads
    ''' as 0 through the util.DsIntField default.
    ''' </summary>
    Private Function BuildPlayersDataTable() As DataTable
        Try
            Dim dtblHeader As New DataTable
            Dim cCol As DataColumn
            Dim row As DataRow
            Dim dtblSeasonPlayers As DataTable
            Dim sBreakName As String = "Quarter "

            ' Player ID Column
            cCol = New DataColumn("Player_ID", GetType(System.Int32))
            dtblHeader.Columns.Add(cCol)

            ' Player Name Column
            cCol = New DataColumn("Player_Name", GetType(System.String))
            dtblHeader.Columns.Add(cCol)

            ' With 2 breaks the columns are "Half 1" and "Half 2", and with 4 they are "Quarter 1"
            ' to "Quarter 4". The trailing space in the prefix supplies the gap before the number.
            If season.Number_Of_Breaks = 2 Then
                sBreakName = "Half "
            End If

            ' Loop for the breaks
            For x = 1 To season.Number_Of_Breaks
                cCol = New DataColumn(sBreakName & x, GetType(System.Int32))
                dtblHeader.Columns.Add(cCol)
            Next

            dtblSeasonPlayers = player.GetPlayersForSeasonID(False)
            For intX = 0 To dtblSeasonPlayers.Rows.Count - 1 Step 1
                row = dtblHeader.NewRow()
                row("Player_ID") = util.DsIntField(dtblSeasonPlayers, intX, "Player_ID", 0)
                row("Player_Name") = util.DsStrField(dtblSeasonPlayers, intX, "Player_Name", False, Nothing)
                dtblHeader.Rows.Add(row)
            Next intX

            BuildPlayersDataTable = dtblHeader

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.BuildPlayersDataTable->" & ex.Message, ex)
        End Try

    End Function
    ''' <summary>
    ''' Adds one tab for each row returned by resultfield.GetResultFields(True, True), each holding
    ''' a new grid built by the same three steps as the goals grid. Tab names are "page" plus
    ''' Field_ID, and the tab text is the field name.
    ''' </summary>
    Private Sub SetupPlayerTotals()
        Try
            Dim dtblFields As New DataTable
            Dim dgv As DataGridView
            Dim tab As TabPage


            dtblFields = resultfield.GetResultFields(True, True)

            For x = 0 To dtblFields.Rows.Count - 1
                tab = New TabPage()
                tab.Name = "page" & util.DsIntField(dtblFields, x, "Field_ID", 0)
                tab.Text = util.DsStrField(dtblFields, x, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(dtblFields, x, "Field_Name", False, Nothing), True)
                PopulatePlayerDataGrid(dgv, util.DsIntField(dtblFields, x, "Field_ID", 0))
                AddTotalsColumnAndRow(dgv, True)
                tab.Controls.Add(dgv)
                tabctrlPlayerTotals.Controls.Add(tab)
            Next

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.SetupPlayerTotals->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clears and rebuilds the columns, so the same method works on designer grids and new ones.
    ''' For our team with N breaks, column 0 is the hidden Player_ID, 1 is Player_Name, 2 to N+1 are
    ''' the breaks and N+2 is Total. For the opponent, the breaks are 0 to N-1 and Total is N. The
    ''' populate and totals methods index cells by these positions, so changing the column order
    ''' breaks them.
    ''' </summary>
    Private Sub SetupDataGridView(ByRef dgv As DataGridView, ByVal sFieldName As String, ByVal bIsOurTeam As Boolean)
        Dim cColTextBox As DataGridViewTextBoxColumn
        Dim cColPlayer_ID As DataGridViewTextBoxColumn
        Dim cColPlayer As DataGridViewTextBoxColumn
        Dim sBreakName As String = "Quarter "

        Try
            dgv.Rows.Clear()
            dgv.Columns.Clear()

            ' Set various property values for the DataGridView.
            With dgv.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgv.Font, FontStyle.Bold)
            End With

            With dgv
                ' Together with ReadOnly, this leaves cell values to be written by code only.
                .EditMode = DataGridViewEditMode.EditProgrammatically
                .Name = "dgv" & sFieldName
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
                .RowHeadersVisible = False
                .ReadOnly = True
                If bIsOurTeam Then
                    ' add the ID Column
                    cColPlayer_ID = New DataGridViewTextBoxColumn()
                    cColPlayer_ID.HeaderText = "Player_ID"
                    cColPlayer_ID.Name = "Player_ID"
                    ' Hidden but needed, because PopulatePlayerDataGrid matches result rows
                    ' against cell 0.
                    cColPlayer_ID.Visible = False
                    dgv.Columns.Add(cColPlayer_ID)

                    ' add the Name Column
                    cColPlayer = New DataGridViewTextBoxColumn()
                    cColPlayer.HeaderText = "Player"
                    cColPlayer.Name = "Player_Name"
                    dgv.Columns.Add(cColPlayer)
                End If

                If season.Number_Of_Breaks = 2 Then
                    sBreakName = "Half "
                End If

                ' Loop for the breaks
                For x = 1 To season.Number_Of_Breaks
                    cColTextBox = New DataGridViewTextBoxColumn()
                    cColTextBox.HeaderText = sBreakName & x
                    cColTextBox.Name = sBreakName & x
                    cColTextBox.Visible = True
                    dgv.Columns.Add(cColTextBox)
                Next

                ' add the Total Column
                cColTextBox = New DataGridViewTextBoxColumn()
                cColTextBox.HeaderText = "Total"
                cColTextBox.Name = "Total"
                dgv.Columns.Add(cColTextBox)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                ' Docking fills the parent, which overrides the Location and Size set above.
                .Dock = DockStyle.Fill
            End With

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.SetupDataGridView->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' For each shared player, adds a grid row, then fetches that player's goals (iFieldID -1) or
    ''' that player's values for the field, and adds each value into the player's break cell. Break
    ''' b goes to cell 1+b, so with quarters a Break_Number of 3 lands in column 4, "Quarter 3".
    ''' Values for the same break are summed, so 2 and then 1 gives 3.
    ''' </summary>
    Private Sub PopulatePlayerDataGrid(ByRef dgv As DataGridView, ByVal iFieldID As Integer)
        Dim dtbl As DataTable
        Dim brk As Integer
        Dim iNew As Integer
        Dim player_ID As Integer
        Dim sRowData() As String
        Dim iValue As Integer
        Dim playerrow As Integer
        Dim sExistingValue As String

        Try
            ' An upper bound of 2+N gives N+3 slots, one per grid column, so dgv.Rows.Add receives
            ' as many values as there are columns.
            ReDim sRowData(2 + season.Number_Of_Breaks)
            For gridrow = 0 To dtblPlayers.Rows.Count - 1
                sRowData(0) = util.DsIntField(dtblPlayers, gridrow, "Player_ID", 0)
                sRowData(1) = util.DsStrField(dtblPlayers, gridrow, "Player_Name", False, Nothing)
                For brk = 1 To season.Number_Of_Breaks
                    ' The slots are blanked on every pass because the same array is reused for
                    ' each player.
                    sRowData(brk + 2) = ""
                Next

                ' This adds a row to the datagrid
                dgv.Rows.Add(sRowData)

                If iFieldID <> -1 Then
                    ' We are doing a result type
                    fieldresult.Player_ID = util.DsIntField(dtblPlayers, gridrow, "Player_ID", 0)
                    fieldresult.Season_ID = season.Season_ID
                    fieldresult.Field_ID = iFieldID
                    dtbl = New DataTable
                    dtbl = fieldresult.GetResultForSeasonPlayerAndFieldID
                Else
                    ' We are doing the goals.
                    goal.Season_ID = season.Season_ID
                    goal.Player_ID = util.DsIntField(dtblPlayers, gridrow, "Player_ID", 0)
                    dtbl = New DataTable
                    dtbl = goal.GetGoalsForSeasonIDAndPlayerID
                End If


                If Not dtbl Is Nothing Then
                    ' Populate the row.
                    For x = 0 To dtbl.Rows.Count - 1
                        ' Loop through the result table so we get the row index for the player
                        player_ID = util.DsIntField(dtbl, x, "Player_ID", 0)
                        iNew = util.DsIntField(dtbl, x, "Field_Value", 0)
                        ' A missing break number defaults to 1, which sends the value to the first
                        ' break column.
                        brk = util.DsIntField(dtbl, x, "Break_Number", 1)
                        ' Next loop through the player field loop looking for the right player and break
                        For playerrow = 0 To dgv.Rows.Count - 1
                            If dgv.Rows(playerrow).Cells(0).FormattedValue = player_ID Then
                                'OK, we found the row and column, get the existing value
                                sExistingValue = dgv.Rows(playerrow).Cells(1 + brk).FormattedValue
                                ' A blank cell does not parse, so the first value is written as it
                                ' is and later values for the same break are added to it.
                                If Int32.TryParse(sExistingValue, iValue) Then
                                    dgv.Rows(playerrow).Cells(1 + brk).Value = iValue + iNew
                                Else
                                    dgv.Rows(playerrow).Cells(1 + brk).Value = iNew
                                End If
                                Exit For

                            End If
                        Next playerrow

                    Next

                End If

            Next gridrow

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.PopulatePlayerDataGrid->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors SetupPlayerTotals for the opponent, with one tab per field from
    ''' GetResultFields(False, True). Each grid is built without ID and name columns and filled by
    ''' PopulateOpponentDataGrid.
    ''' </summary>
    Private Sub SetupOpponentTotals()
        Try
            Dim dtblFields As New DataTable
            Dim dgv As DataGridView
            Dim tab As TabPage


            dtblFields = resultfield.GetResultFields(False, True)

            For x = 0 To dtblFields.Rows.Count - 1
                tab = New TabPage()
                tab.Name = "page" & util.DsIntField(dtblFields, x, "Field_ID", 0)
                tab.Text = util.DsStrField(dtblFields, x, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(dtblFields, x, "Field_Name", False, Nothing), False)
                PopulateOpponentDataGrid(dgv, util.DsIntField(dtblFields, x, "Field_ID", 0))
                AddTotalsColumnAndRow(dgv, False)
                tab.Controls.Add(dgv)
                tabctrlOpponentTotals.Controls.Add(tab)
            Next

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.SetupOpponentTotals->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches every opponent goal (iFieldID -1) or every opponent value for the field in the
    ''' season, and adds each into grid row 0 at cell Break_Number - 1. No row is added here, so row
    ''' 0 must already exist in the grid. Two values of 1 and 2 with Break_Number 2 give 3 in column
    ''' 1.
    ''' </summary>
    Private Sub PopulateOpponentDataGrid(ByRef dgv As DataGridView, ByVal iFieldID As Integer)
        Dim dtbl As DataTable
        Dim brk As Integer
        Dim iNew As Integer
        Dim iValue As Integer
        Dim sExistingValue As String

        Try

            If iFieldID <> -1 Then
                fieldresult.Season_ID = season.Season_ID
                fieldresult.Field_ID = iFieldID
                dtbl = New DataTable
                dtbl = fieldresult.GetResultsForSeasonAndFieldID(False)
            Else
                goal.Season_ID = season.Season_ID
                dtbl = goal.GetGoalsForSeasonID(False)
            End If

            If Not dtbl Is Nothing Then
                ' Populate the row.  There is no need to search for the right row. Only one row
                For x = 0 To dtbl.Rows.Count - 1
                    ' Loop through the result table and add each value to its break column
                    iNew = util.DsIntField(dtbl, x, "Field_Value", 0)
                    brk = util.DsIntField(dtbl, x, "Break_Number", 1)
                    sExistingValue = dgv.Rows(0).Cells(brk - 1).FormattedValue
                    If Int32.TryParse(sExistingValue, iValue) Then
                        dgv.Rows(0).Cells(brk - 1).Value = iNew + iValue
                    Else
                        dgv.Rows(0).Cells(brk - 1).Value = iNew
                    End If
                Next

            End If

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.PopulateOpponentDataGrid->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' For each row, sums the numeric cells from dstart through the last column into the Total
    ''' cell, skipping blank and non-numeric cells. For player grids it then fills the grid's
    ''' new-row placeholder with the per-column sums as a totals row. With quarters, a row holding 2
    ''' in Q1 and 1 in Q3 gets a Total of 3.
    ''' </summary>
    Private Sub AddTotalsColumnAndRow(ByRef dgv As DataGridView, ByVal bIsOurTeam As Boolean)
        Dim x, y As Integer
        Dim sVal As String
        Dim iVal As Integer
        Dim iSum As Integer = 0
        Dim breaksum As Integer
        Dim bolddef As Font
        Dim rownumb As Integer
        Dim dstart As Integer = 2

        Try
            bolddef = New Font(dgv.Font, FontStyle.Bold)

            ' Opponent grids have no ID or name columns, so summing starts at column 0; starting
            ' at 2 for player grids skips the hidden ID and the name.
            If bIsOurTeam = False Then dstart = 0

            ' Add the row totals
            For y = 0 To dgv.Rows.Count - 1
                iSum = 0
                ' The range includes the Total column itself, which is still blank at this point
                ' and so adds nothing.
                For x = dstart To dgv.Columns.Count - 1
                    sVal = dgv.Rows(y).Cells(x).FormattedValue.ToString
                    If Int32.TryParse(sVal, iVal) Then
                        iSum = iSum + iVal
                    End If
                Next
                dgv.Rows(y).Cells("Total").Value = iSum
                dgv.Rows(y).Cells("Total").Style.BackColor = Color.LightGreen
                dgv.Rows(y).Cells("Total").Style.Font = bolddef
            Next

            If bIsOurTeam Then
                ' NewRowIndex is the placeholder row at the bottom, which becomes the
                ' column-totals row; this depends on the grid allowing new rows.
                rownumb = dgv.NewRowIndex

                For x = dstart To dgv.Columns.Count - 1
                    breaksum = 0
                    ' The totals row is included in its own sum, but its cells hold nothing except
                    ' the 0 written into Total above, so the sums are unchanged.
                    For y = 0 To dgv.Rows.Count - 1
                        sVal = dgv.Rows(y).Cells(x).FormattedValue.ToString
                        If Int32.TryParse(sVal, iVal) Then
                            breaksum = breaksum + iVal
                        End If
                    Next
                    dgv.Rows(rownumb).Cells(x).Value = breaksum
                    dgv.Rows(rownumb).Cells(x).Style.Font = bolddef
                    ' The last column holds the grand total of all row totals and is styled apart
                    ' from the per-break sums.
                    If x < dgv.Columns.Count - 1 Then
                        dgv.Rows(rownumb).Cells(x).Style.BackColor = Color.LightGreen
                    Else
                        dgv.Rows(rownumb).Cells(x).Style.ForeColor = Color.Yellow
                        dgv.Rows(rownumb).Cells(x).Style.BackColor = Color.Green
                    End If
                Next
            End If

        Catch ex As Exception
            Throw New Exception("frmPlayerResults.AddTotalsColumnAndRow->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has to be set before the form's Load runs; Load reads it once, so setting it later does not
    ''' reload the grids.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

End Class
