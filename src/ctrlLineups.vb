''' <summary>
''' One period's lineup: the season's formation on the field, players dragged onto positions.
''' The field is frmAddScheme's 5x5 grid: blocks 1-20 at row (N-1)\5, column (N-1) Mod 5, and
''' block 21, the goalie, at row 4, column 2. Each change is saved at once.
''' </summary>
Public Class ctrlLineups

    Public Event PlayerPositioned(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    Public Event PlayerRemoved(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    Public Event GridReset()

    ''' <summary>
    ''' The blocks by block number (0 unused), and what each holds. The player's ID is kept with
    ''' the name, so a player since taken off the season still saves in their place.
    ''' </summary>
    Friend lblBlocks(21) As Label
    Private sPositionNames(21) As String
    Private iPositionIDs(21) As Integer
    Private sPlayerNames(21) As String
    Private iPlayerIDs(21) As Integer
    ''' <summary>
    ''' The formation drawn on the field; the combo may already show the next one.
    ''' </summary>
    Private iSchemeID As Integer
    Private notify As New clsNotify

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim iBlock As Integer
        For iBlock = 1 To 21
            lblBlocks(iBlock) = New Label
            lblBlocks(iBlock).Dock = DockStyle.Fill
            lblBlocks(iBlock).TextAlign = ContentAlignment.MiddleCenter
            AddHandler lblBlocks(iBlock).DragEnter, AddressOf Block_DragEnter
            AddHandler lblBlocks(iBlock).DragDrop, AddressOf Block_DragDrop
            AddHandler lblBlocks(iBlock).MouseDown, AddressOf Block_MouseDown
            tblFieldGrid.Controls.Add(lblBlocks(iBlock), IIf(iBlock = 21, 2, (iBlock - 1) Mod 5), (iBlock - 1) \ 5)
        Next
    End Sub

    ''' <summary>
    ''' Fills the season's formations and players, and draws the period as saved: its formation is
    ''' the one of any of its positions.
    ''' </summary>
    Private Sub ctrlLineups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim myutil As New clsLineupUtilLib
            Dim util As New clsUtilityLib
            Dim players As New clsPlayers
            Dim playerPos As New clsPlayerPositions
            Dim pos As New clsPositions
            Dim game As New clsGames
            Dim dtbl As DataTable
            Dim iRow As Integer
            Dim iBlock As Integer

            myutil.FillSchemesComboBox(cbSchemes, iSeasonID)
            players.Season_ID = iSeasonID
            lstPlayers.DisplayMember = "Player_Name"
            lstPlayers.DataSource = players.GetPlayersForSeasonID(False)

            playerPos.Game_ID = iGameID
            playerPos.Break_Number = iBreakNum
            dtbl = playerPos.GetPlayerPositionsForGameAndBreak()
            If dtbl.Rows.Count > 0 Then
                pos.Position_ID = util.DsIntField(dtbl, 0, "Position_ID")
                pos.GetPositionForID()
                cbSchemes.SelectedValue = pos.Scheme_ID
            End If
            DrawPositions()

            game.Game_ID = iGameID
            dtbl = game.GetPositionsForGameAndBreak(iBreakNum)
            For iRow = 0 To dtbl.Rows.Count - 1
                iBlock = util.DsIntField(dtbl, iRow, "Block_Num")
                sPlayerNames(iBlock) = util.DsStrField(dtbl, iRow, "Player_Name")
                iPlayerIDs(iBlock) = util.DsIntField(dtbl, iRow, "Player_ID")
                ShowBlock(iBlock)
            Next
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load the lineup.", errHandler.InsertError("ctrlLineups.ctrlLineups_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The user picked another formation: the players come off the old one and the period is
    ''' saved without them.
    ''' </summary>
    Private Sub cbSchemes_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSchemes.SelectionChangeCommitted
        Try
            Dim iBlock As Integer
            For iBlock = 1 To 21
                If sPlayerNames(iBlock) <> "" Then TakePlayerOff(iBlock)
            Next
            DrawPositions()
            SaveLineup()
            RaiseEvent GridReset()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHandler.InsertError("ctrlLineups.cbSchemes_SelectionChangeCommitted->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' A player is dragged from the list by name.
    ''' </summary>
    Private Sub lstPlayers_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lstPlayers.MouseDown
        Try
            Dim iIndex As Integer = lstPlayers.IndexFromPoint(e.Location)

            If e.Button = MouseButtons.Left And iIndex <> ListBox.NoMatches Then
                lstPlayers.DoDragDrop(lstPlayers.GetItemText(lstPlayers.Items(iIndex)), DragDropEffects.Copy)
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not drag the player.", errHandler.InsertError("ctrlLineups.lstPlayers_MouseDown->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Only the blocks that are positions allow a drop (ShowBlock).
    ''' </summary>
    Private Sub Block_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Puts the dropped player on the position. A player holds one position a period and a
    ''' position one player, so whoever stood there before comes off first.
    ''' </summary>
    Friend Sub Block_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Try
            Dim iBlock As Integer = Array.IndexOf(lblBlocks, sender)
            Dim sPlayerName As String = e.Data.GetData(GetType(String))
            Dim iOldBlock As Integer = Array.IndexOf(sPlayerNames, sPlayerName)
            Dim player As New clsPlayers

            If iOldBlock > 0 Then TakePlayerOff(iOldBlock)
            If sPlayerNames(iBlock) <> "" Then TakePlayerOff(iBlock)
            sPlayerNames(iBlock) = sPlayerName
            player.Season_ID = iSeasonID
            player.Player_Name = sPlayerName
            player.GetPlayerForSeasonAndName()
            iPlayerIDs(iBlock) = player.Player_ID
            ShowBlock(iBlock)
            SaveLineup()
            RaiseEvent PlayerPositioned(sPlayerName, sPositionNames(iBlock), iSchemeID)
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not position the player.", errHandler.InsertError("ctrlLineups.Block_DragDrop->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' A right-click takes the player off the position.
    ''' </summary>
    Friend Sub Block_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            Dim iBlock As Integer = Array.IndexOf(lblBlocks, sender)

            If e.Button = MouseButtons.Right And sPlayerNames(iBlock) <> "" Then
                TakePlayerOff(iBlock)
                SaveLineup()
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not remove the player.", errHandler.InsertError("ctrlLineups.Block_MouseDown->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the player off the block and tells the form; the caller saves.
    ''' </summary>
    Private Sub TakePlayerOff(ByVal iBlock As Integer)
        Try
            Dim sPlayerName As String = sPlayerNames(iBlock)

            sPlayerNames(iBlock) = ""
            ShowBlock(iBlock)
            RaiseEvent PlayerRemoved(sPlayerName, sPositionNames(iBlock), iSchemeID)
        Catch ex As Exception
            Throw New Exception("ctrlLineups.TakePlayerOff->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the chosen formation's positions on the field, with no players on them.
    ''' </summary>
    Private Sub DrawPositions()
        Try
            Dim util As New clsUtilityLib
            Dim pos As New clsPositions
            Dim dtbl As DataTable
            Dim iBlock As Integer
            Dim iRow As Integer

            iSchemeID = cbSchemes.SelectedValue
            pos.Scheme_ID = iSchemeID
            dtbl = pos.GetPositionsForScheme()
            sPositionNames = New String(21) {}
            sPlayerNames = New String(21) {}
            For iRow = 0 To dtbl.Rows.Count - 1
                iBlock = util.DsIntField(dtbl, iRow, "Block_Num")
                sPositionNames(iBlock) = util.DsStrField(dtbl, iRow, "Position_Name")
                iPositionIDs(iBlock) = util.DsIntField(dtbl, iRow, "Position_ID")
            Next
            For iBlock = 1 To 21
                ShowBlock(iBlock)
            Next
        Catch ex As Exception
            Throw New Exception("ctrlLineups.DrawPositions->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a block as frmAddScheme does, a position light blue with its name, here with its
    ''' player below; a block that is no position takes no drop.
    ''' </summary>
    Private Sub ShowBlock(ByVal iBlock As Integer)
        Try
            lblBlocks(iBlock).Text = sPositionNames(iBlock) & vbCrLf & sPlayerNames(iBlock)
            lblBlocks(iBlock).BackColor = IIf(sPositionNames(iBlock) = "", Color.Transparent, Color.LightBlue)
            lblBlocks(iBlock).AllowDrop = (sPositionNames(iBlock) <> "")
        Catch ex As Exception
            Throw New Exception("ctrlLineups.ShowBlock->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the period as it stands: its rows are deleted, then one is added per position that
    ''' holds a player.
    ''' </summary>
    Private Sub SaveLineup()
        Try
            Dim playerPos As New clsPlayerPositions
            Dim iBlock As Integer

            playerPos.Game_ID = iGameID
            playerPos.Break_Number = iBreakNum
            playerPos.DeletePlayerPositionsForGameAndBreak()
            For iBlock = 1 To 21
                If sPlayerNames(iBlock) <> "" Then
                    playerPos.Player_ID = iPlayerIDs(iBlock)
                    playerPos.Position_ID = iPositionIDs(iBlock)
                    playerPos.AddPlayerPosition()
                End If
            Next
        Catch ex As Exception
            Throw New Exception("ctrlLineups.SaveLineup->" & ex.Message, ex)
        End Try
    End Sub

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
