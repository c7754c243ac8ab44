''' <summary>
''' Practice plans added, edited and deleted through frmPracticePlan.
''' </summary>
Public Class PracticePlanTests
    Inherits TestDatabase

    ''' <summary>
    ''' Inserts a plan straight through clsPracticePlan with fixed values for every field and
    ''' returns the ID that InsertPlan gives back, for the edit and delete tests to open.
    ''' </summary>
    Private Function AddPlan(ByVal iSeasonID As Integer) As Integer
        Dim plan As New clsPracticePlan With {.Season_ID = iSeasonID, .Practice_Date = #9/14/2009#, .Short_Description = "Passing", .Plan = "Drills", .Comments = "Bring cones"}
        Return plan.InsertPlan()
    End Function

    <Fact>
    Public Sub PlanSavedThroughFormIsListedForSeason()
        Dim iSeasonID As Integer = AddSeason(AddTeam("Rockets"), "Fall 2009")
        ' The form is closed when the Using block ends, before the database is read back below;
        ' ModalCloser keeps any message box from blocking the save.
        Using closer As New ModalCloser, frm As New frmPracticePlan
            frm.Season_ID = iSeasonID
            frm.Show()
            Application.DoEvents()
            frm.dtpPracticeDate.Value = #9/21/2009#
            frm.txtShortDescription.Text = "Shooting"
            frm.txtPlan.Text = "Warm up, then shots on goal"
            frm.cmdSave.PerformClick()
        End Using
        ' Reads the plans through the same class the app uses; exactly one row means the save
        ' inserted once.
        Dim dt As DataTable = New clsPracticePlan With {.Season_ID = iSeasonID}.GetPlansForSeasonID()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(#9/21/2009#, dt.Rows(0)("Practice_Date"))
        Assert.Equal("Shooting", dt.Rows(0)("Short_Description"))
        Assert.Equal("Warm up, then shots on goal", dt.Rows(0)("Plan"))
    End Sub

    <Fact>
    Public Sub PlanEditedThroughFormIsStored()
        Dim iPlanID As Integer = AddPlan(AddSeason(AddTeam("Rockets"), "Fall 2009"))
        Using closer As New ModalCloser, frm As New frmPracticePlan
            ' Set before Show so the form loads the existing plan; only the short description
            ' changes, and the query below checks that the date, plan and comments come back
            ' unchanged, with date() reducing the stored date to year-month-day.
            frm.Practice_Plan_ID = iPlanID
            frm.Show()
            Application.DoEvents()
            frm.txtShortDescription.Text = "Passing and trapping"
            frm.cmdSave.PerformClick()
        End Using
        Assert.Equal("2009-09-14|Passing and trapping|Drills|Bring cones", Scalar("SELECT date(Practice_Date) || '|' || Short_Description || '|' || Plan || '|' || Comments FROM Practice_Plans WHERE Practice_Plan_ID = " & iPlanID))
    End Sub

    <Fact>
    Public Sub PlanDeletedThroughFormIsGone()
        Dim iPlanID As Integer = AddPlan(AddSeason(AddTeam("Rockets"), "Fall 2009"))
        Using closer As New ModalCloser, frm As New frmPracticePlan
            ' Accepts only the confirmation titled "Delete?", through its AcceptButton;
            ' ModalCloser closes any other modal window without pressing anything.
            closer.OnModal = Sub(f) If f.Text = "Delete?" Then f.AcceptButton.PerformClick()
            frm.Practice_Plan_ID = iPlanID
            frm.Show()
            Application.DoEvents()
            frm.cmdDelete.PerformClick()
        End Using
        ' No plan rows left means the confirmed delete removed the only plan.
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM Practice_Plans"))
    End Sub

End Class
