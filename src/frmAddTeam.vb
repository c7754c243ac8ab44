''' <summary>
''' Adds a team, or edits the name and description of an existing one.
''' </summary>
Public Class frmAddTeam
    ''' <summary>
    ''' Adding and editing share one clsTeams object, and the fields of whichever team cbTeams last
    ''' loaded stay on it; the add path overwrites the name, description and sort order before
    ''' calling AddTeam.
    ''' </summary>
    Private team As clsTeams
    Private myutil As clsLineupUtilLib
    Private notify As clsNotify

    Private Sub frmAddTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' team must exist before filling cbTeams raises SelectedIndexChanged.
            team = New clsTeams
            myutil = New clsLineupUtilLib
            notify = New clsNotify

            myutil.FillTeamsComboBox(cbTeams)
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmAddTeam.frmAddTeam_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTeam.Click
        Try
            ' A blank or whitespace-only name is refused before anything is written, while an
            ' empty description is accepted and stored as "".
            If txtTeamName.Text.Trim = "" Then
                notify.WarningNotification("Please enter a team name.", "Missing Data Values")
                Exit Sub
            End If
            team.Team_Name = txtTeamName.Text.Trim
            team.Team_Description = txtDescription.Text.Trim
            ' The new team's sort number is asked for just before the insert, so it follows the
            ' teams that exist at that moment.
            team.Sort_Order = team.GetNextSortNumber()
            team.AddTeam()
            notify.SuccessNotification("Team Added!", "Success")
            ' Setting DialogResult closes the dialog; the main window then refills its teams.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not add team.", errHand.InsertError("frmAddTeam.cmdAddTeam_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            ' GetTeamForID also loads Sort_Order, which UpdateTeam writes back unchanged.
            team.Team_ID = cbTeams.SelectedValue
            team.GetTeamForID()
            txtEditName.Text = team.Team_Name
            txtEditDescription.Text = team.Team_Description
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHand.InsertError("frmAddTeam.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            ' Edits apply to the team loaded by the last selection in cbTeams; picking another
            ' team refills both edit boxes and drops any unsaved changes.
            If txtEditName.Text.Trim = "" Then
                notify.WarningNotification("Please enter a team name.", "Missing Data Values")
                Exit Sub
            End If
            team.Team_Name = txtEditName.Text.Trim
            team.Team_Description = txtEditDescription.Text.Trim
            team.UpdateTeam()
            notify.SuccessNotification("Team Updated!", "Success")
            ' Returning OK after an update closes the dialog, just as adding does, so the caller
            ' refills and shows the new name.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not update team.", errHand.InsertError("frmAddTeam.cmdUpdate_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

End Class
