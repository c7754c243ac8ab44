''' <summary>
''' The game screens as a user runs them: new game, past games, edit and delete, game results, and
''' the error dialog of a failing handler.
''' </summary>
Public Class GameScreenTests
    Inherits TestDatabase

    <Fact>
    Public Sub NewGameIsSavedAndListedInPastGames()
        Dim iTeamID As Integer = AddTeam("Rockets")
        Dim iSeasonID As Integer = AddSeason(iTeamID, "Fall 2009")
        ' closer is handed every modal window a handler opens; the asserts read its Shown list as
        ' "Title: text" strings, and OnModal, where set, decides how each window is answered.
        Using closer As New ModalCloser, frm As New frmAddGame With {.TeamID = iTeamID, .SeasonID = iSeasonID}
            ShowForm(frm)
            frm.txtPlayAgainst.Text = "Comets"
            frm.cmdCreateGame.PerformClick()
            ' The season's first game must get Game_Number 1.
            Assert.Equal("Comets", Scalar("SELECT Played_Against FROM Games WHERE Season_ID = " & iSeasonID & " AND Game_Number = 1"))
            frm.tabGames.SelectedTab = frm.pagePastGames
            ' DoEvents lets the tab change's handlers run before the past-games grid is read.
            Application.DoEvents()
            Assert.Equal("Comets", frm.dgvGames.Rows(0).Cells("Played_Against").Value)
        End Using
        ' A team with no season yet gets no game, and no word of success.
        Dim iHawksID As Integer = AddTeam("Hawks")
        ' This form gets no IDs; the team is picked through the combo box instead, and Hawks has
        ' no season.
        Using closer As New ModalCloser, frm As New frmAddGame
            ShowForm(frm)
            frm.cbTeams.SelectedValue = iHawksID
            frm.txtPlayAgainst.Text = "Lions"
            frm.cmdCreateGame.PerformClick()
            ' Exactly one modal window, titled Missing Data Values, must appear; a success message
            ' would add a second entry.
            Assert.Equal({"Missing Data Values"}, closer.Shown.Select(Function(s) s.Split(":"c)(0)))
        End Using
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM Games WHERE Played_Against = 'Lions'"))
    End Sub

    <Fact>
    Public Sub NewGameButtonIsOffOnceTheTrialIsUsedUp()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        ' With TRIAL_GAMES - 1 games, the New Game button stays on; the game added below reaches
        ' the limit, and a newly shown frmMain must turn the button off.
        For i As Integer = 1 To frmAddKey.TRIAL_GAMES - 1
            AddGame(iSeasonID, "Team " & i)
        Next
        Using closer As New ModalCloser, frm As New frmMain
            ShowForm(frm)
            Assert.True(frm.cmdGames.Enabled)
        End Using
        AddGame(iSeasonID, "Last")
        Using closer As New ModalCloser, frm As New frmMain
            ShowForm(frm)
            Assert.False(frm.cmdGames.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GameIsEditedFromTheMainGridAndDeleted()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iGameID As Integer = AddGame(iSeasonID, "Comets")
        Dim sOpened As String = ""
        Using closer As New ModalCloser, frm As New frmMain
            ShowForm(frm)
            ' Only a frmEditGame records its opponent, which shows that the double-click opened
            ' the right game.
            closer.OnModal = Sub(f) If TypeOf f Is frmEditGame Then sOpened = DirectCast(f, frmEditGame).txtPlayAgainst.Text
            ' A user's double-click on the game's row, as the grid raises it.
            Raise(frm.dgvGames, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(4, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        End Using
        Assert.Equal("Comets", sOpened)
        Using closer As New ModalCloser, frm As New frmEditGame With {.Game_ID = iGameID}
            ShowForm(frm)
            frm.txtPlayAgainst.Text = "Jets"
            frm.cmdUpdate.PerformClick()
            Assert.Equal("Jets", Scalar("SELECT Played_Against FROM Games WHERE Game_ID = " & iGameID))
            ' Answering Yes to the delete question lets the delete go ahead.
            closer.OnModal = Sub(f) Press(f, "Yes")
            frm.cmdDelete.PerformClick()
        End Using
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM Games"))
    End Sub

    <Fact>
    Public Sub GameResultsAreSavedAndTheMainWindowFollows()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        AddPlayer(iSeasonID, "Anna", "Brown")
        AddPlayer(iSeasonID, "Cara", "Davis")
        Dim db As New clsDataAccess
        ' Two stat fields: Assists tracked only for us and Shots only for the opponent, so each
        ' side's second totals tab holds the one field it tracks.
        db.ExecParamSQL("INSERT INTO Result_Field_Def (Field_Name, Sort_Order, Is_Active, Track_For_Us, Track_For_Them) VALUES ('Assists', 1, 1, 1, 0), ('Shots', 1, 1, 0, 1)")
        Dim iGameID As Integer = AddGame(iSeasonID, "Comets")
        Using closer As New ModalCloser, frm As New frmGameResults With {.Season_ID = iSeasonID, .Game_ID = iGameID}
            ShowForm(frm)
            ' Anna's 2 goals in Quarter 1 and Cara's 1 in Quarter 3 make our score 3; the
            ' opponent's 1 goal in Quarter 2 makes theirs 1.
            frm.dgvPlayerGoals.Rows(0).Cells("Quarter 1").Value = "2"
            frm.dgvPlayerGoals.Rows(1).Cells("Quarter 3").Value = "1"
            DirectCast(frm.tabctrlPlayerTotals.TabPages(1).Controls(0), DataGridView).Rows(0).Cells("Quarter 2").Value = "1"
            frm.cmdSaveOurResults.PerformClick()
            frm.TabControl1.SelectedTab = frm.pageOpponentResults
            ' One row for the opponent, and no blank row to type a second one into.
            Assert.Equal(1, frm.dgvOpponentGoals.Rows.Count)
            frm.dgvOpponentGoals.Rows(0).Cells("Quarter 2").Value = "1"
            DirectCast(frm.tabctrlOpponentTotals.TabPages(1).Controls(0), DataGridView).Rows(0).Cells("Quarter 1").Value = "4"
            frm.cmdSaveOpponentResults.PerformClick()
            frm.TabControl1.SelectedTab = frm.pageTeamResults
            frm.txtGameResults.Text = "Good passing"
            frm.cmdSaveTeamResults.PerformClick()
            Assert.Equal("3", frm.txtOurScore.Text)
            Assert.Equal("1", frm.txtTheirScore.Text)
        End Using
        Assert.Equal("Good passing", Scalar("SELECT Game_Results FROM Games"))
        ' Each stat is stored as value, break and team flag: 1 assist in Quarter 2 for us gives
        ' 1-2-1, and 4 shots in Quarter 1 for them give 4-1-0, so Quarter n is stored as
        ' Break_Number n.
        Assert.Equal("1-2-1 4-1-0", Scalar("SELECT GROUP_CONCAT(Field_Value || '-' || Break_Number || '-' || Is_Our_Team, ' ') FROM Result_Field_Value"))
        Using closer As New ModalCloser, frm As New frmMain
            ShowForm(frm)
            ' The 3-1 game counts as won, and its 3 goals count as goals for.
            Assert.Equal("1", frm.txtWon.Text)
            Assert.Equal("3", frm.txtGoalsFor.Text)
            ' The totals row under the players and the opponent's row.
            Assert.Equal(3, frm.dgvPlayerGoals.Rows(2).Cells("Total").Value)
            Assert.Equal(1, frm.dgvOpponentGoals.Rows(0).Cells("Total").Value)
            Dim dgvShots As DataGridView = frm.tabctrlOpponentTotals.TabPages(1).Controls(0)
            Assert.Equal(4, dgvShots.Rows(0).Cells("Total").Value)
        End Using
    End Sub

    <Fact>
    Public Sub FailingHandlerStoresItsErrorAndShowsItsID()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iGameID As Integer = AddGame(iSeasonID, "Comets")
        ' A damaged database: the stat fields' table is gone, so the results window fails to load.
        Call New clsDataAccess().ExecParamSQL("DROP TABLE Result_Field_Def")
        ' closer is disposed explicitly after the form closes, and its Shown list is read
        ' afterwards.
        Dim closer As New ModalCloser
        Using frm As New frmGameResults With {.Season_ID = iSeasonID, .Game_ID = iGameID}
            ShowForm(frm)
        End Using
        closer.Dispose()
        ' The newest error row is the one this failed load stored.
        Dim sErrorID As String = Scalar("SELECT MAX(Error_ID) FROM Errors")
        ' The stored message chains each handler's prefix with ->, from the form's Load down
        ' through SetupPlayerTotals to clsResultFields.GetResultFields, so the path of the failure
        ' can be read from it.
        Assert.StartsWith("frmGameResults.frmGameResults_Load->frmGameResults.SetupPlayerTotals->clsResultFields.GetResultFields->", Scalar("SELECT Error_Message FROM Errors WHERE Error_ID = " & sErrorID))
        ' The error dialog must carry the Program Error title, the load message and the same ID
        ' that was stored.
        Assert.Contains(closer.Shown, Function(s) s.StartsWith("Program Error: ") AndAlso s.Contains("Could not load form.") AndAlso s.Contains("Error ID: " & sErrorID))
    End Sub

End Class
