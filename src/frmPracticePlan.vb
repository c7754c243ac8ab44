''' <summary>
''' Adds, edits and deletes a practice plan.
''' </summary>
Public Class frmPracticePlan
    Inherits System.Windows.Forms.Form

    Private iSeasonID As Integer
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property
    Private iPracticePlanID As Integer
    Public Property Practice_Plan_ID() As Integer
        Get
            Return iPracticePlanID
        End Get
        Set(ByVal Value As Integer)
            iPracticePlanID = Value
        End Set
    End Property
End Class
