''' <summary>
''' Writes seasons to HTML pages.
''' </summary>
Public Class frmSeasonToFile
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
End Class
