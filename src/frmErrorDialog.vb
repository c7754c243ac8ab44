''' <summary>
''' Shows an error message with the ID under which the error was stored. OK closes it.
''' </summary>
Public Class frmErrorDialog
    Private iErrorID As Integer = 0

    Public Property Error_ID() As Integer
        Get
            Return iErrorID
        End Get
        Set(ByVal Value As Integer)
            iErrorID = Value
            lblErrorID.Text = "Error ID: " & Value
        End Set
    End Property

    Public Property ErrorMsg() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal Value As String)
            lblMessage.Text = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
