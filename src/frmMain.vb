''' <summary>
''' Main window of a team management program. It lets the user pick a team and a season, flags the
''' next setup step that is still missing, and shows that season's games, practice plans and
''' per-break goal and result totals. Load creates the helper objects, runs the key check and fills
''' the team list; choosing a season then refreshes the to-do state and rebuilds the games,
''' practices and results grids. Several helpers share form fields, chiefly season (its
''' Number_Of_Breaks sets the column count of every results grid) and dtblPlayers, so
''' FillResultsDataGrid must load the season and build the player table before any grid is set up or
''' filled. Event handlers catch errors and report them through notify and clsErrorHandler, while
''' helpers rethrow with their own name prefixed, so the logged message reads as a call chain.
''' </summary>
Public Class frmMain
#Region "Variable Declarations"
    ''' <summary>
    ''' Helper used by every grid fill to read typed fields out of DataTables (DsIntField,
    ''' DsStrField) and to format dates.
    ''' </summary>
    Private util As clsUtilityLib
    ''' <summary>
    ''' Fills the team and season combo boxes; cbSeasons is always refilled for the team currently
    ''' selected in cbTeams.
    ''' </summary>
    Private myutil As clsLineupUtilLib
    ''' <summary>
    ''' plan, team, season, player, goal, resultfield and fieldresult are long-lived query objects.
    ''' Callers set their ID properties just before each query, so a value left by an earlier call
    ''' stays in place until it is overwritten.
    ''' </summary>
    Private plan As clsPracticePlan
    Private team As clsTeams
    ''' <summary>
    ''' Loaded by FillResultsDataGrid. Its Number_Of_Breaks sets how many break columns
    ''' BuildPlayersDataTable, SetupDataGridView and PopulatePlayerDataGrid create, and its
    ''' Season_ID is what the goal and result queries filter on.
    ''' </summary>
    Private season As clsSeasons
    ''' <summary>
    ''' Replaced by a fresh instance on every FillGamesDataGrid call.
    ''' </summary>
    Private game As clsGames
    ''' <summary>
    ''' Season_ID on this shared object is set both by CheckForWhatsMissing and by
    ''' FillResultsDataGrid, so whichever ran last decides which season's players it returns.
    ''' </summary>
    Private player As clsPlayers
    Private goal As clsGoals
    Private resultfield As clsResultFields
    Private fieldresult As clsFieldResults
    ''' <summary>
    ''' One row per season player, rebuilt by FillResultsDataGrid. PopulatePlayerDataGrid reads its
    ''' rows for the goals grid and for every player totals tab, so it must be built before any of
    ''' them is filled.
    ''' </summary>
    Private dtblPlayers As DataTable
    Private notify As clsNotify
    ''' <summary>
    ''' Result of CheckForKey, set once at load. Of all the controls, only cmdGames depends on it.
    ''' </summary>
    Private bMoreTrialRecords As Boolean
#End Region
    ''' <summary>
    ''' Every helper object is created before anything else runs, because LoadComboBoxes and the
    ''' methods it reaches use them. CheckForKey runs before LoadComboBoxes so that
    ''' bMoreTrialRecords is already set when EnableOrDisableForm reads it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            game = New clsGames
            plan = New clsPracticePlan
            team = New clsTeams
            season = New clsSeasons
            player = New clsPlayers
            goal = New clsGoals
            resultfield = New clsResultFields
            fieldresult = New clsFieldResults
            notify = New clsNotify
            ' Kept for the life of the form; the shown code does not check the key again after
            ' startup.
            bMoreTrialRecords = CheckForKey()
            LoadComboBoxes()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            ' Handlers end the error chain here: InsertError receives the prefixed message, and
            ' its return value goes to ErrorNotification along with the text the user sees.
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmMain.frmMain_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Also called after a restore from backup, so it rebuilds the team list and the whole enabled
    ''' and to-do state from scratch.
    ''' </summary>
    Private Sub LoadComboBoxes()
        Try
            'First, set controls based on whether or not we have any teams
            myutil.FillTeamsComboBox(cbTeams)
            ' The form is enabled only when both lists have entries. For example, 2 teams and 0
            ' seasons gives Not (False Or True) = False, so the season tools stay off.
            EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
            CheckForWhatsMissing()
        Catch ex As Exception
            ' Helpers wrap and rethrow with their own name in front and keep the inner exception.
            ' A failure deep inside therefore reaches a handler as, for example,
            ' frmMain.cbSeasons_SelectedIndexChanged->frmMain.FillResultsDataGrid->frmMain.PopulatePlayerDataGrid->
            ' followed by the original message.
            Throw New Exception("frmMain.LoadComboBoxes->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the setup steps in order (team, season, formation, players). It marks the button of
    ''' each missing step in red and builds the to-do label. Formations and players are checked only
    ''' once a team and a season exist, because their counts are filtered by the selected season.
    ''' </summary>
    Private Sub CheckForWhatsMissing()

        Try
            Dim mySchemes As New clsSchemes
            Dim bIsMissing As Boolean = False
            ' Reset first, because each missing item is appended below on a new line and this
            ' method runs again after every change.
            lblToDo.Text = ""
            'If there are no teams in the system, then this would be your first step for setup
            If cbTeams.Items.Count = 0 Then
                cmdTeams.ForeColor = Color.Red
                ' A season is always added for the team selected in cbTeams, so the seasons button
                ' and menu stay off until a team exists.
                cmdSeasons.Enabled = False
                SeasonsToolStripMenuItem.Enabled = False
                lblToDo.Text &= vbCrLf & "Add a Team"
                bIsMissing = True
            ElseIf cbSeasons.Items.Count = 0 Then
                'Second, if you have no seasons in the system, would be the next step for setup
                cmdTeams.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdSeasons.ForeColor = Color.Red
                cmdSeasons.Enabled = True
                SeasonsToolStripMenuItem.Enabled = True
                lblToDo.Text &= vbCrLf & "Add a Season for Team"
                bIsMissing = True
                'Since you have no seasons, you cannot have any players and schemes
                cmdSchemes.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdPlayers.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                'Since you cannot pick a season, you cannot show any games, practices or results
                dgvGames.Rows.Clear()
                dgvPlans.Rows.Clear()
                dgvPlayerGoals.Rows.Clear()
                dgvOpponentGoals.Rows.Clear()
                ClearUserTabs(tabctrlPlayerTotals)
                ClearUserTabs(tabctrlOpponentTotals)
            Else
                'If we get here, we have at least one team and season in the system.
                cmdSeasons.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                ' Both counts below are filtered by the selected season, so the red flags follow
                ' whichever season is chosen in cbSeasons.
                mySchemes.Season_ID = cbSeasons.SelectedValue
                'Changes to turn green/black as the schemes are added.
                If mySchemes.GetSchemeCountForSeason = 0 Then
                    cmdSchemes.ForeColor = Color.Red
                    bIsMissing = True
                    lblToDo.Text &= vbCrLf & "Add a Formation for Season"
                Else
                    cmdSchemes.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                End If
                ' This is the shared player object, the same one FillResultsDataGrid later points
                ' at the season before it builds the player table.
                player.Season_ID = cbSeasons.SelectedValue
                'Changes to turn green/black as the players are added.
                If player.GetPlayerCountForSeasonID = 0 Then
                    cmdPlayers.ForeColor = Color.Red
                    bIsMissing = True
                    lblToDo.Text &= vbCrLf & "Add Players for Season"
                Else
                    cmdPlayers.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                End If

            End If
            ' Each item already starts with a line break, so the heading ends up on its own line.
            ' With no formations and no players the label reads To Do:, then Add a Formation for
            ' Season, then Add Players for Season.
            If bIsMissing Then
                lblToDo.Text = "To Do:" & lblToDo.Text
            End If
            ' Hidden when nothing is missing, which also leaves its text empty.
            lblToDo.Visible = bIsMissing
        Catch ex As Exception
            Throw New Exception("frmMain.CheckForWhatsMissing->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' A different team means a different season list. The form stays enabled only if that team has
    ''' seasons, and the missing-step check runs after the refill so it sees the new count.
    ''' </summary>
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
            EnableOrDisableForm(Not (cbSeasons.Items.Count = 0))
            CheckForWhatsMissing()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHandler.InsertError("frmMain.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The to-do check runs first so the button colours match the new season; then each of the
    ''' three result areas is rebuilt for it.
    ''' </summary>
    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            CheckForWhatsMissing()
            FillGamesDataGrid()
            FillPracticesDataGrid()
            FillResultsDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHandler.InsertError("frmMain.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Returns whether more trial records are allowed. The answer is True when a valid key is
    ''' stored or entered now, and otherwise whatever frmAddKey.AllowMoreTrialRecords reports. A key
    ''' file remembers a valid key, so the key dialog is shown only while no file exists.
    ''' </summary>
    Private Function CheckForKey() As Boolean
        Try
            Dim bHasValidKey As Boolean = False
            Dim KeyForm As New frmAddKey
            Dim bMoreTrials As Boolean = True
            ' CommonApplicationData is the machine-wide data folder, so the stored key file is
            ' shared by every user account on the computer.
            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TalvoTix\Soccer Lineups\"

            If Not My.Computer.FileSystem.FileExists(sPath & "LineupKeyFile") Then
                'If there's no valid file, then just ask for a key
                KeyForm.ShowDialog()
                KeyForm.BringToFront()
                If KeyForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    If KeyForm.EnteredKey = KeyForm.ValidKey Then
                        ' The file is written only after the entered key matches ValidKey. The
                        ' False argument overwrites rather than appends, so the file holds just
                        ' the key text.
                        My.Computer.FileSystem.WriteAllText(sPath & "LineupKeyFile", KeyForm.EnteredKey, False)
                        bHasValidKey = True
                        notify.SuccessNotification("Valid Key Entered, Software is Enabled!", "Success")
                    Else
                        notify.WarningNotification("Invalid Key Entered", "Invalid Key")
                    End If
                End If
            Else
                'Still have to verify the key in the file, in case ANY part of it was corupted.
                If My.Computer.FileSystem.ReadAllText(sPath & "LineupKeyFile") = KeyForm.ValidKey Then
                    'And, in this case, we're good.
                    bHasValidKey = True
                Else
                    notify.WarningNotification("Invalid Key in file", "Invalid Key")
                    'Get rid of invalid key
                    My.Computer.FileSystem.DeleteFile(sPath & "LineupKeyFile", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                End If
            End If
            ' A valid key skips this and keeps bMoreTrials at True. Without one, the answer comes
            ' from frmAddKey; in the file-exists branch that form was created but never shown.
            If Not bHasValidKey Then
                bMoreTrials = KeyForm.AllowMoreTrialRecords
            End If
            Return bMoreTrials
        Catch ex As Exception
            Throw New Exception("frmMain.CheckForKey->" & ex.Message, ex)
        End Try
    End Function
    Private Sub EnableOrDisableForm(ByVal bEnable As Boolean)
        'Enable or disable buttons, based on presence of at least 1 team and season.
        Try
            ' Only the games button also depends on bMoreTrialRecords. When CheckForKey returned
            ' False it stays off even with a team and season selected, while every other tool
            ' follows bEnable alone.
            cmdGames.Enabled = bEnable And bMoreTrialRecords
            cmdPractices.Enabled = bEnable
            cmdMultiSeasonGames.Enabled = bEnable
            cmdMoreResults.Enabled = bEnable
            cmdSchemes.Enabled = bEnable
            cmdPlayers.Enabled = bEnable
            PlayersToolStripMenuItem.Enabled = bEnable
            SchemesToolStripMenuItem.Enabled = bEnable
            EditAllPlayersToolStripMenuItem.Enabled = bEnable
            CopySeasonToolStripMenuItem.Enabled = bEnable
            SeasonPositionCountsToolStripMenuItem.Enabled = bEnable
            UserFieldsToolStripMenuItem.Enabled = bEnable
            DefineGroupsToolStripMenuItem.Enabled = bEnable
        Catch ex As Exception
            Throw New Exception("frmMain.EnableOrDisableForm->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The button and the Teams menu item both call OpenTeamsForm, so both paths refresh the form
    ''' the same way; each handler only adds its own name to the logged error.
    ''' </summary>
    Private Sub cmdTeams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeams.Click
        Try
            OpenTeamsForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdTeams_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub cmdSeasons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeasons.Click
        Try
            OpenSeasonsForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdSeasons_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub TeamsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamsToolStripMenuItem.Click
        Try
            OpenTeamsForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.TeamsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub SeasonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonsToolStripMenuItem.Click
        Try
            OpenSeasonsForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.SeasonsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes only when the dialog returns OK; a cancelled dialog leaves the team list and the
    ''' enabled state unchanged.
    ''' </summary>
    Private Sub OpenTeamsForm()
        Try
            Dim AddTeam As New frmAddTeam

            If AddTeam.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'In case they added the first team, refresh filters and re-determine what's missing.
                myutil.FillTeamsComboBox(cbTeams)
                EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
                CheckForWhatsMissing()
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenTeamsForm->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The new season belongs to the team currently selected, so the team ID is passed in before
    ''' the dialog opens, and the season list is reloaded for that same team afterwards.
    ''' </summary>
    Private Sub OpenSeasonsForm()
        Try
            Dim AddSeason As New frmAddSeason
            AddSeason.TeamID = cbTeams.SelectedValue
            If AddSeason.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'In case they added the first season, refresh filters and re-determine what's missing.
                myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
                EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
                CheckForWhatsMissing()

            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenSeasonsForm->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub PlayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayersToolStripMenuItem.Click
        Try
            OpenPlayersForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.PlayersToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub cmdPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayers.Click
        Try
            OpenPlayersForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdPlayers_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The refresh depends on the dialog's Player_Saved flag rather than on its DialogResult. The
    ''' results grids have one row per season player, so they are rebuilt along with the to-do
    ''' state.
    ''' </summary>
    Private Sub OpenPlayersForm()
        Try
            Dim AddPlayers As New frmAddPlayers
            AddPlayers.Team_ID = cbTeams.SelectedValue
            AddPlayers.Season_ID = cbSeasons.SelectedValue
            AddPlayers.ShowDialog()
            If AddPlayers.Player_Saved Then
                'In case we added the first player, re-determine what's missing.
                FillResultsDataGrid()
                CheckForWhatsMissing()
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenPlayersForm->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub SchemesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchemesToolStripMenuItem.Click
        Try
            OpenSchemesForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.SchemesToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub cmdSchemes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchemes.Click
        Try
            OpenSchemesForm()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdSchemes_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the team and player dialogs, the to-do check runs after every close, whatever
    ''' happened in the dialog.
    ''' </summary>
    Private Sub OpenSchemesForm()
        Try
            Dim AddSchemes As New frmAddScheme
            AddSchemes.Team_ID = cbTeams.SelectedValue
            AddSchemes.Season_ID = cbSeasons.SelectedValue
            AddSchemes.ShowDialog()
            'In case we added the first scheme, re-determine what's missing.
            CheckForWhatsMissing()
        Catch ex As Exception
            Throw New Exception("frmMain.OpenSchemesForm->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Both the games grid and the results grids are rebuilt after the dialog closes, because games
    ''' feed the win and loss summary as well as the goal tallies.
    ''' </summary>
    Private Sub cmdGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGames.Click
        Try
            Dim AddGames As New frmAddGame
            AddGames.TeamID = cbTeams.SelectedValue
            AddGames.SeasonID = cbSeasons.SelectedValue
            AddGames.ShowDialog()
            'Fill games and results
            FillGamesDataGrid()
            FillResultsDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdGames_Click->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' Here the dialog receives a Season_ID; the Edit button in dgvPlans opens the same form with a
    ''' Practice_Plan_ID instead. The plan list is reloaded whatever the dialog did.
    ''' </summary>
    Private Sub cmdPractices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPractices.Click
        Try
            Dim PracticePlan As New frmPracticePlan
            PracticePlan.Season_ID = cbSeasons.SelectedValue
            PracticePlan.ShowDialog()
            FillPracticesDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdPractices_Click->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the results form for the selected team and season; nothing on this form is refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub cmdMoreResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoreResults.Click
        Try
            Dim Results As New frmResults
            'Determine what season has been selected
            Results.Team_ID = cbTeams.SelectedValue
            Results.Season_ID = cbSeasons.SelectedValue

            Results.ShowDialog()

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdMoreResults_Click->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' Every result field becomes a tab of totals, so the results grids are rebuilt when the dialog
    ''' reports FieldsUpdated.
    ''' </summary>
    Private Sub UserFieldsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserFieldsToolStripMenuItem.Click
        Try
            Dim AddField As New frmAddResultField
            AddField.ShowDialog()
            If AddField.FieldsUpdated Then
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.UserFieldsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub DefineGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefineGroupsToolStripMenuItem.Click
        Try
            Dim AddGroup As New frmAddGroup
            AddGroup.ShowDialog()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.DefineGroupsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub SeasonPositionCountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonPositionCountsToolStripMenuItem.Click
        Try
            Dim SeasonPositionCount As New frmSeasonPositionCount
            SeasonPositionCount.Team_ID = cbTeams.SelectedValue
            SeasonPositionCount.Season_ID = cbSeasons.SelectedValue
            SeasonPositionCount.ShowDialog()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.SeasonPositionCountsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' This report receives only the team ID, not the selected season.
    ''' </summary>
    Private Sub cmdMultiSeasonGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMultiSeasonGames.Click
        Try
            Dim MultiSeasonGames As New frmMultiSeasonGamesRpt
            MultiSeasonGames.TeamID = cbTeams.SelectedValue
            MultiSeasonGames.ShowDialog()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.cmdMultiSeasonGames_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub EditAllPlayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAllPlayersToolStripMenuItem.Click
        Try
            Dim frm As New frmEditAllPlayers
            frm.ShowDialog()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.EditAllPlayersToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' On OK, only the season list for the current team is refilled here; the enabled state and the
    ''' to-do label are not recomputed in this handler.
    ''' </summary>
    Private Sub CopySeasonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySeasonToolStripMenuItem.Click
        Try
            Dim CopySeason As New frmCopySeason
            CopySeason.Team_ID = cbTeams.SelectedValue
            CopySeason.Season_ID = cbSeasons.SelectedValue
            If CopySeason.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Refresh the seasons, after the new one is created.
                myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
            End If

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.CopySeasonToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' Show rather than ShowDialog: the help window is modeless, and the main form stays usable
    ''' while it is open.
    ''' </summary>
    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIToolStripMenuItem.Click
        Try
            Dim Help As New frmHelpViewer
            Help.Show()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.HowDoIToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub AboutSoccerLineupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutSoccerLineupsToolStripMenuItem.Click
        Try
            Dim About As New frmAboutBox
            About.ShowDialog()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.AboutSoccerLineupsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' A restore can replace the stored data, so the whole team and season state is rebuilt through
    ''' LoadComboBoxes; if no files were restored, nothing changes.
    ''' </summary>
    Private Sub BackupRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupRestoreToolStripMenuItem.Click
        Try
            Dim Backup As New frmBackup
            Backup.ShowDialog()
            If Backup.FilesRestored Then
                LoadComboBoxes()
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.BackupRestoreToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Opened modeless, like the help window, with only the team ID passed in.
    ''' </summary>
    Private Sub HtmlReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlReportsToolStripMenuItem.Click
        Try
            Dim frm As New frmSeasonToFile
            frm.Team_ID = cbTeams.SelectedValue
            frm.Show()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.HtmlReportsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the games grid for the selected season and, in the same pass, counts wins, losses,
    ''' ties and goals for the summary boxes. Each score is counted from goal records through
    ''' GetGoalCountForGameID, not read from the game row.
    ''' </summary>
    Private Sub FillGamesDataGrid()
        Try
            Dim mydt As New DataTable
            Dim myGoaltotal As New clsGoals
            Dim iteamGoalsFor As Integer = 0
            Dim iteamGoalsAgainst As Integer = 0
            Dim iMyGoals As Integer
            Dim iTheirGoals As Integer
            Dim iWin As Integer = 0
            Dim iTie As Integer = 0
            Dim iLose As Integer = 0
            Dim i As Integer

            ' A fresh clsGames each time, so no property from an earlier fill carries over.
            game = New clsGames
            'Make sure table is cleared
            dgvGames.Rows.Clear()

            'Determine the season
            game.Season_ID = cbSeasons.SelectedValue
            mydt = game.GetGamesForSeason
            ' One grid row is added per game, so grid row i matches table row i. An empty season
            ' leaves the grid empty and all five summary boxes at 0.
            For i = 0 To mydt.Rows.Count - 1
                'Fill first game set.
                dgvGames.Rows.Add()
                dgvGames.Rows(i).Cells("Game_ID").Value = util.DsIntField(mydt, i, "Game_ID", 0)
                dgvGames.Rows(i).Cells("Season_ID").Value = util.DsIntField(mydt, i, "Season_ID", 0)
                dgvGames.Rows(i).Cells("Game_Number").Value = util.DsIntField(mydt, i, "Game_Number", 0)
                dgvGames.Rows(i).Cells("Game_Date").Value = util.FormatDate(util.DsStrField(mydt, i, "Game_Date", False, Nothing))
                dgvGames.Rows(i).Cells("Played_Against").Value = util.DsStrField(mydt, i, "Played_Against", False, Nothing)
                myGoaltotal.Game_ID = dgvGames.Rows(i).Cells("Game_ID").Value
                'Modified 02-16-09 to check for opponent goals.
                iMyGoals = myGoaltotal.GetGoalCountForGameID(True)
                iTheirGoals = myGoaltotal.GetGoalCountForGameID(False)
                dgvGames.Rows(i).Cells("Our_Score").Value = iMyGoals
                dgvGames.Rows(i).Cells("Their_Score").Value = iTheirGoals
                ' Button captions only; dgvGames_CellContentClick recognises these cells by column
                ' index 7 and 8, not by their text.
                dgvGames.Rows(i).Cells("cmdLineups").Value = "Lineups"
                dgvGames.Rows(i).Cells("cmdResults").Value = "Results"

                'Add to the summary amounts
                iteamGoalsFor = iteamGoalsFor + iMyGoals
                iteamGoalsAgainst = iteamGoalsAgainst + iTheirGoals

                ' Equal scores count as a tie, including a game with no goals recorded. A 3-1 game
                ' and a 0-0 game together add one win and one tie, with 3 goals for and 1 against.
                If iMyGoals > iTheirGoals Then
                    iWin += 1
                ElseIf iMyGoals < iTheirGoals Then
                    iLose += 1
                Else
                    iTie += 1
                End If
            Next

            'Fill results
            txtWon.Text = iWin
            txtLost.Text = iLose
            txtTied.Text = iTie
            txtGoalsFor.Text = iteamGoalsFor
            txtGoalsAgainst.Text = iteamGoalsAgainst
        Catch ex As Exception
            Throw New Exception("frmMain.FillGamesDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Columns are matched by position, so the lineups and results buttons must stay at indexes 7
    ''' and 8. The season and game of the clicked row are read from its cells by column name.
    ''' </summary>
    Private Sub dgvGames_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGames.CellContentClick
        Try
            ' A click on a column header (row -1) names no game.
            If e.RowIndex < 0 Then Exit Sub
            '7 is the column with lineups
            If e.ColumnIndex = 7 Then
                'If they are going to add lineups, open lineup form
                Dim Lineups As New frmSetLineups
                'Then you have to know which game called lineups was called for.
                Lineups.Season_ID = dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue
                Lineups.Game_ID = dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue

                Lineups.ShowDialog()
            ElseIf e.ColumnIndex = 8 Then
                Dim Results As New frmGameResults
                'Then you have to know which game called lineups was called for.
                Results.Season_ID = dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue
                Results.Game_ID = dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue
                Results.ShowDialog()
                'Refresh goals after editing.
                Dim myGoals As New clsGoals
                'Get new score
                myGoals.Game_ID = Results.Game_ID
                'set new score
                dgvGames.Rows(e.RowIndex).Cells("Our_Score").Value = myGoals.GetGoalCountForGameID(True)
                dgvGames.Rows(e.RowIndex).Cells("Their_Score").Value = myGoals.GetGoalCountForGameID(False)
                FillGamesDataGrid()
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.dgvGames_CellContentClick->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the edit dialog for the double-clicked game. The grids are rebuilt only when the
    ''' dialog reports GameUpdated, since a changed game can alter scores and totals.
    ''' </summary>
    Private Sub dgvGames_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvGames.CellMouseDoubleClick
        Try
            ' A double-click on a column header (row -1) names no game.
            If e.RowIndex < 0 Then Exit Sub
            Dim EditGame As New frmEditGame
            'For the game in question!
            EditGame.Game_ID = dgvGames.Rows(e.RowIndex).Cells("Game_ID").Value.ToString
            EditGame.ShowDialog()
            'And, refresh grids
            If EditGame.GameUpdated Then
                'Make sure the others are re-visualized!
                FillGamesDataGrid()
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.dgvGames_CellMouseDoubleClick->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Lists the season's practice plans. The Plan_ID cell holds Practice_Plan_ID so that the Edit
    ''' button can reopen the right plan.
    ''' </summary>
    Private Sub FillPracticesDataGrid()
        Try
            Dim mydt As New DataTable
            Dim i As Integer
            'Make sure table is cleared
            dgvPlans.Rows.Clear()
            ' plan is a shared object, so its Season_ID is reset to the current selection before
            ' every query.
            plan.Season_ID = cbSeasons.SelectedValue
            mydt = plan.GetPlansForSeasonID
            For i = 0 To mydt.Rows.Count - 1
                'Fill first game set.
                dgvPlans.Rows.Add()
                dgvPlans.Rows(i).Cells("Plan_ID").Value = util.DsIntField(mydt, i, "Practice_Plan_ID", 0)
                ' Unlike the games grid, the practice date text is wrapped in # signs, the Visual
                ' Basic date literal delimiter, before it goes to FormatDate.
                dgvPlans.Rows(i).Cells("Practice_Date").Value = util.FormatDate("#" & util.DsStrField(mydt, i, "Practice_Date", False, Nothing) & "#")
                dgvPlans.Rows(i).Cells("Short_Description").Value = util.DsStrField(mydt, i, "Short_Description", False, Nothing)
                dgvPlans.Rows(i).Cells("cmdEdit").Value = "Edit"
            Next
        Catch ex As Exception
            Throw New Exception("frmMain.FillPracticesDataGrid->" & ex.Message, ex)
        End Try

    End Sub
    Private Sub dgvPlans_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlans.CellContentClick
        Try
            ' A click on a column header (row -1) names no plan.
            If e.RowIndex < 0 Then Exit Sub
            '3 is the column with the edit button
            If e.ColumnIndex = 3 Then
                Dim PracticePlan As New frmPracticePlan
                ' The displayed text of the hidden-or-visible Plan_ID cell is handed over as the
                ' plan to edit.
                PracticePlan.Practice_Plan_ID = dgvPlans.Rows(e.RowIndex).Cells("Plan_ID").FormattedValue
                PracticePlan.ShowDialog()
                'Make sure grid reflects changes.
                FillPracticesDataGrid()
            End If

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errHandler.InsertError("frmMain.dgvPlans_CellContentClick->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the goals grids and the totals tabs for both sides of the selected season. The
    ''' order matters: season, then the player query, then the player table, then the grids.
    ''' </summary>
    Private Sub FillResultsDataGrid()
        Try
            'Start with results if we have a player set...
            season.Season_ID = cbSeasons.SelectedValue
            season.GetSeasonForSeasonID()
            ' The team record is loaded from the season's own Team_ID, so it follows the season
            ' rather than cbTeams.
            team.Team_ID = season.Team_ID
            team.GetTeamForID()
            'Get the position scheme for the current season
            player.Season_ID = cbSeasons.SelectedValue
            fieldresult.Season_ID = cbSeasons.SelectedValue

            dtblPlayers = BuildPlayersDataTable()
            SetupDataGridView(dgvPlayerGoals, "PlayerGoals", True)
            ' Passing -1 selects goals instead of a result field. AddTotalsColumnAndRow has to
            ' come last, because it sums what Populate wrote into the columns Setup made.
            PopulatePlayerDataGrid(dgvPlayerGoals, -1)
            AddTotalsColumnAndRow(dgvPlayerGoals, True)

            'Also Will do Totals Tab
            SetupPlayerTotals()

            ' The opponent grid uses the same three steps with bIsOurTeam False, which drops the
            ' ID and name columns.
            SetupDataGridView(dgvOpponentGoals, "OpponentGoals", False)
            PopulateOpponentDataGrid(dgvOpponentGoals, -1)
            AddTotalsColumnAndRow(dgvOpponentGoals, False)

            SetupOpponentTotals()
        Catch ex As Exception
            Throw New Exception("frmMain.FillResultsDataGrid->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Produces one row per season player with Player_ID and Player_Name. It adds one integer
    ''' column per break, named Half n when the season has 2 breaks and Quarter n otherwise; for
    ''' example, 4 breaks give Quarter 1 to Quarter 4. Only the ID and name are filled, and those
    ''' are the only two fields PopulatePlayerDataGrid reads.
    ''' </summary>
    Private Function BuildPlayersDataTable() As DataTable
        'slight change from the similar version in clsLineupUtilLib, because here we always get a list of goals for each player
        Try
            Dim mydt As New DataTable
            Dim col As DataColumn
            Dim dr As DataRow
            Dim myplayers As DataTable
            Dim i As Integer
            Dim sHeadingCode As String = "Quarter "
            col = New DataColumn("Player_ID", GetType(System.Int32))
            mydt.Columns.Add(col)
            col = New DataColumn("Player_Name", GetType(System.String))
            mydt.Columns.Add(col)

            ' Any count other than 2 keeps the Quarter heading, so 1 or 3 breaks are also labelled
            ' as quarters. SetupDataGridView applies the same rule so that the headings match.
            If season.Number_Of_Breaks = 2 Then
                sHeadingCode = "Half "
            End If

            ' With 0 breaks the loop does not run and no break columns are added.
            For i = 1 To season.Number_Of_Breaks
                col = New DataColumn(sHeadingCode & i, GetType(System.Int32))
                mydt.Columns.Add(col)
            Next
            myplayers = player.GetPlayersForSeasonID(False)
            'Get dataTable of players

            For i = 0 To myplayers.Rows.Count - 1
                dr = mydt.NewRow
                dr("Player_ID") = util.DsIntField(myplayers, i, "Player_ID", 0)
                dr("Player_Name") = util.DsStrField(myplayers, i, "Player_Name", False, Nothing)
                mydt.Rows.Add(dr)
            Next
            Return mydt
        Catch ex As Exception
            Throw New Exception("frmMain.BuildPlayersDataTable->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds one tab per player result field returned by GetResultFields(True, True). Each tab's
    ''' grid goes through the same Setup, Populate and AddTotals steps as dgvPlayerGoals, but is
    ''' filled from that field's values.
    ''' </summary>
    Private Sub SetupPlayerTotals()
        Try
            Dim dgv As DataGridView
            'Get list of resultFields
            ClearUserTabs(tabctrlPlayerTotals)
            Dim mydtFields As DataTable = resultfield.GetResultFields(True, True)
            Dim i As Integer
            Dim mytabPage As TabPage
            For i = 0 To mydtFields.Rows.Count - 1
                mytabPage = New TabPage
                ' The page name carries the Field_ID, for example page12 for field 12, while the
                ' caption shows the field name.
                mytabPage.Name = "page" & util.DsIntField(mydtFields, i, "Field_ID", 0)
                mytabPage.Text = util.DsStrField(mydtFields, i, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(mydtFields, i, "Field_Name", False, Nothing), True)
                PopulatePlayerDataGrid(dgv, util.DsIntField(mydtFields, i, "Field_ID", 0))
                AddTotalsColumnAndRow(dgv, True)
                mytabPage.Controls.Add(dgv)
                tabctrlPlayerTotals.Controls.Add(mytabPage)
            Next
        Catch ex As Exception
            Throw New Exception("frmMain.SetupPlayerTotals->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Removes every tab except the first one at index 0. Removal runs from the last index down, so
    ''' removing a page never shifts one that is still to be visited. With zero or one tab the loop
    ''' does nothing.
    ''' </summary>
    Private Sub ClearUserTabs(ByRef tabctrl As TabControl)

        Try
            Dim i As Integer
            For i = tabctrl.TabCount - 1 To 1 Step -1
                Dim pg As TabPage = tabctrl.TabPages(i)
                tabctrl.TabPages.RemoveAt(i)
                ' The removed page and its grid are not used again.
                pg.Dispose()
            Next
        Catch ex As Exception
            Throw New Exception("frmMain.ClearUserTabs->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resets a grid to a fixed column layout: hidden Player_ID, Player_Name, one column per break
    ''' and Total for our team, and only the break columns and Total for the opponent. With 2 breaks
    ''' that is indexes 0 to 4 against 0 to 2, which is why the populate and total methods offset by
    ''' 2 or by 0.
    ''' </summary>
    Private Sub SetupDataGridView(ByRef dgv As DataGridView, ByVal sFieldName As String, ByVal bIsOurTeam As Boolean)
        Try
            Dim dgvPlayerID As DataGridViewTextBoxColumn
            Dim dgvPlayerName As DataGridViewTextBoxColumn
            Dim dgvHalf As DataGridViewTextBoxColumn
            Dim dgvTotal As DataGridViewTextBoxColumn
            Dim i As Integer
            Dim sHeadingCode As String = "Quarter "

            'Reset and define results gridview
            With dgv
                ' Rows and columns are both cleared, because dgvPlayerGoals and dgvOpponentGoals
                ' are reused on every fill and must not keep the previous season's layout.
                .Rows.Clear()
                .Columns.Clear()
                'Set the color and font of the headers
                With .ColumnHeadersDefaultCellStyle
                    .BackColor = Color.Navy
                    .ForeColor = Color.White
                    .Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                End With

                ' Cells change only through code; together with ReadOnly, the user can view the
                ' totals but not edit them.
                .EditMode = DataGridViewEditMode.EditProgrammatically
                ' The name comes from the field name, for example dgvPlayerGoals, or dgv followed
                ' by a result field's name.
                .Name = "dgv" & sFieldName
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.ColumnHeader
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowsDefaultCellStyle.BackColor = Color.White
                .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(224, 224, 224)
                .RowHeadersVisible = False
                .ReadOnly = True

                If bIsOurTeam Then
                    dgvPlayerID = New DataGridViewTextBoxColumn
                    dgvPlayerID.HeaderText = "Player_ID"
                    dgvPlayerID.Name = "Player_ID"
                    dgvPlayerID.Visible = False
                    dgv.Columns.Add(dgvPlayerID)

                    dgvPlayerName = New DataGridViewTextBoxColumn
                    dgvPlayerName.HeaderText = "Player"
                    dgvPlayerName.Name = "Player_Name"
                    dgv.Columns.Add(dgvPlayerName)

                End If
                If season.Number_Of_Breaks = 2 Then
                    sHeadingCode = "Half "
                End If

                For i = 1 To season.Number_Of_Breaks
                    dgvHalf = New DataGridViewTextBoxColumn
                    dgvHalf.HeaderText = sHeadingCode & i
                    dgvHalf.Name = sHeadingCode & i
                    dgvHalf.Visible = True
                    dgv.Columns.Add(dgvHalf)
                Next

                ' Total is always the last column. AddTotalsColumnAndRow finds it by this name,
                ' and treats the last index as the grand-total cell.
                dgvTotal = New DataGridViewTextBoxColumn
                dgvTotal.HeaderText = "Total"
                dgvTotal.Name = "Total"
                dgv.Columns.Add(dgvTotal)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .Font = New Font("Arial", 7, FontStyle.Regular)
                ' Fill docking makes the grid take up the whole tab page, overriding the Location
                ' and Size set above.
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmMain.SetupDataGridView->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Adds one row per player from dtblPlayers. For each player it sums either goals (iFieldID -1)
    ''' or one result field's values into the cell of the break each record belongs to.
    ''' </summary>
    Private Sub PopulatePlayerDataGrid(ByRef dgv As DataGridView, ByVal iFieldID As Integer)
        'Will work for totals tabs as well as goals tab
        Try
            Dim mydt As DataTable
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim m As Integer
            Dim iPlayerID As Integer
            Dim iValue As Integer
            Dim iBreakNumber As Integer
            Dim iCurrentTotal As Integer
            Dim sValue As String
            ' An upper bound of 2 + breaks gives breaks + 3 elements, one per grid column (ID,
            ' name, the breaks, Total), so Rows.Add gets a full row.
            Dim sResults(2 + season.Number_Of_Breaks) As String

            For j = 0 To dtblPlayers.Rows.Count - 1
                ' Only the ID and name get values; the break and Total cells start empty. The
                ' empty text is what lets the TryParse below tell a first value from a running
                ' total.
                sResults(0) = util.DsIntField(dtblPlayers, j, "Player_ID", 0)
                sResults(1) = util.DsStrField(dtblPlayers, j, "Player_Name", False, Nothing)

                For k = 1 To season.Number_Of_Breaks
                    sResults(k + 2) = ""
                Next

                dgv.Rows.Add(sResults)

                ' fieldresult and goal are shared objects, so every ID they filter on is set again
                ' for each player before the query.
                If iFieldID <> -1 Then
                    fieldresult.Player_ID = util.DsIntField(dtblPlayers, j, "Player_ID", 0)
                    fieldresult.Season_ID = season.Season_ID
                    fieldresult.Field_ID = iFieldID
                    mydt = New DataTable
                    mydt = fieldresult.GetResultForSeasonPlayerAndFieldID()
                Else
                    goal.Season_ID = season.Season_ID
                    goal.Player_ID = util.DsIntField(dtblPlayers, j, "Player_ID", 0)
                    mydt = New DataTable
                    mydt = goal.GetGoalsForSeasonIDAndPlayerID()
                End If
                'If we have any goal objects from the filtering, then add up their stats
                'However, datatable has ALL goals for them, so we need to filter
                'As we add each goal, we need to make sure whether they have already scored in that break.
                'If so, we need to add them together.
                If Not mydt Is Nothing Then
                    ' Break b goes to column 1 + b, because columns 0 and 1 hold the ID and the
                    ' name. With 2 breaks, break 1 lands in Half 1 and break 2 in Half 2; a
                    ' missing Break_Number falls back to 1. Records (break 1, 1), (break 1, 2) and
                    ' (break 2, 1) leave the cells at 3 and 1.
                    For k = 0 To mydt.Rows.Count - 1
                        iPlayerID = util.DsIntField(mydt, k, "Player_ID", 0)
                        iValue = util.DsIntField(mydt, k, "Field_Value", 0)
                        iBreakNumber = util.DsIntField(mydt, k, "Break_Number", 1)
                        For m = 0 To dgv.Rows.Count - 1
                            ' The row is found by the Player_ID in column 0, and the search stops
                            ' at the first match. A record whose Player_ID matches no row is
                            ' skipped.
                            If dgv.Rows(m).Cells(0).FormattedValue = iPlayerID Then
                                sValue = dgv.Rows(m).Cells(1 + iBreakNumber).FormattedValue
                                If Integer.TryParse(sValue, iCurrentTotal) Then
                                    dgv.Rows(m).Cells(1 + iBreakNumber).Value = iCurrentTotal + iValue
                                Else
                                    dgv.Rows(m).Cells(1 + iBreakNumber).Value = iValue
                                End If
                                Exit For
                            End If
                        Next

                    Next
                End If
            Next

        Catch ex As Exception
            Throw New Exception("frmMain.PopulatePlayerDataGrid->" & ex.Message, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Works like SetupPlayerTotals, but takes the fields from GetResultFields(False, True) and
    ''' builds grids in the opponent layout, without ID or name columns.
    ''' </summary>
    Private Sub SetupOpponentTotals()
        Try
            Dim dgv As DataGridView
            'Get list of resultFields
            ClearUserTabs(tabctrlOpponentTotals)
            Dim mydtFields As DataTable = resultfield.GetResultFields(False, True)
            Dim i As Integer
            Dim mytabPage As TabPage
            For i = 0 To mydtFields.Rows.Count - 1
                mytabPage = New TabPage
                mytabPage.Name = "page" & util.DsIntField(mydtFields, i, "Field_ID", 0)
                mytabPage.Text = util.DsStrField(mydtFields, i, "Field_Name", False, Nothing)
                dgv = New DataGridView
                SetupDataGridView(dgv, util.DsStrField(mydtFields, i, "Field_Name", False, Nothing), False)
                PopulateOpponentDataGrid(dgv, util.DsIntField(mydtFields, i, "Field_ID", 0))
                AddTotalsColumnAndRow(dgv, False)
                mytabPage.Controls.Add(dgv)
                tabctrlOpponentTotals.Controls.Add(mytabPage)
            Next

        Catch ex As Exception
            Throw New Exception("frmMain.SetupOpponentTotals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opponent values are not split by player: one row is added, and every record for the season
    ''' is summed into it by break. With 2 breaks, records in breaks 1, 2 and 2, each with value 1,
    ''' give Half 1 = 1 and Half 2 = 2.
    ''' </summary>
    Private Sub PopulateOpponentDataGrid(ByRef dgv As DataGridView, ByVal iFieldID As Integer)
        Try
            Dim mydt As DataTable
            Dim j As Integer
            Dim iBreakNumber As Integer
            Dim iValue As Integer
            Dim iCurrentTotal As Integer
            Dim sValue As String

            j = 0
            dgv.Rows.Add()
            If iFieldID <> -1 Then
                fieldresult.Season_ID = season.Season_ID
                fieldresult.Field_ID = iFieldID
                mydt = New DataTable
                mydt = fieldresult.GetResultsForSeasonAndFieldID(False)
            Else
                goal.Season_ID = season.Season_ID
                ' False is passed here, just as GetGoalCountForGameID(False) supplies Their_Score
                ' in the games grid.
                mydt = goal.GetGoalsForSeasonID(False)
            End If

            If Not mydt Is Nothing Then
                For j = 0 To mydt.Rows.Count - 1
                    iValue = util.DsIntField(mydt, j, "Field_Value", 0)
                    iBreakNumber = util.DsIntField(mydt, j, "Break_Number", 1)
                    ' Opponent grids have no ID or name columns, so break N sits in column N-1.
                    ' Every value sums into the single row 0, added above.
                    sValue = dgv.Rows(0).Cells(iBreakNumber - 1).FormattedValue
                    If Integer.TryParse(sValue, iCurrentTotal) Then
                        dgv.Rows(0).Cells(iBreakNumber - 1).Value = iValue + iCurrentTotal
                    Else
                        dgv.Rows(0).Cells(iBreakNumber - 1).Value = iValue
                    End If

                Next
            End If

        Catch ex As Exception
            Throw New Exception("frmMain.PopulateOpponentDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row's sum into the Total column and, for our team, appends a totals row with one
    ''' sum per column. The bottom-right cell is the grand total. Cell text that is not an integer
    ''' counts as 0.
    ''' </summary>
    Private Sub AddTotalsColumnAndRow(ByRef dgv As DataGridView, ByVal bIsOurTeam As Boolean)
        Try
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim iTotal As Integer = 0
            Dim iValue As Integer
            ' Starts at 2 to skip the ID and name columns for our team; the opponent layout starts
            ' at 0.
            Dim iStart As Integer = 2
            Dim sValue As String
            ' The bold font is derived from the grid's own font, which SetupDataGridView sets, so
            ' Setup has to run before this.
            Dim ColTotalFont As New Font(dgv.Font, FontStyle.Bold)

            If Not bIsOurTeam Then
                iStart = 0
            End If

            'Fill the totals column
            For i = 0 To dgv.Rows.Count - 1
                iTotal = 0
                ' The range runs up to the Total column itself, which is still empty at this point
                ' and adds nothing.
                For j = iStart To dgv.Columns.Count - 1
                    sValue = dgv.Rows(i).Cells(j).FormattedValue.ToString
                    If Integer.TryParse(sValue, iValue) Then
                        iTotal += iValue
                    End If
                Next
                ' Found by name, so this relies on SetupDataGridView having added the Total
                ' column.
                dgv.Rows(i).Cells("Total").Value = iTotal
                dgv.Rows(i).Cells("Total").Style.BackColor = Color.LightGreen
                dgv.Rows(i).Cells("Total").Style.Font = ColTotalFont
            Next

            'Now for the row
            If bIsOurTeam Then

                'Already filled the totals column
                Dim iNewRow As Integer = dgv.Rows.Add()
                'Now loop through the columns
                For j = iStart To dgv.Columns.Count - 1
                    ' Example with 2 breaks and two players at (2, 1) and (blank, 3): the row
                    ' totals are 3 and 3, and the new row holds 2, 4 and 6. The new row is itself
                    ' empty while being summed, so it adds nothing.
                    iTotal = 0
                    'and tally up the total for each column
                    For k = 0 To dgv.Rows.Count - 1
                        sValue = dgv.Rows(k).Cells(j).FormattedValue.ToString
                        If Integer.TryParse(sValue, iValue) Then
                            iTotal += iValue
                        End If
                    Next
                    'Then set the total for that column into the new row
                    dgv.Rows(iNewRow).Cells(j).Value = iTotal
                    dgv.Rows(iNewRow).Cells(j).Style.Font = ColTotalFont
                    ' Every column but the last gets the light green of the totals. The last one,
                    ' the Total column, holds the grand total and is shown yellow on green.
                    If j < dgv.Columns.Count - 1 Then
                        dgv.Rows(iNewRow).Cells(j).Style.BackColor = Color.LightGreen
                    Else
                        dgv.Rows(iNewRow).Cells(j).Style.ForeColor = Color.Yellow
                        dgv.Rows(iNewRow).Cells(j).Style.BackColor = Color.Green
                    End If
                Next
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.AddTotalsColumnAndRow->" & ex.Message, ex)
        End Try
    End Sub

End Class
