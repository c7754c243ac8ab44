''' <summary>
''' Teams added and edited through frmAddTeam, and seasons copied through frmCopySeason.
''' </summary>
Public Class TeamTests
    Inherits TestDatabase

    <Fact>
    Public Sub TeamAddedThroughFormIsListed()
        ' Using disposes frm before closer, the reverse of the order they are declared in.
        Using closer As New ModalCloser, frm As New frmAddTeam
            frm.Show()
            ' DoEvents lets the form's Load run before the fields are filled in.
            Application.DoEvents()
            frm.txtTeamName.Text = "Rockets"
            frm.txtDescription.Text = "Under 10 girls"
            frm.cmdAddTeam.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' The database is new for each test, so the team just added is the first row.
        Dim dt As DataTable = New clsTeams().GetTeams()
        Assert.Equal("Rockets", dt.Rows(0)("Team_Name"))
        Assert.Equal("Under 10 girls", dt.Rows(0)("Team_Description"))
    End Sub

    <Fact>
    Public Sub EmptyTeamNameIsRefusedWithWarning()
        Using closer As New ModalCloser, frm As New frmAddTeam
            frm.Show()
            Application.DoEvents()
            ' A name of only spaces counts as empty, and the warning's text begins "Missing Data
            ' Values".
            frm.txtTeamName.Text = "  "
            frm.cmdAddTeam.PerformClick()
            Assert.Contains(closer.Shown, Function(s) s.StartsWith("Missing Data Values"))
        End Using
        ' Scalar returns the count as a string, so "0" shows that no team row was written.
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM Teams"))
    End Sub

    <Fact>
    Public Sub TeamEditedThroughFormIsStored()
        ' A second team is added so the combo holds two entries and the edit has to reach Comets
        ' by its ID.
        AddTeam("Rockets")
        Dim iTeamID As Integer = AddTeam("Comets")
        Using closer As New ModalCloser, frm As New frmAddTeam
            frm.Show()
            Application.DoEvents()
            frm.TabControl1.SelectedTab = frm.pageUpdateTeam
            ' Choosing the team by value loads its name into txtEditName, which is checked on the
            ' next line before being overwritten.
            frm.cbTeams.SelectedValue = iTeamID
            Assert.Equal("Comets", frm.txtEditName.Text)
            frm.txtEditName.Text = "Meteors"
            frm.txtEditDescription.Text = "Spring league"
            frm.cmdUpdate.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' The || operator joins the two columns so one scalar checks both the name and the
        ' description.
        Assert.Equal("Meteors|Spring league", Scalar("SELECT Team_Name || '|' || Team_Description FROM Teams WHERE Team_ID = " & iTeamID))
    End Sub

    <Fact>
    Public Sub CopiedSeasonHasPlayersAndFormationsWithPositions()
        Dim iTeamID As Integer = AddTeam("Rockets")
        Dim iSeasonID As Integer = AddSeason(iTeamID, "Fall 2009")
        AddPlayer(iSeasonID, "Amy", "Brown")
        AddPlayer(iSeasonID, "Zoe", "Green")
        Dim scheme As New clsSchemes With {.Season_ID = iSeasonID, .Scheme_Name = "4-4-2"}
        scheme.AddScheme()
        ' Two positions, in blocks 3 and 21, give the copy something to carry over with the
        ' scheme.
        For Each iBlock As Integer In {3, 21}
            Dim position As New clsPositions With {.Scheme_ID = scheme.Scheme_ID, .Block_Num = iBlock, .Group_ID = 1, .Position_Name = "P" & iBlock}
            position.AddPosition()
        Next
        Using closer As New ModalCloser, frm As New frmCopySeason
            ' Team and season are set before Show so they are in place when Load runs.
            frm.Team_ID = iTeamID
            frm.Season_ID = iSeasonID
            frm.Show()
            Application.DoEvents()
            frm.txtSeasonName.Text = "Spring 2010"
            frm.cmdCopy.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' The copy is found by its new name within the same team.
        Dim sNewID As String = Scalar("SELECT Season_ID FROM Seasons WHERE Season_Name = 'Spring 2010' AND Team_ID = " & iTeamID)
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM Season_Players WHERE Season_ID = " & sNewID))
        ' GROUP_CONCAT joins the rows with commas, so "4-4-2:3 P3,21 P21" comes back only if the
        ' copied scheme keeps its name and both blocks with their position names.
        Assert.Equal("4-4-2:3 P3,21 P21", Scalar("SELECT s.Scheme_Name || ':' || GROUP_CONCAT(p.Block_Num || ' ' || p.Position_Name) FROM Schemes s, Positions p " &
                                              "WHERE p.Scheme_ID = s.Scheme_ID AND s.Season_ID = " & sNewID & " GROUP BY s.Scheme_ID"))
    End Sub

    <Fact>
    Public Sub EmptyCopyNameIsRefusedWithWarning()
        Dim iTeamID As Integer = AddTeam("Rockets")
        Using closer As New ModalCloser, frm As New frmCopySeason
            frm.Team_ID = iTeamID
            ' The source season is made inside the Using, but still before Show.
            frm.Season_ID = AddSeason(iTeamID, "Fall 2009")
            frm.Show()
            Application.DoEvents()
            ' No season name is typed, so the click should be refused.
            frm.cmdCopy.PerformClick()
            Assert.Contains(closer.Shown, Function(s) s.StartsWith("Missing Data Values"))
        End Using
        ' Only the source season exists afterwards, so nothing was copied.
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM Seasons"))
    End Sub

End Class
