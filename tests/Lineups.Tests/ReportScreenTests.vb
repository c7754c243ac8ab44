''' <summary>
''' The report screens as a user runs them: More Results, Group Results, More Games, Season Position
''' Counts and the lineup print page.
''' </summary>
Public Class ReportScreenTests
    Inherits TestDatabase

    ''' <summary>
    ''' Set by the constructor for each test; iGameID is the fall game against Comets that the
    ''' lineup screens open.
    ''' </summary>
    Private iTeamID, iFallID, iSpringID, iGameID, iAnnaID As Integer

    ''' <summary>
    ''' Two seasons of one team. Fall: Comets beaten 3-1 (Anna 2 as a striker, Cara 1 off the
    ''' field, Cara 1 assist). Spring: Jets won 2-0.
    ''' </summary>
    Public Sub New()
        Dim db As New clsDataAccess
        iTeamID = AddTeam("Rockets")
        iFallID = AddSeason(iTeamID, "Fall 2009")
        iSpringID = AddSeason(iTeamID, "Spring 2010")
        iAnnaID = AddPlayer(iFallID, "Anna", "Brown")
        Dim iCaraID As Integer = AddPlayer(iFallID, "Cara", "Davis")
        ' Anna is also put on the spring roster by SQL, so the player report lists both seasons
        ' for her.
        db.ExecParamSQL("INSERT INTO Season_Players (Season_ID, Player_ID) VALUES (?, ?)", iSpringID, iAnnaID)
        db.ExecParamSQL("INSERT INTO Schemes (Season_ID, Scheme_Name) VALUES (?, 'Diamond')", iFallID)
        ' Scheme 1 is the Diamond scheme above; the Striker becomes position 1 in group 1
        ' (Forward) and the Back becomes position 2 in group 3 (Defense), the IDs the lineup rows
        ' below use.
        db.ExecParamSQL("INSERT INTO Positions (Scheme_ID, Group_ID, Block_Num, Position_Name) VALUES (1, 1, 3, 'Striker'), (1, 3, 13, 'Back')")
        db.ExecParamSQL("INSERT INTO Result_Field_Def (Field_Name, Sort_Order, Is_Active, Track_For_Us, Track_For_Them) VALUES ('Assists', 1, 1, 1, 0)")
        iGameID = AddGame(iFallID, "Comets")
        AddGoals(iGameID, iAnnaID, 2, True, 1)
        AddGoals(iGameID, iCaraID, 1, True, 2)
        AddGoals(iGameID, -1, 1, False)
        AddGoals(AddGame(iSpringID, "Jets"), -1, 2, False)
        ' Period 1 has Anna at position 1 (Striker) and Cara at position 2 (Back); period 2 has
        ' only Anna, at position 2. Cara has no row for the period of her goal, so the group
        ' report files that goal as Unknown.
        db.ExecParamSQL("INSERT INTO Player_Positions (Player_ID, Position_ID, Game_ID, Break_Number) VALUES (?, 1, ?, 1), (?, 2, ?, 1), (?, 2, ?, 2)", iAnnaID, iGameID, iCaraID, iGameID, iAnnaID, iGameID)
        ' One Assists value (field 1) for Cara in period 1, the only assist in the data.
        db.ExecParamSQL("INSERT INTO Result_Field_Value (Game_ID, Break_Number, Player_ID, Field_ID, Field_Value, Is_Our_Team) VALUES (?, 1, ?, 1, 1, 1)", iGameID, iCaraID)
    End Sub

    ''' <summary>
    ''' Flattens a grid to text: each row's cell FormattedValues are joined by commas and the row is
    ''' ended by a semicolon, so an empty cell shows as nothing between commas, e.g. "Anna
    ''' B,1,,1,,2;".
    ''' </summary>
    Private Shared Function GridText(ByVal dgv As DataGridView) As String
        Dim sText As String = ""
        For Each row As DataGridViewRow In dgv.Rows
            sText &= String.Join(",", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue))) & ";"
        Next
        Return sText
    End Function

    <Fact>
    Public Sub MoreResultsInTeamSeasonAndPlayerModes()
        Using closer As New ModalCloser, frm As New frmResults With {.Team_ID = iTeamID, .Season_ID = iFallID}
            ShowForm(frm)
            frm.rdoResultForTeam.Checked = True
            frm.cmdGetResults.PerformClick()
            ' Team mode over both seasons: the fall 3-1 win and the spring 0-2 loss give won 1,
            ' lost 1, tied 0, goals for 3 and goals against 1 + 2 = 3.
            Assert.Equal("1-1-0 3-3", String.Format("{0}-{1}-{2} {3}-{4}", frm.txtWon.Text, frm.txtLost.Text, frm.txtTied.Text, frm.txtGoalsFor.Text, frm.txtGoalsAgainst.Text))
            ' One row per season, latest first, with our goals and then assists: fall has 3 goals
            ' and Cara's 1 assist.
            Assert.Equal("Spring 2010,0,0;Fall 2009,3,1;", GridText(frm.dgvOurResults))
            frm.rdoResultForSeason.Checked = True
            frm.cmdGetResults.PerformClick()
            ' Season mode covers only the fall season, which is a single 3-1 win.
            Assert.Equal("1-0-0 3-1", String.Format("{0}-{1}-{2} {3}-{4}", frm.txtWon.Text, frm.txtLost.Text, frm.txtTied.Text, frm.txtGoalsFor.Text, frm.txtGoalsAgainst.Text))
            ' Opponents' goals by season: only the 1 conceded in the fall.
            Assert.Equal("Fall 2009,1;", GridText(frm.dgvTheirResults))
            frm.rdoResultForPlayer.Checked = True
            frm.cbPlayers.SelectedValue = iAnnaID
            ' Player mode for Anna: her 2 goals, all in the fall, and no assists.
            frm.cmdGetResults.PerformClick()
            Assert.Equal("2", frm.txtTotalPlayerGoals.Text)
            Assert.Equal("Spring 2010,0,0;Fall 2009,2,0;", GridText(frm.dgvOurResults))
        End Using
    End Sub

    <Fact>
    Public Sub GroupResultsShareTheGoalsOutByPositionGroup()
        Using closer As New ModalCloser, frm As New frmGroupResults With {.TeamID = iTeamID}
            ShowForm(frm)
            frm.lstSeasons.SetSelected(0, True)
            frm.lstSeasons.SetSelected(1, True)
            ' With both seasons picked the total is our 3 goals; Anna's 2 go to Forward through
            ' her period-1 Striker spot, and Cara's 1 goes to Unknown.
            frm.cmdGetResults.PerformClick()
            Assert.Equal("3", frm.txtTotalGoals.Text)
            Assert.StartsWith("Forward,2,", GridText(frm.dgvGroupTotals))
            Assert.Contains(";Unknown,1,", GridText(frm.dgvGroupTotals))
        End Using
    End Sub

    <Fact>
    Public Sub MoreGamesListsTheGamesOfTheChosenSeasons()
        Using closer As New ModalCloser, frm As New frmMultiSeasonGamesRpt With {.TeamID = iTeamID}
            ShowForm(frm)
            frm.lstSeasons.SetSelected(0, True)
            frm.lstSeasons.SetSelected(1, True)
            ' The games of both seasons, the fall win and the spring loss, give 2 games, 1-1-0 and
            ' 3-3 goals.
            frm.cmdCreateRpt.PerformClick()
            Assert.Equal(2, frm.dgvGames.Rows.Count)
            Assert.Equal("2: 1-1-0 3-3", String.Format("{0}: {1}-{2}-{3} {4}-{5}", frm.txtTotalGames.Text, frm.txtWon.Text, frm.txtLost.Text, frm.txtTied.Text, frm.txtGoalsFor.Text, frm.txtGoalsAgainst.Text))
        End Using
    End Sub

    <Fact>
    Public Sub SeasonPositionCountsFromTheReportsMenu()
        Dim sCounts As String = ""
        Using closer As New ModalCloser, frm As New frmMain
            ShowForm(frm)
            frm.cbSeasons.SelectedValue = iFallID
            ' Set after the main form is shown so it catches the counts window that the menu opens
            ' modally and copies its grid before ModalCloser closes it. Each row is the player,
            ' then the Forward, Midfield, Defense and Goalie counts, then the periods not placed:
            ' Anna has 1 Forward, 1 Defense and 4 - 2 = 2; Cara has 1 Defense and 3.
            closer.OnModal = Sub(f) If TypeOf f Is frmSeasonPositionCount Then sCounts = GridText(DirectCast(f, frmSeasonPositionCount).dgvPositions)
            frm.SeasonPositionCountsToolStripMenuItem.PerformClick()
        End Using
        ' One game of four quarters: Anna played once as a forward and once in defense.
        Assert.Equal("Anna B,1,,1,,2;Cara D,,,1,,3;", sCounts)
    End Sub

    <Fact>
    Public Sub SeasonPositionCountsFromTheLineupWindow()
        Using closer As New ModalCloser, frm As New frmSetLineups With {.Season_ID = iFallID, .Game_ID = iGameID}
            ShowForm(frm)
            ' This button opens the counts window without blocking, so the test finds it among the
            ' open forms and the inner Using disposes it.
            frm.cmdShowPosForSeason.PerformClick()
            Using frmCounts As frmSeasonPositionCount = Application.OpenForms.OfType(Of frmSeasonPositionCount).Single()
                ' Showing by position gives Striker and Back columns before the unplaced count:
                ' Anna 1, 1, 2; Cara none, 1, 3.
                frmCounts.rdoShowPosition.Checked = True
                Assert.Equal("Anna B,1,1,2;Cara D,,1,3;", GridText(frmCounts.dgvPositions))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LineupPrintPageIsDrawnForTheGame()
        Using closer As New ModalCloser, frm As New frmSetLineups With {.Season_ID = iFallID, .Game_ID = iGameID}
            ShowForm(frm)
            ' Print opens the print window without blocking; Single fails the test unless exactly
            ' one is open.
            frm.cmdPrint.PerformClick()
            Using frmPrint As frmPrintLineups = Application.OpenForms.OfType(Of frmPrintLineups).Single(), _
                  bmp As New Drawing.Bitmap(1100, 850), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                Assert.Equal("Played Against: Comets", frmPrint.lblPlayedAgainst.Text)
                ' The page the preview shows: PrintPage drawn on a bitmap (no printer needed).
                g.Clear(Drawing.Color.White)
                Dim rect As New Drawing.Rectangle(0, 0, 1100, 850)
                ' Raise is given the name of the protected OnPrintPage and page arguments whose
                ' margin and page bounds are both the full bitmap, so the page is drawn onto bmp
                ' through g.
                Raise(frmPrint.PrintDocument1, "OnPrintPage", New Drawing.Printing.PrintPageEventArgs(g, rect, rect, Nothing))
                ' Anna's name in the first quarter's striker block (block 3: x 175, the first lineup row).
                Dim iDark As Integer = (From x In Enumerable.Range(175, 40) From y In Enumerable.Range(60, 20) Where bmp.GetPixel(x, y).GetBrightness() < 0.5).Count()
                Assert.True(iDark > 0)
            End Using
        End Using
    End Sub

End Class
