''' <summary>
''' Html Reports: the season pages and the index written through frmSeasonToFile.
''' </summary>
Public Class ReportTests
    Inherits TestDatabase

    <Fact>
    Public Sub CreateWritesSeasonPageAndIndex()
        Dim iTeamID As Integer = AddTeam("Rockets")
        Dim iSeasonID As Integer = AddSeason(iTeamID, "Fall 2009")
        Dim iAnnaID As Integer = AddPlayer(iSeasonID, "Anna", "Smith")
        Dim iBethID As Integer = AddPlayer(iSeasonID, "Beth", "Jones")
        Dim iWonID As Integer = AddGame(iSeasonID, "Hawks")
        AddGoals(iWonID, iAnnaID, 2, True)
        AddGoals(iWonID, -1, 1, False)
        Dim iLostID As Integer = AddGame(iSeasonID, "Eagles")
        AddGoals(iLostID, iBethID, 1, True, 3)
        AddGoals(iLostID, -1, 3, False)
        ' A game with no goals recorded, which the page counts as the tie in the won, lost and
        ' tied cells of 1, 1, 1 checked below.
        AddGame(iSeasonID, "Owls")
        Dim field As New clsResultFields With {.Field_Name = "Assists", .Sort_Order = 1, .Is_Active = True, .Track_For_Us = True}
        field.AddResultField()
        Dim result As New clsFieldResults With {.Game_ID = iWonID, .Player_ID = iBethID, .Field_Value = 1, .Is_Our_Team = True,
            .Field_ID = CInt(Scalar("SELECT MAX(Field_ID) FROM Result_Field_Def"))}
        result.AddResults()

        Using closer As New ModalCloser, frm As New frmSeasonToFile
            frm.Team_ID = iTeamID
            frm.Show()
            Application.DoEvents()
            ' Selects the only season; its page file is named after it with the space turned into
            ' an underscore.
            frm.lstSeasons.SelectedIndex = 0
            frm.txtOutputDir.Text = sFolder
            frm.chkIncludeIndex.Checked = True
            frm.cmdCreate.PerformClick()
        End Using

        Dim sPage As String = IO.File.ReadAllText(IO.Path.Combine(sFolder, "Fall_2009.html"))
        Assert.Contains("<td>1</td><td>1</td><td>1</td>", sPage)
        Assert.Contains("Anna S (2)", sPage)
        Assert.Contains("Beth J (1)", sPage)
        Assert.Matches("<th>Beth J</th>\s*<td><strong>1</strong></td>\s*<td><strong>1</strong></td>", sPage)
        Assert.Contains("<a href='Fall_2009.html'>Fall 2009</a>", IO.File.ReadAllText(IO.Path.Combine(sFolder, "index.html")))
    End Sub

    <Fact>
    Public Sub CreateRefusesMissingFolder()
        Dim iTeamID As Integer = AddTeam("Rockets")
        AddSeason(iTeamID, "Fall 2009")
        Using closer As New ModalCloser, frm As New frmSeasonToFile
            frm.Team_ID = iTeamID
            frm.Show()
            Application.DoEvents()
            frm.lstSeasons.SelectedIndex = 0
            ' A folder that does not exist must stop the create with one message box. Its Shown
            ' entry is the title, a colon and the only child text found, the OK button.
            frm.txtOutputDir.Text = IO.Path.Combine(sFolder, "missing")
            frm.cmdCreate.PerformClick()
            Assert.Equal({"Missing Data Values: OK"}, closer.Shown)
        End Using
    End Sub

End Class
