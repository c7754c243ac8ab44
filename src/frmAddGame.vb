''' <summary>
''' Adds games to a team's season and lists that season's past games. Load fills the team and season
''' combo boxes and preselects a team and season when both were passed in through the write-only
''' properties beforehand. Create Game checks the input, saves a new game through the shared game
''' field, and then enables Set Lineup, which reads that game's Game_ID. The past-games tab fills a
''' grid with each game's goal counts, and its Lineups and Results buttons open modal dialogs.
''' Because GetNextGameNumber and FillGamesDataGrid both use or replace the shared game field, Load
''' must run before either of them.
''' </summary>
Public Class frmAddGame
    Dim myutil As clsLineupUtilLib
    Dim util As clsUtilityLib
    Dim game As clsGames
    ''' <summary>
    ''' Both IDs start at -1, meaning nothing was preset; Load applies them only when both are
    ''' positive.
    ''' </summary>
    Dim iSeasonID As Integer = -1
    Dim iTeamID As Integer = -1
    Dim notify As clsNotify
    Private Sub frmAddGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            myutil = New clsLineupUtilLib
            util = New clsUtilityLib
            game = New clsGames
            notify = New clsNotify
            myutil.FillTeamsComboBox(cbTeams)
            ' The season list depends on the team, so it is built for whichever team
            ' FillTeamsComboBox left selected.
            myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))

            If iTeamID > 0 And iSeasonID > 0 Then
                ' The team is set before the season because changing the team refills the season
                ' list, which would otherwise drop the preset season.
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If
            ' Set Lineup needs a saved game's ID, so it stays off until a game is created.
            cmdSetLineup.Enabled = False
            cmdCreateAnother.Visible = False
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmAddGame.frmAddGame_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSetLineup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetLineup.Click
        Try
            Dim Lineups = New frmSetLineups()
            Lineups.Season_ID = CInt(cbSeasons.SelectedValue)
            ' The button is enabled only after a successful add, so game still holds the newly
            ' created game here.
            Lineups.Game_ID = game.Game_ID
            Lineups.Show()
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmAddGame.cmdSetLineup_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmAddGame.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdCreateGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateGame.Click
        Try
            ' A team with no season yet has no season list to add the game to. An opponent made
            ' only of spaces counts as missing.
            If cbSeasons.SelectedValue Is Nothing Then
                notify.WarningNotification("Please choose a season.", "Missing Data Values")
            ElseIf txtPlayAgainst.Text.Trim <> "" Then
                ' A fresh object keeps a previously created game's ID from carrying over.
                game = New clsGames
                game.Season_ID = CInt(cbSeasons.SelectedValue)
                game.Game_Date = dtpickGameDate.Value
                game.Played_Against = txtPlayAgainst.Text.Trim
                game.Game_Number = CInt(numGameNum.Value)
                game.AddGame()
                ' A Game_ID of -1 or less is treated as a failed save.
                If game.Game_ID > -1 Then
                    cmdSetLineup.Enabled = True
                    ' Create Game is disabled after a save so the same game is not added twice;
                    ' Create Another turns it back on.
                    cmdCreateGame.Enabled = False
                    cmdCreateAnother.Visible = True
                    notify.SuccessNotification("Game successfully added!", "Success")
                Else
                    notify.WarningNotification("The game was not added.", "Game Not Saved")
                End If
            Else
                notify.WarningNotification("Please enter an opponent.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not create game.", err.InsertError("frmAddGame.cmdCreateGame_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub pagePastGames_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pagePastGames.Enter
        Try
            ' Entering the past-games tab resets the add controls to their no-game state.
            txtPlayAgainst.Text = ""

            ' FillGamesDataGrid below replaces the game field, so the ID of the last created game
            ' is lost and Set Lineup must be disabled.
            cmdSetLineup.Enabled = False
            cmdCreateGame.Enabled = True
            cmdCreateAnother.Visible = False

            GetNextGameNumber()
            FillGamesDataGrid()

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Problem loading form.", err.InsertError("frmAddGame.pagePastGames_Enter->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub FillGamesDataGrid()
        Try
            Dim dtGames As New DataTable
            Dim goal As New clsGoals
            ' This replaces the shared game field that Set Lineup and GetNextGameNumber also use.
            game = New clsGames
            Dim i As Integer

            ' Clearing first makes grid row i line up with table row i in the loop below.
            dgvGames.Rows.Clear()

            game.Season_ID = CInt(cbSeasons.SelectedValue)
            dtGames = game.GetGamesForSeason
            For i = 0 To dtGames.Rows.Count - 1 Step 1
                dgvGames.Rows.Add()
                ' Missing integer fields show as 0, and missing strings come back as Nothing.
                dgvGames.Rows(i).Cells("Game_ID").Value = util.DsIntField(dtGames, i, "Game_ID", 0)
                dgvGames.Rows(i).Cells("Season_ID").Value = util.DsIntField(dtGames, i, "Season_ID", 0)
                dgvGames.Rows(i).Cells("Game_Number").Value = util.DsIntField(dtGames, i, "Game_Number", 0)
                dgvGames.Rows(i).Cells("Game_Date").Value = util.DsStrField(dtGames, i, "Game_Date", False, Nothing)
                dgvGames.Rows(i).Cells("Played_Against").Value = util.DsStrField(dtGames, i, "Played_Against", False, Nothing)
                ' Scores are not in the games table; each row makes two goal-count queries, once
                ' for our goals and once for theirs.
                goal.Game_ID = CInt(dgvGames.Rows(i).Cells("Game_ID").Value)
                dgvGames.Rows(i).Cells("Our_Score").Value = goal.GetGoalCountForGameID(True)
                dgvGames.Rows(i).Cells("Their_Score").Value = goal.GetGoalCountForGameID(False)
                dgvGames.Rows(i).Cells("cmdLineups").Value = "Lineups"
                dgvGames.Rows(i).Cells("cmdResults").Value = "Results"
            Next

        Catch ex As Exception
            Throw New Exception("frmAddGame.FillGamesDataGrid->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try

            ' CanFocus is used to tell whether the past-games tab is showing; otherwise the add
            ' tab is reset for the new season.
            If pagePastGames.CanFocus = True Then
                FillGamesDataGrid()
            Else
                GetNextGameNumber()
                txtPlayAgainst.Text = ""
                cmdSetLineup.Enabled = False
                cmdCreateGame.Enabled = True
                cmdCreateAnother.Visible = False
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmAddGame.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub dgvGames_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGames.CellContentClick
        Try
            ' A click on a column header (row -1) names no game.
            If e.RowIndex < 0 Then Exit Sub
            ' Columns 7 and 8 are the Lineups and Results button columns by position, so
            ' reordering the grid columns breaks these branches.
            If e.ColumnIndex = 7 Then
                'lineups button was clicked
                Dim Lineups = New frmSetLineups()
                ' FormattedValue is the displayed text of the cell, which CInt turns back into the
                ' ID.
                Lineups.Season_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue)
                Lineups.Game_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue)
                Lineups.ShowDialog()
            ElseIf e.ColumnIndex = 8 Then
                'results button was clicked
                Dim Results = New frmGameResults
                Results.Season_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue)
                Results.Game_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue)
                Results.ShowDialog()
                ' After the modal results dialog closes, only this row's scores are recounted to
                ' show any goals entered there.
                Dim goal As New clsGoals
                goal.Game_ID = Results.Game_ID
                dgvGames.Rows(e.RowIndex).Cells("Our_Score").Value = goal.GetGoalCountForGameID(True)
                dgvGames.Rows(e.RowIndex).Cells("Their_Score").Value = goal.GetGoalCountForGameID(False)
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmAddGame.dgvGames_CellContentClick->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Errors are rethrown with the method name prefixed, so the calling event handler reports the
    ''' full path.
    ''' </summary>
    Private Sub GetNextGameNumber()
        Try

            game.Season_ID = CInt(cbSeasons.SelectedValue)
            ' numGameNum.Value is a Decimal, and a returned number outside the control's Minimum
            ' or Maximum raises an exception here.
            numGameNum.Value = game.GetNextGameNumberForSeasonID

        Catch ex As Exception
            Throw New Exception("frmAddGame.GetNextGameNumber->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdCreateAnother_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateAnother.Click
        Try
            cmdSetLineup.Enabled = False
            cmdCreateAnother.Visible = False
            cmdCreateGame.Enabled = True
            txtPlayAgainst.Text = ""
            GetNextGameNumber()
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmAddGame.cmdCreateAnother_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because only Load reads iSeasonID.
    ''' </summary>
    Public WriteOnly Property SeasonID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property
    Public WriteOnly Property TeamID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property


End Class
