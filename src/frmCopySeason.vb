''' <summary>
''' Copies a season with its players and formations.
''' </summary>
Public Class frmCopySeason
    ''' <summary>
    ''' season is created on Load and reused by cmdCopy_Click, so the copy runs on the same
    ''' clsSeasons object that read the name shown in lblSeasonName.
    ''' </summary>
    Private season As clsSeasons
    Private notify As clsNotify

    ''' <summary>
    ''' Team_ID and Season_ID must be set by the caller before the form is shown: Load reads
    ''' iSeasonID to name the source season, and the copy passes both on.
    ''' </summary>
    Private iTeamID As Integer
    Public Property Team_ID() As Integer
        Get
            Return iTeamID
        End Get
        Set(ByVal Value As Integer)
            iTeamID = Value
        End Set
    End Property
    Private iSeasonID As Integer
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

    Private Sub frmCopySeason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            season = New clsSeasons
            notify = New clsNotify

            ' Show which season is copied.
            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            lblSeasonName.Text = season.Season_Name
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmCopySeason.frmCopySeason_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Try
            Dim iNewSeasonID As Integer

            ' A blank or spaces-only name stops here, before anything is written, and the dialog
            ' stays open.
            If txtSeasonName.Text.Trim = "" Then
                notify.WarningNotification("Please enter a season name.", "Missing Data Values")
                Exit Sub
            End If
            season.Team_ID = iTeamID
            season.Season_ID = iSeasonID
            season.Season_Name = txtSeasonName.Text.Trim
            ' CopySeason returns the new season's ID, which the two copies below need as their
            ' target; for example, copying season 5 into a new season 9 passes (5, 9) to both.
            iNewSeasonID = season.CopySeason()
            ' A failure in any of these three steps jumps to the Catch, which stores the message
            ' and shows its error ID; DialogResult is set only after all three succeed, so on
            ' failure the dialog stays open.
            Call New clsPlayers().CopyPlayersToNewSeason(iSeasonID, iNewSeasonID)
            Call New clsSchemes().CopySchemesToSeason(iSeasonID, iNewSeasonID)
            notify.SuccessNotification("Season Copied!", "Success")
            ' Setting DialogResult closes the dialog; the main window then refills its seasons.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not copy season.", errHand.InsertError("frmCopySeason.cmdCopy_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
