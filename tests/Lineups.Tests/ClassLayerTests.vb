''' <summary>
''' The class layer on the database stand-in: the given Access SQL run through clsDataAccess.
''' </summary>
Public Class ClassLayerTests
    Inherits TestDatabase

    <Fact>
    Public Sub TeamAddedIsReadBack()
        ' AddTeam returns the new team's ID; as the first team it gets sort order 1, so the next
        ' free sort number is 2.
        Dim iTeamID As Integer = AddTeam("Rockets")
        Dim team As New clsTeams With {.Team_ID = iTeamID}
        team.GetTeamForID()
        Assert.Equal("Rockets", team.Team_Name)
        Assert.Equal(1, team.Sort_Order)
        Assert.Equal(2, team.GetNextSortNumber())
    End Sub

    <Fact>
    Public Sub NameWithApostropheIsStoredAndReadBack()
        ' The apostrophes check that a name containing quote characters is stored and read back
        ' unchanged.
        Dim iTeamID As Integer = AddTeam("O'Brien's Eagles")
        Dim team As New clsTeams With {.Team_ID = iTeamID}
        team.GetTeamForID()
        Assert.Equal("O'Brien's Eagles", team.Team_Name)
    End Sub

    <Fact>
    Public Sub SeasonPlayersHaveTheirFullNames()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        AddPlayer(iSeasonID, "Amy", "Brown")
        ' A second season of the team with ID 1 gets its own player, Zoe; she must not appear in
        ' the first season's list, so exactly one row is expected.
        AddPlayer(AddSeason(1, "Spring 2010"), "Zoe", "Other")
        Dim player As New clsPlayers With {.Season_ID = iSeasonID}
        Dim dt As DataTable = player.GetPlayersForSeasonID()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Amy Brown", dt.Rows(0)("Player_Full_Name"))
        ' Player_ID must come back as an Integer, not as another numeric type.
        Assert.IsType(Of Integer)(dt.Rows(0)("Player_ID"))
    End Sub

    <Fact>
    Public Sub SeasonGamesAreWonLostOrTied()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iPlayerID As Integer = AddPlayer(iSeasonID, "Amy", "Brown")
        Dim iaGames() As Integer = {AddGame(iSeasonID, "A"), AddGame(iSeasonID, "B"), AddGame(iSeasonID, "C")}
        ' Each game gets our goals for the player and the opponent's goals under player -1 with
        ' False; scores 3-1, 1-2 and 2-2 should give one win, one loss and one tie, read as 100,
        ' 010 and 001 in won, lost, tied order.
        AddGoals(iaGames(0), iPlayerID, 3, True)
        AddGoals(iaGames(0), -1, 1, False)
        AddGoals(iaGames(1), iPlayerID, 1, True)
        AddGoals(iaGames(1), -1, 2, False)
        AddGoals(iaGames(2), iPlayerID, 2, True)
        AddGoals(iaGames(2), -1, 2, False)
        Dim goal As New clsGoals With {.Season_ID = iSeasonID}
        Dim dt As DataTable = goal.GetGameGoalsForSeason()
        Assert.Equal(3, dt.Rows.Count)
        Dim sResults As String = ""
        For Each row As DataRow In dt.Rows
            sResults &= String.Format("{0}-{1}:{2}{3}{4} ", row("our_goals"), row("their_goals"), row("won"), row("lost"), row("tied"))
        Next
        Assert.Equal("3-1:100 1-2:010 2-2:001 ", sResults)
    End Sub

    <Fact>
    Public Sub GroupGoalPercentagesAreDecimals()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iaPlayers() As Integer = {AddPlayer(iSeasonID, "Amy", "Brown"), AddPlayer(iSeasonID, "Bea", "Cole")}
        Dim iGameID As Integer = AddGame(iSeasonID, "A")
        Dim scheme As New clsSchemes With {.Season_ID = iSeasonID, .Scheme_Name = "2-3-2"}
        scheme.AddScheme()
        For i As Integer = 0 To 1
            ' i = 0 gives group 1, block 1, position P0; i = 1 gives group 3, block 2, position
            ' P1; the asserts below take group 1 to be Forward and group 3 to be Defense.
            Dim position As New clsPositions With {.Scheme_ID = scheme.Scheme_ID, .Group_ID = i * 2 + 1, .Block_Num = i + 1, .Position_Name = "P" & i}
            position.AddPosition()
            ' Position_ID i + 1 relies on the two positions just added getting IDs 1 and 2 in a
            ' fresh database, so Amy plays in group 1 and Bea in group 3.
            Dim playerpos As New clsPlayerPositions With {.Player_ID = iaPlayers(i), .Position_ID = i + 1, .Game_ID = iGameID, .Break_Number = 1}
            playerpos.AddPlayerPosition()
        Next
        AddGoals(iGameID, iaPlayers(0), 2, True)
        AddGoals(iGameID, iaPlayers(1), 1, True)
        Dim iTotal As Integer
        ' iTotal is passed by reference and receives the goal total, 3 here; Amy's 2 of 3 must
        ' give 66.67% and Bea's 1 of 3 33.33%, which needs decimal division rather than
        ' whole-number division.
        Dim dt As DataTable = New clsGoals().GetGroupGoalCounts(New ArrayList From {iSeasonID}, iTotal)
        Assert.Equal(3, iTotal)
        Dim dictPercent = dt.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("Group_Name")), Function(r) CStr(r("Percentage")))
        Assert.Equal("66.67%", dictPercent("Forward"))
        Assert.Equal("33.33%", dictPercent("Defense"))
    End Sub

    <Fact>
    Public Sub ErrorIsStoredWithItsID()
        Dim errHandler As New clsErrorHandler
        ' InsertError returns the new error's ID as text, 1 and then 2 in a fresh database; the
        ' second message, with an arrow and an apostrophe, must be stored exactly as given.
        Assert.Equal("1", errHandler.InsertError("first"))
        Assert.Equal("2", errHandler.InsertError("frm.Handler->it's broken"))
        Assert.Equal("frm.Handler->it's broken", Scalar("SELECT Error_Message FROM Errors WHERE Error_ID = 2"))
    End Sub

End Class
