''' <summary>
''' One period's lineup: the season's formation on the field, players dragged onto positions.
''' </summary>
Public Class ctrlLineups
    Inherits System.Windows.Forms.UserControl

    Public Event PlayerPositioned(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    Public Event PlayerRemoved(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    Public Event GridReset()

    Private iSeasonID As Integer
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

    Private iGameID As Integer
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Integer)
            iGameID = Value
        End Set
    End Property

    Private iBreakNum As Integer
    Public Property Break_Number() As Integer
        Get
            Return iBreakNum
        End Get
        Set(ByVal Value As Integer)
            iBreakNum = Value
        End Set
    End Property
End Class
