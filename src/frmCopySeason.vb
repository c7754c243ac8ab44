''' <summary>
''' Copies a season with its players and formations.
''' </summary>
Public Class frmCopySeason
    Inherits System.Windows.Forms.Form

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
End Class
