''' <summary>
''' The setup screens as a user drives them: seasons, players, formations, position groups and stat
''' fields.
''' </summary>
Public Class SetupScreenTests
    Inherits TestDatabase

    <Fact>
    Public Sub SeasonIsAddedThenRenamed()
        Dim iTeamID As Integer = AddTeam("Rockets")
        Using closer As New ModalCloser
            ' The first form adds the season; the second, a new instance, reads it back so it can
            ' be renamed.
            Using frm As New frmAddSeason With {.TeamID = iTeamID}
                frm.Show()
                frm.txtSeason.Text = "Fall 2009"
                ' Max players is set here but Number_Of_Breaks is not, so the 4 checked below
                ' comes from the form itself.
                frm.numMaxPlayers.Value = 7
                frm.cmdAddSeason.PerformClick()
            End Using
            Using frm As New frmAddSeason With {.TeamID = iTeamID}
                frm.Show()
                ' The grid is on the update tab, so that tab is shown before the cell is edited.
                frm.TabControl1.SelectedTab = frm.pageUpdateSeasons
                frm.dgvSeasons.CurrentCell = frm.dgvSeasons.Rows(0).Cells("Season_Name")
                ' BeginEdit(True) selects all of the cell's text; the text set on the editing
                ' control reaches the cell only at EndEdit.
                frm.dgvSeasons.BeginEdit(True)
                frm.dgvSeasons.EditingControl.Text = "Fall 2009 A"
                frm.dgvSeasons.EndEdit()
                frm.cmdUpdate.PerformClick()
            End Using
        End Using
        ' Expects the new name together with the max players and the breaks count saved when the
        ' season was added.
        Assert.Equal("Fall 2009 A|7|4", Scalar("SELECT Season_Name || '|' || Max_Players_On_Field || '|' || Number_Of_Breaks FROM Seasons WHERE Team_ID = " & iTeamID))
    End Sub

    <Fact>
    Public Sub PlayerIsAddedEditedAndTakenFromAnotherSeason()
        Dim iTeamID As Integer = AddTeam("Rockets")
        ' Zoe is on the fall roster only; she is the player later added from another season.
        Dim iZoeID As Integer = AddPlayer(AddSeason(iTeamID, "Fall 2009"), "Zoe", "Other")
        Dim iSeasonID As Integer = AddSeason(iTeamID, "Spring 2010")
        Dim iBeaID As Integer = AddPlayer(iSeasonID, "Bea", "Cole")
        ' Bea is made inactive directly in SQL so the test can check that a new player does not
        ' take the flag of the player shown before.
        Call New clsDataAccess().ExecParamSQL("UPDATE Players SET Is_Active = 0 WHERE Player_ID = ?", iBeaID)
        Using closer As New ModalCloser, frm As New frmAddPlayers With {.Team_ID = iTeamID, .Season_ID = iSeasonID}
            frm.Show()
            ' Clears the form for a new player; the first save inserts Amy B into the spring
            ' season.
            frm.cmdAddNew.PerformClick()
            frm.txtPlayerName.Text = "Amy B"
            frm.txtPlayerFirstName.Text = "Amy"
            frm.txtPlayerLastName.Text = "Brown"
            frm.cmdSave.PerformClick()
            ' A second save of the player just added updates them.
            frm.txtPlayerPhone.Text = "555-1234"
            frm.cmdSave.PerformClick()
            ' Row 1 holds Bea; selecting its cell loads her into the text boxes, which the
            ' last-name check proves before her phone is changed.
            frm.dgvPlayers.CurrentCell = frm.dgvPlayers.Rows(1).Cells("Player_Name")
            Assert.Equal("Cole", frm.txtPlayerLastName.Text)
            frm.txtPlayerPhone.Text = "555-9999"
            frm.cmdSave.PerformClick()
            ' A new player is active, though the one shown before (Bea) is not.
            frm.cmdAddNew.PerformClick()
            frm.txtPlayerName.Text = "Cal D"
            frm.cmdSave.PerformClick()
            frm.cbPlayers.SelectedValue = iZoeID
            ' Adds the chosen fall player Zoe to this season; Player_Saved reports that the form
            ' saved something.
            frm.cmdAddToTeam.PerformClick()
            Assert.True(frm.Player_Saved)
        End Using
        ' All four names on the spring roster in name order: the two added through the form, Bea,
        ' and Zoe from the fall roster.
        Assert.Equal("Amy B,Bea C,Cal D,Zoe O", Scalar("SELECT group_concat(Player_Name) FROM (SELECT Player_Name FROM Players p, Season_Players sp WHERE p.Player_ID = sp.Player_ID AND Season_ID = " & iSeasonID & " ORDER BY Player_Name)"))
        Assert.Equal("555-9999", Scalar("SELECT Phone FROM Players WHERE Player_ID = " & iBeaID))
        Assert.Equal("555-1234", Scalar("SELECT Phone FROM Players WHERE Player_Name = 'Amy B'"))
        ' Bea stays inactive (0) while the new Cal is active (1).
        Assert.Equal("0 1", Scalar("SELECT group_concat(Is_Active, ' ') FROM (SELECT Is_Active FROM Players WHERE Player_Name IN ('Bea C', 'Cal D') ORDER BY Player_Name)"))
    End Sub

    <Fact>
    Public Sub PlayerWithGoalsOrStatsStaysOnTheTeam()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        ' Amy gets goals, Bea a stat value and Cal nothing, so only Cal may be removed.
        Dim iaPlayers() As Integer = {AddPlayer(iSeasonID, "Amy", "Brown"), AddPlayer(iSeasonID, "Bea", "Cole"), AddPlayer(iSeasonID, "Cal", "Dunn")}
        Dim iGameID As Integer = AddGame(iSeasonID, "Hawks")
        AddGoals(iGameID, iaPlayers(0), 2, True)
        Dim field As New clsResultFields With {.Field_Name = "Saves", .Is_Active = True, .Track_For_Us = True, .Sort_Order = 1}
        field.AddResultField()
        ' Field_ID 1 names the Saves field added just above as the first row of Result_Field_Def.
        Dim result As New clsFieldResults With {.Game_ID = iGameID, .Player_ID = iaPlayers(1), .Field_ID = 1, .Field_Value = 3, .Is_Our_Team = True}
        result.AddResults()
        Using closer As New ModalCloser, frm As New frmAddPlayers With {.Team_ID = 1, .Season_ID = iSeasonID}
            ' Presses Yes on each modal window met; ModalCloser then closes any window that is
            ' still open and records it in Shown.
            closer.OnModal = Sub(f) Press(f, "Yes")
            frm.Show()
            ' Walks from the last row back, so removing Cal at row 2 does not shift rows 1 and 0,
            ' which are still to be visited.
            For i As Integer = 2 To 0 Step -1
                frm.dgvPlayers.CurrentCell = frm.dgvPlayers.Rows(i).Cells("Player_Name")
                frm.cmdRemoveFromTeam.PerformClick()
            Next
            ' Amy and Bea each bring up a Cannot Remove window, two in all.
            Assert.Equal(2, closer.Shown.Where(Function(s) s.StartsWith("Cannot Remove")).Count())
        End Using
        Assert.Equal("Amy B,Bea C", Scalar("SELECT group_concat(Player_Name) FROM (SELECT Player_Name FROM Players p, Season_Players sp WHERE p.Player_ID = sp.Player_ID AND Season_ID = " & iSeasonID & " ORDER BY Player_Name)"))
    End Sub

    <Fact>
    Public Sub RosterPagePrintsEachPlayer()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        AddPlayer(iSeasonID, "Amy", "Brown")
        AddPlayer(iSeasonID, "Bea", "Cole")
        Using closer As New ModalCloser, frm As New frmAddPlayers With {.Team_ID = 1, .Season_ID = iSeasonID}
            frm.Show()
            ' With the bottom margin at the page's full 850, both players fit on one page, the
            ' third row place stays empty and no page follows.
            Assert.Equal({True, True, False}, PrintedRows(frm.PrintDocument1, 850, False))
            ' A page with room for one row: the second player goes on a second page.
            Assert.Equal({True, False, False}, PrintedRows(frm.PrintDocument1, 25 + 10 * LineSpace(), True))
            ' The next call prints the second page: Bea in the first row place and nothing after
            ' her, which relies on the document going on from where the previous page stopped.
            Assert.Equal({True, False, False}, PrintedRows(frm.PrintDocument1, 25 + 10 * LineSpace(), False))
            Assert.Empty(closer.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub SeasonRosterGridPrintsOnePlayerAPageAndKeepsARowWithNoPick()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iAmyID As Integer = AddPlayer(iSeasonID, "Amy", "Brown")
        AddPlayer(iSeasonID, "Bea", "Cole")
        Using closer As New ModalCloser, frm As New frmPlayers With {.Team_ID = 1, .Season_ID = iSeasonID}
            frm.Show()
            ' For a line space L the bottom is 25 + 10L: row 0 fills 25 + 6L to 25 + 9L, but row 1
            ' would end at 25 + 12L, past the bottom. So the season roster also prints one player
            ' on the first page and the other on the second.
            Assert.Equal({True, False, False}, PrintedRows(frm.PrintDocument1, 25 + 10 * LineSpace(), True))
            Assert.Equal({True, False, False}, PrintedRows(frm.PrintDocument1, 25 + 10 * LineSpace(), False))
            ' Tabbing through the Player cell without choosing anyone leaves the row as it was
            ' (CellLeave raised while the cell is still in edit, as Windows raises it).
            frm.dgvPlayers.CurrentCell = frm.dgvPlayers.Rows(0).Cells("Player")
            ' Clears the combo box's choice while the cell is still being edited.
            CType(frm.dgvPlayers.EditingControl, ComboBox).SelectedIndex = -1
            ' Column 1 of row 0 is the Player cell being left.
            Raise(frm.dgvPlayers, "OnCellLeave", New DataGridViewCellEventArgs(1, 0))
            ' Amy's ID and name must still be in the row after the cell is left with no pick.
            Assert.Equal(Of Object)(iAmyID, frm.dgvPlayers.Rows(0).Cells("Player_ID").Value)
            Assert.Equal(Of Object)("Amy B", frm.dgvPlayers.Rows(0).Cells("Player_Name").Value)
            Assert.Empty(closer.Shown)
        End Using
    End Sub

    ''' <summary>
    ''' Height of 8-point Arial on a bitmap's Graphics, rounded by CInt; PrintedRows and the page
    ''' bottoms above are measured in this line space.
    ''' </summary>
    Private Shared Function LineSpace() As Integer
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), fnt As New Font("Arial", 8)
            Return CInt(fnt.GetHeight(g))
        End Using
    End Function

    ''' <summary>
    ''' Prints one roster page whose bottom margin is at iBottom, checks whether more pages follow,
    ''' and tells which of the first three row places hold a name (rows start six line spaces
    ''' below the top and take three line spaces each).
    ''' </summary>
    Private Shared Function PrintedRows(ByVal doc As Printing.PrintDocument, ByVal iBottom As Integer, ByVal bMorePages As Boolean) As Boolean()
        Using bmp As New Bitmap(1100, 850), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' The margin bounds run from the top to iBottom and the page bounds cover the full
            ' bitmap, so iBottom decides how many rows fit and whether HasMorePages is set.
            Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 1100, iBottom), New Rectangle(0, 0, 1100, 850), Nothing)
            Raise(doc, "OnPrintPage", e)
            Assert.Equal(bMorePages, e.HasMorePages)
            ' Row i starts at 25 + (6 + 3i) line spaces; with a line space of 10 the row places
            ' start at y 85, 115 and 145. Each is checked one line space high over x 25 to 174 for
            ' a pixel with red below 128.
            Return (From iRow In Enumerable.Range(0, 3) Let iTop = 25 + (6 + iRow * 3) * LineSpace()
                    Select Enumerable.Range(25, 150).Any(Function(x) Enumerable.Range(iTop, LineSpace()).Any(Function(y) bmp.GetPixel(x, y).R < 128))).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub EmailListHasEachAddress()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        ' Amy is given an email address; the expected file holds only her address followed by ";
        ' ", with nothing for Bea.
        Dim player As New clsPlayers With {.Player_Name = "Amy B", .Email = "amy@example.com"}
        player.AddPlayer()
        player.Season_ID = iSeasonID
        player.AddPlayerToSeason()
        AddPlayer(iSeasonID, "Bea", "Cole")
        Using closer As New ModalCloser, frm As New frmAddPlayers With {.Team_ID = 1, .Season_ID = iSeasonID}
            ' Presses Save in the save-file dialog, which starts in the test folder.
            closer.OnModal = Sub(f) Press(f, "Save")
            frm.Show()
            frm.SaveFileDialog1.InitialDirectory = sFolder
            frm.cmdEmailList.PerformClick()
        End Using
        ' The file name joins the team and season names; trailing line-break characters are
        ' trimmed before comparing.
        Assert.Equal("amy@example.com; ", IO.File.ReadAllText(IO.Path.Combine(sFolder, "Rockets-Fall 2009_EmailList.txt")).TrimEnd(ControlChars.Cr, ControlChars.Lf))
    End Sub

    <Fact>
    Public Sub EditAllPlayersSavesNamesAndActiveFlags()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        AddPlayer(iSeasonID, "Amy", "Brown")
        AddPlayer(iSeasonID, "Bea", "Cole")
        Using closer As New ModalCloser, frm As New frmEditAllPlayers
            frm.Show()
            ' Row 1 is Bea, who is active from the start.
            Assert.Equal(Of Object)(True, frm.dgvPlayers.Rows(1).Cells("Is_Active").Value)
            frm.dgvPlayers.CurrentCell = frm.dgvPlayers.Rows(1).Cells("Player_First_Name")
            frm.dgvPlayers.EditingControl.Text = "Beatrice"
            ' Commits Beatrice into the cell; Amy's row is made inactive by setting its cell value
            ' directly.
            frm.dgvPlayers.EndEdit()
            frm.dgvPlayers.Rows(0).Cells("Is_Active").Value = False
            frm.cmdSave.PerformClick()
        End Using
        Assert.Equal("Amy B Amy 0,Bea C Beatrice 1", Scalar("SELECT group_concat(Player_Name || ' ' || Player_First_Name || ' ' || Is_Active) FROM (SELECT * FROM Players ORDER BY Player_Name)"))
    End Sub

    <Fact>
    Public Sub FormationIsSavedAndReopened()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        Dim iaBlocks() As Integer = {2, 4, 6, 8, 10, 12, 14, 21}
        Using closer As New ModalCloser, frm As New frmAddScheme With {.Team_ID = 1, .Season_ID = iSeasonID}
            Dim iBlock As Integer
            ' Each panel click opens a modal window; the handler types "P" and the current block
            ' number into its first text box, if it has one, then presses OK.
            closer.OnModal = Sub(f)
                                 If f.Controls.OfType(Of TextBox).Any() Then f.Controls.OfType(Of TextBox).First().Text = "P" & iBlock
                                 Press(f, "OK")
                             End Sub
            frm.Show()
            ' Reuses the iBlock declared above as the loop variable, so the handler, which
            ' captures it, names each position after the block being clicked.
            For Each iBlock In iaBlocks
                ' A left click at (2, 2) inside each panel of the field grid.
                Raise(frm.tblFieldGrid.Controls("Panel" & iBlock), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
            Next
            frm.txtSchemeName.Text = "3-3-1"
            frm.cmdSave.PerformClick()
        End Using
        Using closer As New ModalCloser, frm As New frmAddScheme With {.Team_ID = 1, .Season_ID = iSeasonID}
            frm.Show()
            ' Showing existing schemes loads the saved one; each panel's label must then show the
            ' name typed for its block.
            frm.rdoShowExisting.Checked = True
            Assert.Equal("3-3-1", frm.cbSchemes.Text)
            For Each iBlock As Integer In iaBlocks
                Assert.Equal("P" & iBlock, frm.tblFieldGrid.Controls("Panel" & iBlock).Controls("Label" & iBlock).Text)
            Next
        End Using
        ' The groups the form stored per block: 2 and 4 in group 1, 6 to 10 in group 2, 12 and 14
        ' in group 3, and 21 in group 4.
        Assert.Equal("2:1,4:1,6:2,8:2,10:2,12:3,14:3,21:4", Scalar("SELECT group_concat(Block_Num || ':' || Group_ID) FROM (SELECT * FROM Positions ORDER BY Block_Num)"))
    End Sub

    <Fact>
    Public Sub PositionGroupsAreAddedAndRenamed()
        Using closer As New ModalCloser, frm As New frmAddGroup
            frm.Show()
            ' Two groups are added after the four the database starts with, so they become grid
            ' rows 4 and 5.
            For Each sGroup As String In {"Forwards", "Defense"}
                frm.txtGroupName.Text = sGroup
                frm.cmdAddGroup.PerformClick()
            Next
            frm.tabctrlGroups.SelectedTab = frm.pageUpdateGroup
            ' Row 5 is the second added group, renamed here; row 4 still reads Forwards.
            frm.dgvGroups.CurrentCell = frm.dgvGroups.Rows(5).Cells("Group_Name")
            Assert.Equal("Forwards", frm.dgvGroups.Rows(4).Cells("Group_Name").Value)
            frm.dgvGroups.EditingControl.Text = "Backs"
            frm.dgvGroups.EndEdit()
            frm.cmdUpdateGroups.PerformClick()
        End Using
        ' Group IDs follow the order of adding: the four starting groups, Forwards, then Backs.
        Assert.Equal("Forward,Midfield,Defense,Goalie,Forwards,Backs", Scalar("SELECT group_concat(Group_Name) FROM (SELECT Group_Name FROM Groups ORDER BY Group_ID)"))
    End Sub

    <Fact>
    Public Sub StatFieldsAreAddedMovedAndSaved()
        Using closer As New ModalCloser, frm As New frmAddResultField
            frm.Show()
            For Each sField As String In {"Saves", "Assists", "Corners", "Fouls"}
                ' Corners and Fouls are tracked for them, Saves and Assists for us.
                frm.rdoTrackForThem.Checked = sField.StartsWith("Corners") Or sField.StartsWith("Fouls")
                frm.rdoTrackForUs.Checked = Not frm.rdoTrackForThem.Checked
                frm.txtFieldName.Text = sField
                frm.cmdAddNewField.PerformClick()
            Next
            frm.tabctrlAddOrUpdate.SelectedTab = frm.pageUpdateFields
            ' A newly added field starts active.
            Assert.Equal(Of Object)(True, frm.dgvOurResultFields.Rows(0).Cells("Is_Active").Value)
            frm.dgvOurResultFields.CurrentCell = frm.dgvOurResultFields.Rows(1).Cells("Field_Name")
            ' Moving Assists up swaps it with Saves, giving Assists sort order 1 and Saves 2.
            frm.cmdMoveUp.PerformClick()
            frm.tabctrlResultFields.SelectedTab = frm.pageTheirFields
            frm.dgvTheirResultFields.CurrentCell = frm.dgvTheirResultFields.Rows(0).Cells("Field_Name")
            ' Moving Corners down gives Fouls sort order 1 and Corners 2 on their side.
            frm.cmdMoveDown.PerformClick()
            frm.cmdUpdate.PerformClick()
            Assert.True(frm.FieldsUpdated)
        End Using
        ' Ordered by Track_For_Them, our fields come first; each entry is the name, sort order,
        ' Track_For_Us and Is_Active.
        Assert.Equal("Assists 1 1 1,Saves 2 1 1,Fouls 1 0 1,Corners 2 0 1", Scalar("SELECT group_concat(Field_Name || ' ' || Sort_Order || ' ' || Track_For_Us || ' ' || Is_Active) FROM (SELECT * FROM Result_Field_Def ORDER BY Track_For_Them, Sort_Order)"))
    End Sub

End Class
