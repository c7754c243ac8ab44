''' <summary>
''' Asks for the program's key when there is no key file. Without a valid key the program runs as
''' a trial, which allows New Game until the database holds the trial's number of games.
''' </summary>
Public Class frmAddKey
    ''' <summary>Games the trial allows.</summary>
    Public Const TRIAL_GAMES As Integer = 10
    ''' <summary>SHA-256 digest of the valid key; the key itself is not kept anywhere.</summary>
    Private Const VALID_KEY_DIGEST As String = "342caa005611de9d0a5ca80ba52c5cf9df45d13227f61bff38fb87eaedd68d6a"

    Private Sub frmAddKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTrial.Text = "Without a key, the trial allows " & TRIAL_GAMES & " games."
    End Sub

    ''' <summary>
    ''' The SHA-256 digest, as hex, of the key typed in; frmMain stores and compares digests.
    ''' </summary>
    Public ReadOnly Property EnteredKey() As String
        Get
            Try
                Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                    Dim bytHash() As Byte = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(txtKey.Text.Trim()))
                    Return BitConverter.ToString(bytHash).Replace("-", "").ToLowerInvariant()
                End Using
            Catch ex As Exception
                Throw New Exception("frmAddKey.EnteredKey->" & ex.Message, ex)
            End Try
        End Get
    End Property

    Public ReadOnly Property ValidKey() As String
        Get
            Return VALID_KEY_DIGEST
        End Get
    End Property

    ''' <summary>
    ''' True while the database holds fewer games than the trial allows.
    ''' </summary>
    Public ReadOnly Property AllowMoreTrialRecords() As Boolean
        Get
            Try
                Dim game As New clsGames
                Return game.GetTotalGameCount() < TRIAL_GAMES
            Catch ex As Exception
                Throw New Exception("frmAddKey.AllowMoreTrialRecords->" & ex.Message, ex)
            End Try
        End Get
    End Property
End Class
