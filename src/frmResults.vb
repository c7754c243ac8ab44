' Shows match results for a team, a season or a single player, chosen by three radio buttons, with
' team, season and player combo boxes that fill one another in cascade. The Get Results button
' copies the selection into the shared clsGoals object and then runs the helpers: won/lost/tied
' counts, goals for and against, and one results grid row per season for us and for the opponent.
' Player mode fills only our grid and a running player goal total. Helpers wrap failures with
' their own name and rethrow, and the event handlers turn them into a logged error notification.
' Callers may preset Team_ID and Season_ID before the form loads.
Option Explicit On

Public Class frmResults
    Dim util As clsUtilityLib
    Dim myutil As New clsLineupUtilLib
    Dim goal As New clsGoals
    ''' <summary>
    ''' Running total of player goals, added to by AddResultRowToTable for each season row and reset
    ''' to zero by each player-mode click before the rows are built.
    ''' </summary>
    Dim iPlayerGoalCnt As Integer = 0
    ''' <summary>
    ''' Set through the Season_ID property before the form is shown; -1 means no preset, and Load
    ''' only applies a preset when both IDs are above zero.
    ''' </summary>
    Dim iSeasonID As Integer = -1
    Dim iTeamID As Integer = -1
    Dim notify As clsNotify

    Private Sub frmResults_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            notify = New clsNotify

            myutil.FillTeamsComboBox(cbTeams)

            ' The team is selected before the season because changing the team selection refills
            ' cbSeasons for that team, so the preset season can then be found in the list.
            If iTeamID > 0 And iSeasonID > 0 Then
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If

            lblTotalPlayerGoals.Visible = False
            txtTotalPlayerGoals.Visible = False

        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", _
              errhand.InsertError("frmResults.frmResults_Load->" & ex.Message), _
              "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Cascades the selection: a new team reloads its seasons, and the new season selection in turn
    ''' reloads the players through cbSeasons_SelectedIndexChanged.
    ''' </summary>
    Private Sub cbTeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errhand.InsertError("frmResults.cbTeams_SelectedIndexChanged->" & ex.Message), _
            "Program Error")
        End Try
    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            myutil.FillPlayersComboBox(cbPlayers, clsLineupUtilLib.LimitPlayerResults.LimitBySeason, CInt(cbSeasons.SelectedValue), -1, False, False)
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errhand.InsertError("frmResults.cbSeasons_SelectedIndexChanged->" & ex.Message), _
            "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Classifies each game row by comparing our goals to theirs, for example 3-1 counts as won,
    ''' 1-3 as lost and 2-2 as tied. In player mode the table stays empty, so all three counts show
    ''' zero.
    ''' </summary>
    Private Sub GetWonLostResults()
        Try
            Dim dtbl As New DataTable
            Dim intRow, iOurGoals, iTheirGoals As Integer
            Dim intWon As Integer = 0
            Dim intLost As Integer = 0
            Dim intTied As Integer = 0

            If rdoResultForTeam.Checked Then
                ' Sets the team on the shared goal object again, so this method does not depend on
                ' the click handler having done it.
                goal.Team_ID = cbTeams.SelectedValue
                dtbl = goal.GetGameGoalsForTeam
            ElseIf rdoResultForSeason.Checked Then
                goal.Season_ID = CInt(cbSeasons.SelectedValue)
                dtbl = goal.GetGameGoalsForSeason()
            ElseIf rdoResultForPlayer.Checked Then
                'Does not apply to player
            End If

            For intRow = 0 To dtbl.Rows.Count - 1
                iOurGoals = util.DsIntField(dtbl, intRow, "our_goals", 0)
                iTheirGoals = util.DsIntField(dtbl, intRow, "their_goals", 0)

                If iOurGoals > iTheirGoals Then
                    intWon += 1
                ElseIf iOurGoals < iTheirGoals Then
                    intLost += 1
                Else
                    intTied += 1
                End If
            Next intRow

            txtWon.Text = CStr(intWon)
            txtLost.Text = CStr(intLost)
            txtTied.Text = CStr(intTied)
        Catch ex As Exception
            Throw New Exception("frmResults.GetWonLostResults->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The True argument asks for our goals and False for the opponent's. This relies on
    ''' cmdGetResults_Click having already set Team_ID or Season_ID on the shared goal object.
    ''' </summary>
    Private Sub GetGoalCounts()
        Try
            If rdoResultForTeam.Checked Then
                txtGoalsFor.Text = CStr(goal.GetGoalCountForTeamID(True))
                txtGoalsAgainst.Text = CStr(goal.GetGoalCountForTeamID(False))
            ElseIf rdoResultForSeason.Checked Then
                txtGoalsFor.Text = CStr(goal.GetGoalCountForSeasonID(True))
                txtGoalsAgainst.Text = CStr(goal.GetGoalCountForSeasonID(False))
            ElseIf rdoResultForPlayer.Checked Then
                'Does not apply to player
            End If

        Catch ex As Exception
            Throw New Exception("frmResults.GetGoalCounts->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one results table for our side (True) or the opponent (False) and binds it to the
    ''' matching grid. Columns come from the result field list and rows come from the seasons in
    ''' scope: every season of the team, only the selected season, or each season the selected
    ''' player has in that team.
    ''' </summary>
    Private Sub GetResults(ByVal bOurResults As Boolean)
        Try
            Dim results As clsResultFields = New clsResultFields
            Dim seasons As New clsSeasons
            Dim dtblFields As DataTable = results.GetResultFields(bOurResults, True)
            Dim dtblResults As DataTable = BuildResultsDataTable(dtblFields)
            Dim intRow As Integer
            Dim dtblSeasons As DataTable

            If rdoResultForTeam.Checked Then
                seasons.Team_ID = CInt(cbTeams.SelectedValue)
                dtblSeasons = seasons.GetSeasonsForTeam
                For intRow = 0 To dtblSeasons.Rows.Count - 1
                    AddResultRowToTable(dtblFields, dtblResults, _
                    util.DsStrField(dtblSeasons, intRow, "Season_Name", False, Nothing), _
                    util.DsIntField(dtblSeasons, intRow, "Season_ID", 0), _
                    bOurResults)
                Next intRow
            ElseIf rdoResultForSeason.Checked Then
                AddResultRowToTable(dtblFields, dtblResults, _
                    cbSeasons.Text, CInt(cbSeasons.SelectedValue), bOurResults)
            ElseIf rdoResultForPlayer.Checked Then
                dtblSeasons = seasons.GetSeasonsForTeamAndPlayerID(CInt(cbTeams.SelectedValue), CInt(cbPlayers.SelectedValue))
                For intRow = 0 To dtblSeasons.Rows.Count - 1
                    seasons.Season_ID = util.DsIntField(dtblSeasons, intRow, "Season_ID", 0)
                    ' Reloads the season by ID so the row can show its name, since the
                    ' player-season query is read here only for Season_ID.
                    seasons.GetSeasonForSeasonID()
                    AddResultRowToTable(dtblFields, dtblResults, _
                       seasons.Season_Name, seasons.Season_ID, bOurResults)
                Next intRow
            End If

            If bOurResults Then
                dgvOurResults.DataSource = dtblResults
            Else
                dgvTheirResults.DataSource = dtblResults
            End If


        Catch ex As Exception
            Throw New Exception("frmResults.GetResults->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills one row: the season name, a goal count, and one count per result field stored under
    ''' that field's name. The same dtblFields that BuildResultsDataTable used must be passed in so
    ''' the column names match.
    ''' </summary>
    Private Sub AddResultRowToTable(ByRef dtblFields As DataTable, _
      ByRef dtblResults As DataTable, _
      ByVal sSeasonName As String, ByVal iSeasonID As Integer, ByVal bOurResults As Boolean)
        Try
            Dim drowResults As DataRow
            Dim intFieldRow As Integer
            Dim iFieldCnt As Integer
            Dim fldResults As New clsFieldResults

            drowResults = dtblResults.NewRow
            drowResults("Season") = sSeasonName

            If rdoResultForTeam.Checked Then
                ' In team mode the shared goal object's Season_ID is overwritten for each season
                ' row, which is why the click handler runs the team-level counts before
                ' GetResults.
                goal.Season_ID = iSeasonID
                drowResults("Goals") = goal.GetGoalCountForSeasonID(bOurResults)
            ElseIf rdoResultForSeason.Checked Then
                ' Season mode uses the Season_ID the click handler already put on the goal object.
                drowResults("Goals") = goal.GetGoalCountForSeasonID(bOurResults)
            ElseIf rdoResultForPlayer.Checked Then
                goal.Season_ID = iSeasonID
                drowResults("Goals") = goal.GetGoalCountForSeasonIDAndPlayerID
                ' Goals is a String column, so the cell value is converted back to a number as it
                ' is added. For example, seasons with 4 and 2 goals give a total of 6.
                iPlayerGoalCnt += drowResults("Goals")
            End If

            For intFieldRow = 0 To dtblFields.Rows.Count - 1
                fldResults.Season_ID = iSeasonID
                fldResults.Field_ID = util.DsIntField(dtblFields, intFieldRow, "Field_ID", 0)
                ' Team and season modes count results per season and field for the chosen side,
                ' while player mode narrows the count to the selected player.
                If rdoResultForPlayer.Checked = False Then
                    iFieldCnt = fldResults.GetResultCountForSeasonAndFieldID(bOurResults)
                Else
                    fldResults.Player_ID = CInt(cbPlayers.SelectedValue)
                    iFieldCnt = fldResults.GetResultCountForSeasonPlayerAndFieldID
                End If
                drowResults(util.DsStrField(dtblFields, intFieldRow, "Field_Name", False, Nothing)) = iFieldCnt
            Next intFieldRow

            dtblResults.Rows.Add(drowResults)

        Catch ex As Exception
            Throw New Exception("frmResults.AddResultRowToTable->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the Season and Goals text columns first, then one Integer column per result field in
    ''' list order. If two fields share a name, Columns.Add throws, and the error reaches the click
    ''' handler's notification.
    ''' </summary>
    Private Function BuildResultsDataTable(ByVal dtblFields As DataTable) As DataTable
        Try
            Dim dtblResults As New DataTable("Results")
            Dim dcolResults As DataColumn
            Dim intFieldRow As Integer

            dcolResults = New DataColumn("Season", GetType(String))
            dtblResults.Columns.Add(dcolResults)

            dcolResults = New DataColumn("Goals", GetType(String))
            dtblResults.Columns.Add(dcolResults)

            For intFieldRow = 0 To dtblFields.Rows.Count - 1
                dcolResults = New DataColumn(util.DsStrField(dtblFields, intFieldRow, "Field_Name", False, Nothing), GetType(Integer))
                dtblResults.Columns.Add(dcolResults)
            Next intFieldRow

            BuildResultsDataTable = dtblResults

        Catch ex As Exception
            Throw New Exception("frmResults.BuildResultsDataTable->" & ex.Message, ex)
        End Try
    End Function

    Private Sub cmdGetResults_Click(sender As Object, e As EventArgs) Handles cmdGetResults.Click
        Try

            ' Copies the current selection onto the shared goal object, which the helpers below
            ' then read.
            If rdoResultForTeam.Checked Then
                goal.Team_ID = cbTeams.SelectedValue
            ElseIf rdoResultForSeason.Checked Then
                goal.Season_ID = CInt(cbSeasons.SelectedValue)
            ElseIf rdoResultForPlayer.Checked Then
                goal.Season_ID = CInt(cbSeasons.SelectedValue)
                goal.Player_ID = CInt(cbPlayers.SelectedValue)
                iPlayerGoalCnt = 0
            End If

            ' Player mode skips the won/lost and goal totals and the opponent grid, and shows the
            ' accumulated player goal total instead.
            If Not rdoResultForPlayer.Checked Then
                GetGoalCounts()
                GetWonLostResults()
                GetResults(True)
                GetResults(False)
            Else
                GetResults(True)
                txtTotalPlayerGoals.Text = CStr(iPlayerGoalCnt)
            End If
            ShowOrHideControls()

        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem retrieving results.", _
               errhand.InsertError("frmResults.cmdGetResults_Click->" & ex.Message), _
               "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the layout between player mode and team/season mode. In player mode the opponent
    ''' grid is hidden, and the group results button is hidden too.
    ''' </summary>
    Private Sub ShowOrHideControls()
        Try
            Dim bPlayerResults As Boolean

            bPlayerResults = rdoResultForPlayer.Checked

            If bPlayerResults Then
                ' The grid is unbound before Rows.Clear, because the rows of a data-bound grid
                ' cannot be cleared directly.
                dgvTheirResults.DataSource = Nothing
                dgvTheirResults.Rows.Clear()
            End If
            grpGameResults.Visible = Not bPlayerResults
            grpGoals.Visible = Not bPlayerResults
            dgvTheirResults.Visible = Not bPlayerResults
            lblOpponentResults.Visible = Not bPlayerResults

            lblTotalPlayerGoals.Visible = bPlayerResults
            txtTotalPlayerGoals.Visible = bPlayerResults

            cmdGroupResults.Visible = Not bPlayerResults

        Catch ex As Exception
            Throw New Exception("frmResults.ShowOrHideControls->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button being unchecked and the one being checked, so
    ''' EnableComboBoxes can run twice per switch; only the final call matters.
    ''' </summary>
    Private Sub rdoResultForTeam_CheckedChanged(sender As Object, e As EventArgs) Handles rdoResultForTeam.CheckedChanged
        Try
            EnableComboBoxes()
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errhand.InsertError("frmResults.rdoResultForTeam_CheckedChanged->" & ex.Message), _
            "Program Error")
        End Try
    End Sub

    Private Sub rdoResultForSeason_CheckedChanged(sender As Object, e As EventArgs) Handles rdoResultForSeason.CheckedChanged
        Try
            EnableComboBoxes()
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errhand.InsertError("frmResults.rdoResultForSeason_CheckedChanged->" & ex.Message), _
            "Program Error")
        End Try
    End Sub

    Private Sub rdoResultForPlayer_CheckedChanged(sender As Object, e As EventArgs) Handles rdoResultForPlayer.CheckedChanged
        Try
            EnableComboBoxes()
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errhand.InsertError("frmResults.rdoResultForPlayer_CheckedChanged->" & ex.Message), _
            "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The team combo is always enabled. Season mode also enables the season combo, and any other
    ''' state (player mode) enables all three.
    ''' </summary>
    Private Sub EnableComboBoxes()
        Try
            If rdoResultForTeam.Checked Then
                cbTeams.Enabled = True
                cbSeasons.Enabled = False
                cbPlayers.Enabled = False
            ElseIf rdoResultForSeason.Checked Then
                cbTeams.Enabled = True
                cbSeasons.Enabled = True
                cbPlayers.Enabled = False
            Else
                cbTeams.Enabled = True
                cbSeasons.Enabled = True
                cbPlayers.Enabled = True
            End If

        Catch ex As Exception
            Throw New Exception("frmResults.EnableComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the group results form modally for the selected team and disposes it once the dialog
    ''' closes.
    ''' </summary>
    Private Sub cmdGroupResults_Click(sender As Object, e As EventArgs) Handles cmdGroupResults.Click
        Try
            Dim frm As New frmGroupResults
            frm.TeamID = CInt(cbTeams.SelectedValue)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Dim errhand As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", _
             errhand.InsertError("frmResults.cmdGroupResults_Click->" & ex.Message), _
             "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Write-only preset read by frmResults_Load; it must be set before the form loads to have any
    ''' effect.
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

    ''' <summary>
    ''' Any exception from resizing is discarded, so a failed layout pass raises no error
    ''' notification.
    ''' </summary>
    Private Sub frmResults_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            ResizeGrid()
        Catch ex As Exception
            ex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Splits the space below the first grid evenly between the two grids, with a 30-pixel gap
    ''' between them. For example, Height 600 and Top 100 give (600-100-80)/2 = 210 for each grid,
    ''' the opponent grid then starts at 340, and its label sits at 320.
    ''' </summary>
    Private Sub ResizeGrid()
        Try
            dgvOurResults.Width = Me.Width - 30
            dgvTheirResults.Width = Me.Width - 30

            dgvOurResults.Height = CInt((Me.Height - dgvOurResults.Top - 80) / 2)
            dgvTheirResults.Top = dgvOurResults.Top + dgvOurResults.Height + 30
            dgvTheirResults.Height = CInt((Me.Height - dgvOurResults.Top - 80) / 2)
            lblOpponentResults.Top = dgvTheirResults.Top - 20

        Catch ex As Exception
            Throw New Exception("frmResults.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub
End Class
