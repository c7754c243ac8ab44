''' <summary>
''' Shows how many goals each group scored for one team over the seasons the user picks, with the
''' overall total in a text box. On load the helper objects are created, the team combo box is
''' filled, and a team passed in through TeamID beforehand is preselected. Choosing a team refills
''' the seasons list and clears old results. The Get Results button collects the chosen season keys,
''' asks the goals object for per-group counts and the total, and fills the grid. Goals not matched
''' to a listed group get an extra "Unknown" row. Helper methods rethrow errors prefixed with their
''' names, and event handlers log and report them.
''' </summary>
Public Class frmGroupResults
    Private myutil As clsLineupUtilLib
    Private util As clsUtilityLib
    Private goal As clsGoals
    Private game As clsGames
    ''' <summary>
    ''' -1 means no team was preset; Load applies the value only when it is above 0.
    ''' </summary>
    Private iTeamID As Integer = -1
    Private notify As clsNotify


    Private Sub frmGroupResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            myutil = New clsLineupUtilLib
            util = New clsUtilityLib
            goal = New clsGoals
            game = New clsGames
            notify = New clsNotify
            LoadComboBoxes()
            ' Setting SelectedValue raises cbTeams_SelectedIndexChanged, which loads that team's
            ' seasons.
            If iTeamID > 0 Then
                cbTeams.SelectedValue = iTeamID
            End If
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmGroupResults.frmGroupResults_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub LoadComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
        Catch ex As Exception
            Throw New Exception("frmGroupResults.LoadComboBoxes->" & ex.Message, ex)
        End Try
    End Sub


    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsListBox(lstSeasons, cbTeams.SelectedValue)
            ' Earlier totals belonged to the previous team's seasons, so they are cleared along
            ' with the total box.
            dgvGroupTotals.Rows.Clear()
            txtTotalGoals.Text = ""
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmGroupResults.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdGetResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetResults.Click
        Try
            GetGroupTotals()
        Catch ex As Exception
            Dim err As New clsErrorHandler
            notify.ErrorNotification("Could not get results.", err.InsertError("frmGroupResults.cmdGetResults_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetGroupTotals()
        Dim dtbl As DataTable
        Dim iSelected As Integer
        Dim alSeasons As ArrayList
        Dim drvSeas As DataRowView
        Dim iTotalGoals As Integer

        Try
            alSeasons = New ArrayList
            txtTotalGoals.Text = ""
            dgvGroupTotals.Rows.Clear()
            If lstSeasons.SelectedItems.Count > 0 Then
                ' Walks the selection backwards and takes the first column of each selected
                ' DataRowView as the season value.
                For iSelected = lstSeasons.SelectedItems.Count - 1 To 0 Step -1
                    drvSeas = lstSeasons.SelectedItems.Item(iSelected)
                    alSeasons.Add(drvSeas.Item(0))
                Next
                ' The total shown is whatever iTotalGoals holds after this call; it starts at 0.
                dtbl = goal.GetGroupGoalCounts(alSeasons, iTotalGoals)
                FillTotalsDataGrid(dtbl, iTotalGoals)
                txtTotalGoals.Text = iTotalGoals
            End If
        Catch ex As Exception
            Throw New Exception("frmGroupResults.GetGroupTotals->" & ex.Message)
        End Try
    End Sub

    Private Sub FillTotalsDataGrid(ByVal dtbl As DataTable, ByVal iTotalGoals As Integer)
        Dim idxRow As Integer
        Dim iCalcGoals As Integer
        Try
            ' iCalcGoals counts down from the total as each group's goals are subtracted, leaving
            ' the goals no group accounts for.
            iCalcGoals = iTotalGoals
            For idxRow = 0 To dtbl.Rows.Count - 1
                dgvGroupTotals.Rows.Add()
                dgvGroupTotals.Rows(idxRow).Cells("Group").Value = util.DsStrField(dtbl, idxRow, "Group_Name")
                dgvGroupTotals.Rows(idxRow).Cells("Goals").Value = util.DsIntField(dtbl, idxRow, "Total_Goals", 0)
                dgvGroupTotals.Rows(idxRow).Cells("Percentage").Value = util.DsStrField(dtbl, idxRow, "Percentage")
                iCalcGoals -= util.DsIntField(dtbl, idxRow, "Total_Goals", 0)

            Next
            ' Example: total 20 with groups of 8 and 7 leaves 5, shown as Unknown at 5 / 20 * 100
            ' = 25 percent. A remainder of 0 or less adds no row.
            If iCalcGoals > 0 Then
                dgvGroupTotals.Rows.Add()
                ' After the For loop idxRow equals dtbl.Rows.Count, which is the index of the row
                ' just added.
                dgvGroupTotals.Rows(idxRow).Cells("Group").Value = "Unknown"
                dgvGroupTotals.Rows(idxRow).Cells("Goals").Value = iCalcGoals
                dgvGroupTotals.Rows(idxRow).Cells("Percentage").Value = Format(iCalcGoals / iTotalGoals * 100, "##.##") & "%"
            End If
        Catch ex As Exception
            Throw New Exception("frmGroupResults.FillTotalsDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub frmGroupResults_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            ResizeGrid()
        Catch ex As Exception
            ' Any resize error is dropped, so changing the form size never shows an error message.
            ex = Nothing
        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' The fixed 30 and 50 pixel margins keep the grid inside the form's borders as it
            ' resizes.
            dgvGroupTotals.Width = Me.Width - 30
            dgvGroupTotals.Height = Me.Height - dgvGroupTotals.Top - 50
        Catch ex As Exception
            Throw New Exception("frmGroupResults.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because the value is only read in the Load handler.
    ''' </summary>
    Public WriteOnly Property TeamID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

End Class
