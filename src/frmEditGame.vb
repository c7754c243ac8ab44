''' <summary>
''' Edits or deletes one game chosen by the caller. The caller must assign Game_ID before the form
''' loads, because Load reads it once to fetch the game and fill the number, date and opponent
''' controls. If no ID was given, Load disables the inputs and both buttons. Update and Delete act
''' on the same loaded game object and set a flag that the caller reads through GameUpdated after
''' the form closes.
''' </summary>
Public Class frmEditGame
    Private game As clsGames
    ''' <summary>
    ''' -1 means no game was assigned; any negative value sends Load down the disabled path.
    ''' </summary>
    Private iGameID As Integer = -1
    Private bGameUpdated As Boolean = False
    Private notify As clsNotify

    Private Sub frmEditGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            game = New clsGames
            notify = New clsNotify

            ' if no game id, disable controls and cancel
            If iGameID < 0 Then
                numGameNum.Enabled = False
                dtpickGameDate.Enabled = False
                txtPlayAgainst.Enabled = False
                cmdUpdate.Enabled = False
                cmdDelete.Enabled = False

                Exit Sub
            Else
                ' set the game id
                game.Game_ID = iGameID
                game.GetGameForGameID()

                'set values for game number, date, played against
                numGameNum.Value = game.Game_Number
                dtpickGameDate.Value = game.Game_Date
                txtPlayAgainst.Text = game.Played_Against
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmEditGame.frmEditGame_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            game.Game_Number = Convert.ToInt32(numGameNum.Value)
            game.Game_Date = dtpickGameDate.Value
            game.Played_Against = txtPlayAgainst.Text.Trim
            game.UpdateGame()

            bGameUpdated = True
            notify.SuccessNotification("Game Updated!", "Success")
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not update game.", errHand.InsertError("frmEditGame.cmdUpdate_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If notify.QuestionNotification("Delete this game?", "Delete?") Then
                game.DeleteGame()

                bGameUpdated = True
                notify.SuccessNotification("Game Deleted!", "Success")
                ' Once the game is deleted, both buttons are disabled so the removed record cannot
                ' be updated or deleted again.
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not delete game.", errHand.InsertError("frmEditGame.cmdDelete_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Public WriteOnly Property Game_ID() As Integer
        Set(ByVal value As Integer)
            iGameID = value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller know, after closing, whether anything was saved or deleted and whether its
    ''' own view should be refreshed.
    ''' </summary>
    Public ReadOnly Property GameUpdated() As Boolean
        Get
            Return bGameUpdated
        End Get
    End Property
End Class
