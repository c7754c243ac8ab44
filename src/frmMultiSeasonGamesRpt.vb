''' <summary>
''' Report form that lists every game for one team across the selected seasons and totals results,
''' goals and averages over all of them.
''' </summary>
Public Class frmMultiSeasonGamesRpt

    'Variables
    Dim myutil As clsLineupUtilLib
    Dim util As clsUtilityLib
    Dim goal As clsGoals
    Dim game As clsGames
    Dim iTeamID As Integer = -1
    Dim iTotalGames As Integer = 0
    Dim notify As clsNotify


    ''' <summary>
    ''' Sets the team-id that was passed in from the parent form.
    ''' </summary>
    ''' <value>Team-id value.</value>
    Public WriteOnly Property TeamID() As Integer
        Set(value As Integer)
            ' Takes effect only if set before the form loads, and only for a value above zero.
            iTeamID = value
        End Set
    End Property


    ''' <summary>
    ''' Sets the team- and season combo boxes.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmMultiSeasonGamesRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            myutil = New clsLineupUtilLib
            util = New clsUtilityLib
            goal = New clsGoals
            game = New clsGames
            notify = New clsNotify
            ' The team list must be filled first so that the preselected team id below can match
            ' an entry.
            LoadComboBoxes()

            'default values, if appropriate
            If iTeamID > 0 Then
                ' Changing the selection raises cbTeams_SelectedIndexChanged, which fills the
                ' seasons list for this team.
                cbTeams.SelectedValue = iTeamID
            End If

        Catch ex As Exception
            Dim myError As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", myError.InsertError("frmMultiSeasonGamesRpt.frmMultiSeasonGamesRpt_Load->" & ex.Message), "Program Error")
        End Try

    End Sub


    ''' <summary>
    ''' Load the different combo boxes on the page.
    ''' </summary>
    Private Sub LoadComboBoxes()

        Try
            myutil.FillTeamsComboBox(cbTeams)

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.LoadComboBoxes->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Occurs on a change of team. This will change the seasons available
    ''' for selection in the seasons list box.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged

        Try
            ' Switching teams clears the grid and the won, lost, tied, goal, average and game
            ' count boxes so totals from the old team don't stay on screen.
            myutil.FillSeasonsListBox(lstSeasons, cbTeams.SelectedValue)
            dgvGames.Rows.Clear()
            txtWon.Text = ""
            txtLost.Text = ""
            txtTied.Text = ""
            txtGoalsFor.Text = ""
            txtGoalsAgainst.Text = ""
            txtAvgGoalsFor.Text = ""
            txtAvgGoalsAgainst.Text = ""
            txtTotalGames.Text = ""

        Catch ex As Exception
            Dim myError As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myError.InsertError("frmMultiSeasonGamesRpt.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try

    End Sub


    ''' <summary>
    ''' Calls method to fill the data grid for the given season. Saves the start grid index.
    ''' </summary>
    ''' <param name="iSeasonID">Season-id to load games for.</param>
    Private Sub FillGamesDataGrid(ByVal iSeasonID As Integer)

        Try
            Dim dt As New DataTable
            Dim intI As Integer
            Dim iStartIndex As Integer = 0
            Dim ourGoal As New clsGoals               'game-goals class
            Dim iGoalsFor As Integer
            Dim iGoalsAgainst As Integer

            'determine starting value to use when new season rows are added
            iStartIndex = dgvGames.Rows.Count

            'fill the data grid for all games for the season
            game = New clsGames()
            game.Season_ID = iSeasonID
            dt = game.GetGamesForSeason
            For intI = 0 To dt.Rows.Count - 1
                dgvGames.Rows.Add()

                'populate the fields
                dgvGames.Rows(intI + iStartIndex).Cells("Game_ID").Value = util.DsIntField(dt, intI, "Game_ID", 0)
                dgvGames.Rows(intI + iStartIndex).Cells("Season_ID").Value = util.DsIntField(dt, intI, "Season_ID", 0)
                dgvGames.Rows(intI + iStartIndex).Cells("Game_Number").Value = util.DsIntField(dt, intI, "Game_Number", 0)
                dgvGames.Rows(intI + iStartIndex).Cells("Game_Date").Value = util.FormatDate(util.DsStrField(dt, intI, "Game_Date", False, Nothing))
                dgvGames.Rows(intI + iStartIndex).Cells("Played_Against").Value = util.DsStrField(dt, intI, "Played_Against", False, Nothing)
                dgvGames.Rows(intI + iStartIndex).Cells("Game_Results").Value = util.DsStrField(dt, intI, "Game_Results", False, Nothing)

                'get goal counts for the game
                ourGoal.Game_ID = dgvGames.Rows(intI + iStartIndex).Cells("Game_ID").Value
                iGoalsFor = ourGoal.GetGoalCountForGameID(True)
                iGoalsAgainst = ourGoal.GetGoalCountForGameID(False)
                dgvGames.Rows(intI + iStartIndex).Cells("Our_Score").Value = iGoalsFor
                dgvGames.Rows(intI + iStartIndex).Cells("Their_Score").Value = iGoalsAgainst

                'update save game counts
                txtGoalsFor.Text += iGoalsFor
                txtGoalsAgainst.Text += iGoalsAgainst

                'set won/lost/tied results for the season
                iTotalGames += 1
                If iGoalsFor > iGoalsAgainst Then
                    txtWon.Text += 1
                ElseIf iGoalsFor < iGoalsAgainst Then
                    txtLost.Text += 1
                Else
                    txtTied.Text += 1
                End If
            Next

            'calculate the averages (with no games yet, over one game, so they show zero goals)
            txtAvgGoalsFor.Text = Format((txtGoalsFor.Text / Math.Max(iTotalGames, 1)), "##.##")
            txtAvgGoalsAgainst.Text = Format((txtGoalsAgainst.Text / Math.Max(iTotalGames, 1)), "##.##")

            txtTotalGames.Text = iTotalGames

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.FillGamesDataGrid->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Shows the comments of the game whose grid row is entered.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub dgvGames_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGames.RowEnter

        Try
            txtGameResults.Text = dgvGames.Rows(e.RowIndex).Cells("Game_Results").Value

        Catch ex As Exception
            Dim myError As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Could not load comments.", myError.InsertError("frmMultiSeasonGamesRpt.dgvGames_RowEnter->" & ex.Message), "Program Error")
        End Try

    End Sub


    ''' <summary>
    ''' Gets the game goals for the season and fills out
    ''' the won, lost and tied fields.
    ''' </summary>
    Private Sub GetWonLostResults()

        Try
            Dim dt As New DataTable
            Dim intI As Integer
            Dim iOurGoals As Integer
            Dim iTheirGoals As Integer
            Dim iWonCount As Integer = 0
            Dim iLostCount As Integer = 0
            Dim iTieCount As Integer = 0

            dt = goal.GetGameGoalsForSeason()
            For intI = 0 To dt.Rows.Count - 1

                'get results for the game
                iOurGoals = util.DsIntField(dt, intI, "our_goals", 0)
                iTheirGoals = util.DsIntField(dt, intI, "their_goals", 0)

                'break out the game results
                If iOurGoals > iTheirGoals Then
                    'won
                    iWonCount += 1
                ElseIf iOurGoals < iTheirGoals Then
                    'lost
                    iLostCount += 1
                Else
                    'tied
                    iTieCount += 1
                End If
            Next

            'show the summary info
            txtWon.Text = iWonCount
            txtLost.Text = iLostCount
            txtTied.Text = iTieCount

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.GetWonLostResults->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Display goal counts for a given team/season.
    ''' </summary>
    Private Sub GetGoalCounts()

        Try
            txtGoalsFor.Text = goal.GetGoalCountForSeasonID(True)        'calculates goals for the season from the
            txtGoalsAgainst.Text = goal.GetGoalCountForSeasonID(False)   'player-game table

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.GetGoalCounts->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Calls for all the various displays to be filled when the
    ''' report button is clicked.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdCreateRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateRpt.Click

        Try
            'clean out prior totals
            dgvGames.Rows.Clear()
            ' These must be reset to 0, not cleared, because FillGamesDataGrid adds to their
            ' numeric values.
            iTotalGames = 0
            txtGoalsFor.Text = 0
            txtGoalsAgainst.Text = 0
            txtWon.Text = 0
            txtLost.Text = 0
            txtTied.Text = 0
            txtTotalGames.Text = 0

            'grids
            For intI As Integer = lstSeasons.SelectedItems.Count - 1 To 0 Step -1

                'convert the found rows to list of seasons
                Dim drv As DataRowView
                ' The list is filled from bound rows, so each selected item is a DataRowView. Its
                ' first column is used as the season id.
                drv = lstSeasons.SelectedItems(intI)
                FillGamesDataGrid(drv.Item(0))
            Next

        Catch ex As Exception
            Dim myError As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Could not create report.", myError.InsertError("frmMultiSeasonGamesRpt.cmdCreateRpt_Click->" & ex.Message), "Program Error")
        End Try

    End Sub


    ''' <summary>
    ''' Re-sizes the grid when the size of the form is changed.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmMultiSeasonGamesRpt_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Try
            ResizeDataGrid()

        Catch ex As Exception
            ' Errors while resizing are ignored so that resizing the form never shows an error
            ' message.
            ex = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Resizes the grid when the form is resized 
    ''' </summary>
    Private Sub ResizeDataGrid()

        Try
            'adjust the grid
            dgvGames.Width = Me.Width - 40
            dgvGames.Height = Me.Height - dgvGames.Top - 50

            'adjust comment space
            txtGameResults.Width = Me.Width - txtGameResults.Left - 30

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.ResizeDataGrid->" & ex.Message, ex)
        End Try

    End Sub


End Class
