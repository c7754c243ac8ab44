''' <summary>
''' Adds, edits and deletes a practice plan.
''' </summary>
Public Class frmPracticePlan
    ''' <summary>
    ''' plan is created on Load and keeps the loaded plan's ID and Season_ID, which save and delete
    ''' then act on.
    ''' </summary>
    Private plan As clsPracticePlan
    Private notify As clsNotify

    ''' <summary>
    ''' Season_ID is used only when adding: Load copies it into plan while Practice_Plan_ID is still
    ''' -1.
    ''' </summary>
    Private iSeasonID As Integer
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property
    ''' <summary>
    ''' Set for an existing plan; while this stays -1 the form adds a new plan for Season_ID.
    ''' </summary>
    Private iPracticePlanID As Integer = -1
    Public Property Practice_Plan_ID() As Integer
        Get
            Return iPracticePlanID
        End Get
        Set(ByVal Value As Integer)
            iPracticePlanID = Value
        End Set
    End Property

    Private Sub frmPracticePlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            plan = New clsPracticePlan
            notify = New clsNotify

            ' Delete is offered only for an existing plan, since a new one has nothing stored to
            ' delete yet.
            cmdDelete.Enabled = (iPracticePlanID <> -1)
            If iPracticePlanID <> -1 Then
                ' GetPlanForID also loads the plan's Season_ID, which UpdatePlan needs.
                plan.Practice_Plan_ID = iPracticePlanID
                plan.GetPlanForID()
                dtpPracticeDate.Value = plan.Practice_Date
                txtShortDescription.Text = plan.Short_Description
                txtPlan.Text = plan.Plan
                txtComments.Text = plan.Comments
            Else
                ' For a new plan only the season is set here; the date, description, plan and
                ' comments come from the controls at save time.
                plan.Season_ID = iSeasonID
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmPracticePlan.frmPracticePlan_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' All four fields are copied from the controls on every save, whether adding or
            ' updating; only the short description is trimmed, while the plan and comments keep
            ' their spacing.
            plan.Practice_Date = dtpPracticeDate.Value
            plan.Short_Description = txtShortDescription.Text.Trim
            plan.Plan = txtPlan.Text
            plan.Comments = txtComments.Text
            ' The choice rests on the ID the caller set: -1 inserts a new plan for Season_ID, any
            ' other value updates the plan that Load read.
            If iPracticePlanID <> -1 Then
                plan.UpdatePlan()
            Else
                plan.InsertPlan()
            End If
            notify.SuccessNotification("Practice Plan Saved!", "Success")
            ' The main window refills its plans grid after this dialog closes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not save practice plan.", errHand.InsertError("frmPracticePlan.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' Nothing is deleted unless the user answers yes; otherwise the dialog stays open with
            ' the plan unchanged.
            If notify.QuestionNotification("Delete this practice plan?", "Delete?") Then
                ' DeletePlan acts on the plan identified by the Practice_Plan_ID set on plan in
                ' Load.
                plan.DeletePlan()
                notify.SuccessNotification("Practice Plan Deleted!", "Success")
                ' OK is returned after a delete just as after a save, so the caller refreshes
                ' after either change.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not delete practice plan.", errHand.InsertError("frmPracticePlan.cmdDelete_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
