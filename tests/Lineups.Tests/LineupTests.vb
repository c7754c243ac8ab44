''' <summary>
''' Setting lineups: the ctrlLineups control of one period.
''' </summary>
Public Class LineupTests
    Inherits TestDatabase

    ''' <summary>
    ''' Filled by the constructor; xUnit makes a new instance for each Fact, so every test starts
    ''' from its own season, scheme, Striker position and game.
    ''' </summary>
    Private iSeasonID, iGameID, iSchemeID, iAmyID As Integer
    ''' <summary>
    ''' Each PlayerPositioned or PlayerRemoved event raised by a shown control, as "In" or "Out"
    ''' followed by the player name, the position name and the scheme ID, in the order raised.
    ''' </summary>
    Private ReadOnly events As New List(Of String)

    Public Sub New()
        iSeasonID = AddSeason(AddTeam("Rockets"), "Fall 2009")
        iAmyID = AddPlayer(iSeasonID, "Amy", "Baker")
        Dim scheme As New clsSchemes With {.Season_ID = iSeasonID, .Scheme_Name = "2-3-2"}
        scheme.AddScheme()
        iSchemeID = scheme.Scheme_ID
        ' Block 3 is the block that Drop and Stored are used with by default, so a drop on
        ' lblBlocks(3) places a player in this Striker position.
        Dim pos As New clsPositions With {.Scheme_ID = iSchemeID, .Block_Num = 3, .Group_ID = 1, .Position_Name = "Striker"}
        pos.AddPosition()
        iGameID = AddGame(iSeasonID, "Comets")
    End Sub

    ''' <summary>Shows the control of period 2 on a form, recording its events.</summary>
    Private Function ShowLineup(ByVal frm As Form) As ctrlLineups
        ' Period 2 here must match the Break_Number = 2 that Stored counts.
        Dim ctrl As New ctrlLineups With {.Season_ID = iSeasonID, .Game_ID = iGameID, .Break_Number = 2}
        AddHandler ctrl.PlayerPositioned, Sub(sPlayer, sPos, iScheme) events.Add("In " & sPlayer & " " & sPos & " " & iScheme)
        AddHandler ctrl.PlayerRemoved, Sub(sPlayer, sPos, iScheme) events.Add("Out " & sPlayer & " " & sPos & " " & iScheme)
        frm.Controls.Add(ctrl)
        frm.Show()
        ' Processes pending window messages so the control has finished loading before a test
        ' drops on it or reads its labels.
        Application.DoEvents()
        Return ctrl
    End Function

    Private Sub Drop(ByVal ctrl As ctrlLineups, ByVal iBlock As Integer, ByVal sPlayerName As String)
        ' Calls the drop handler directly with a text DataObject holding the player's short name,
        ' e.g. "Amy B", instead of performing a real mouse drag.
        ctrl.Block_DragDrop(ctrl.lblBlocks(iBlock), New DragEventArgs(New DataObject(sPlayerName), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Private Function Stored(Optional ByVal iBlock As Integer = 3) As String
        ' Counts lineup rows of the test game in period 2 whose position sits in the given block;
        ' the result is compared as text, "0" or "1".
        Return Scalar("SELECT COUNT(*) FROM Player_Positions pp, Positions p WHERE pp.Position_ID = p.Position_ID AND Game_ID = " & iGameID & " AND Break_Number = 2 AND Block_Num = " & iBlock)
    End Function

    <Fact>
    Public Sub DroppedPlayerIsStoredAndRightClickRemovesIt()
        Using closer As New ModalCloser, frm As New Form
            Dim ctrl As ctrlLineups = ShowLineup(frm)
            Drop(ctrl, 3, "Amy B")
            Assert.Equal("1", Stored())
            ' A right mouse button press on a filled block takes the player off it and out of
            ' Player_Positions.
            ctrl.Block_MouseDown(ctrl.lblBlocks(3), New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
            Assert.Equal("0", Stored())
            ' Exactly one In followed by one Out, each with the scheme ID after the position name.
            Assert.Equal({"In Amy B Striker " & iSchemeID, "Out Amy B Striker " & iSchemeID}, events)
            Assert.Empty(closer.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub ReopenedPeriodShowsItsLineupWithoutEvents()
        Using closer As New ModalCloser, frm As New Form, frm2 As New Form
            Drop(ShowLineup(frm), 3, "Amy B")
            events.Clear()
            ' A second control for the same game and period reads the stored row back: the block
            ' text is the position name, a line break, then the player name.
            Assert.Equal("Striker" & vbCrLf & "Amy B", ShowLineup(frm2).lblBlocks(3).Text)
            Assert.Empty(events)
            Assert.Empty(closer.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub PlayerTakenOffTheSeasonKeepsTheirPlaceWhenThePeriodChanges()
        AddPlayer(iSeasonID, "Bea", "Cole")
        Dim pos As New clsPositions With {.Scheme_ID = iSchemeID, .Block_Num = 5, .Group_ID = 2, .Position_Name = "Wing"}
        pos.AddPosition()
        Using closer As New ModalCloser, frm As New Form, frm2 As New Form
            Drop(ShowLineup(frm), 3, "Amy B")
            Dim player As New clsPlayers With {.Player_ID = iAmyID, .Season_ID = iSeasonID}
            ' Amy leaves the season after she was placed; the assert below still expects her block
            ' 3 row counted after a new control loads the period and Bea is dropped on the Wing
            ' block 5.
            player.RemovePlayerFromSeason()
            Drop(ShowLineup(frm2), 5, "Bea C")
            Assert.Equal({"1", "1"}, {Stored(3), Stored(5)})
            Assert.Empty(closer.Shown)
        End Using
    End Sub

End Class
