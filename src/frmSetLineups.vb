''' <summary>
''' Lets the user set a game's lineups while watching running per-player tallies. Loading builds one
''' tab per break of the season, each holding a lineup control, and wires that control's placement
''' and removal events to this form. Two tables, one counted by position group and one by position,
''' are seeded from the season's players and then replayed from the game's stored positions. They
''' are kept current as events arrive, and the grid shows whichever table the radio buttons select.
''' Season_ID and Game_ID must be set before the form is shown, or loading fails with a reported
''' error.
''' </summary>
Public Class frmSetLineups
    ''' <summary>
    ''' Both IDs start at -1 in the constructor, where -1 means not yet set, and Load refuses to run
    ''' while either still holds that value.
    ''' </summary>
    Private iSeasonID As Integer
    Private iGameID As Integer
    Private season As clsSeasons
    Private game As clsGames
    ''' <summary>
    ''' One row per season player, holding Player_Name, one Int32 column per group named after the
    ''' group, and an Out column; dtblPlayerPos has the same shape with position columns.
    ''' </summary>
    Private dtblPlayerGroups As DataTable
    Private dtblPlayerPos As DataTable
    Private util As clsUtilityLib
    ''' <summary>
    ''' Serves as both the name of the sat-out column in each tally table and its grid header, so no
    ''' group or position may share this name, or adding its column raises a duplicate-name error.
    ''' </summary>
    Private sOutText As String = "Out"
    ''' <summary>
    ''' Stays False while Load replays stored positions, so AddPlayerToGroup and AddPlayerToPosition
    ''' skip rebinding the grid for every replayed row; Load binds once at the end instead.
    ''' </summary>
    Private bFormIsBuilt As Boolean = False
    Private notify As clsNotify


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iSeasonID = -1
        iGameID = -1
    End Sub

    Private Sub frmSetLineups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ctrl As New ctrlLineups
            Dim iCount As Integer
            Dim lbl As Label
            Dim tab As New TabPage

            util = New clsUtilityLib
            season = New clsSeasons
            game = New clsGames
            notify = New clsNotify

            ' Checked before any lookup, since every later step, including the per-tab controls
            ' and both tally tables, reads these IDs.
            If iSeasonID = -1 Or iGameID = -1 Then
                Throw New Exception("Programming Error! Season ID or Game ID not passed in to form.")
            End If

            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            game.Game_ID = iGameID

            ' One tab per break: a season with 4 breaks gets tabs Quarter 1 to Quarter 4, and any
            ' other count is labeled as halves, so 2 breaks gives Half 1 and Half 2.
            For iCount = 1 To season.Number_Of_Breaks

                tab = New TabPage

                tab.Name = "page" & iCount
                tab.Text = IIf(season.Number_Of_Breaks = 4, "Quarter ", "Half ") & iCount

                ctrl = New ctrlLineups
                ctrl.Top = 5
                ctrl.Left = 5
                ctrl.Season_ID = iSeasonID
                ctrl.Game_ID = iGameID
                ctrl.Break_Number = iCount

                ' Every tab's control reports to the same handlers, so all tabs feed the same two
                ' tally tables; a player placed in Quarter 1 and Quarter 3 is counted twice.
                AddHandler ctrl.PlayerPositioned, AddressOf PlayerPositioned
                AddHandler ctrl.PlayerRemoved, AddressOf PlayerRemoved
                AddHandler ctrl.GridReset, AddressOf GridReset

                tab.Controls.Add(ctrl)
                TabControl1.Controls.Add(tab)
            Next

            'Add drag text
            lbl = New Label
            lbl.Width = 220
            lbl.Height = 15
            lbl.Text = "Drag player to position, right-click to remove."
            lbl.ForeColor = Color.Red
            lbl.Top = 7
            ' Right-aligns the hint with the tab control's width, and BringToFront keeps it
            ' visible over the tab strip area.
            lbl.Left = TabControl1.Width - lbl.Width
            Me.Controls.Add(lbl)
            lbl.BringToFront()

            ' get the totals for the form-level variables... then use the nice function!
            dtblPlayerGroups = BuildPlayerGroupDataTable()
            ' Order matters: each table must exist before its replay call, because the add helpers
            ' write straight into the form-level table.
            AddGroupOrPositionRowsForGame(True, "Group_Name")
            dtblPlayerPos = BuildPlayerPositionDataTable()
            AddGroupOrPositionRowsForGame(False, "Position_Name")

            ' If neither radio button is checked, the grid stays unbound until the user picks one.
            If rdoShowTotalsForGroup.Checked Then
                dgvPositions.DataSource = dtblPlayerGroups
            ElseIf rdoShowTotalsForPosition.Checked Then
                dgvPositions.DataSource = dtblPlayerPos
            End If

            ' Set only after the initial binding, so later placements made by the user rebind the
            ' grid on each change.
            bFormIsBuilt = True

        Catch Ex As Exception
            Dim errors As New clsErrorHandler
            ' UI-level handlers log the message through the error handler and show it, while the
            ' private helpers rethrow with their own name prefixed, building a call path into the
            ' message.
            notify.ErrorNotification("Could not load form.", errors.InsertError("frmSetLineups.frmSetLineups_Load->" & Ex.Message), "Program Error")
        End Try
    End Sub

    ' ----------------------------------------------------------------------
    ' Subroutines for recieving events from the user control
    ' ----------------------------------------------------------------------
    Private Sub PlayerPositioned(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
        Try
            Dim pos As New clsPositions
            Dim grp As New clsGroups

            ' The control sends only a position name and scheme, so the position record is looked
            ' up to find its group, and that group's name is the column to increase in the group
            ' table.
            pos.Scheme_ID = iSchemeID
            pos.Position_Name = sPositionName
            pos.GetPositionForSchemeAndName()

            grp.Group_ID = pos.Group_ID
            grp.GetGroupForID()

            ' Both tables are updated for each placement, so either view is current whichever one
            ' is shown.
            AddPlayerToGroup(sPlayerName, grp.Group_Name)
            AddPlayerToPosition(sPlayerName, sPositionName)
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.PlayerPositioned->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors PlayerPositioned with the same lookup path, but each count goes down by one and the
    ''' Out column goes up.
    ''' </summary>
    Private Sub PlayerRemoved(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
        Try
            Dim pos As New clsPositions
            Dim grp As New clsGroups

            pos.Scheme_ID = iSchemeID
            pos.Position_Name = sPositionName
            pos.GetPositionForSchemeAndName()

            grp.Group_ID = pos.Group_ID
            grp.GetGroupForID()

            RemovePlayerFromGroup(sPlayerName, grp.Group_Name)
            RemovePlayerFromPosition(sPlayerName, sPositionName)
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.PlayerRemoved->" & Ex.Message, Ex)
        End Try
    End Sub

    Private Sub GridReset()
        Try

        Catch Ex As Exception
            Throw New Exception("frmSetLineups.GridReset->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Columns come from the groups returned by GetGroups and rows from the season's players; group
    ''' cells start empty and Out starts at the number of breaks, since a player with no placements
    ''' sits out every break.
    ''' </summary>
    Private Function BuildPlayerGroupDataTable() As DataTable
        Try
            ' Build Columns
            Dim dtbl As New DataTable
            Dim dcol As New DataColumn
            Dim drow As DataRow
            Dim iCount As Integer
            Dim grps As New clsGroups
            Dim dtblGroups As New DataTable
            Dim players As New clsPlayers
            Dim dtblPlayers As New DataTable

            ' Set Columns
            dcol = New DataColumn("Player_Name", GetType(System.String))
            dtbl.Columns.Add(dcol)

            dtblGroups = grps.GetGroups(True)
            For iCount = 0 To dtblGroups.Rows.Count - 1
                dcol = New DataColumn(util.DsStrField(dtblGroups, iCount, "Group_Name", False, iCount), GetType(System.Int32))
                dtbl.Columns.Add(dcol)
            Next

            dcol = New DataColumn(sOutText, GetType(System.Int32))
            dtbl.Columns.Add(dcol)

            players.Season_ID = iSeasonID
            dtblPlayers = players.GetPlayersForSeasonID(False)

            For iCount = 0 To dtblPlayers.Rows.Count - 1
                drow = dtbl.NewRow()

                ' Add Data
                drow("Player_Name") = util.DsStrField(dtblPlayers, iCount, "Player_Name", False)
                drow(sOutText) = season.Number_Of_Breaks

                dtbl.Rows.Add(drow)
            Next

            Return dtbl
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.BuildPlayerGroupDataTable->" & Ex.Message, Ex)
        End Try
    End Function

    ''' <summary>
    ''' Rows are matched by player name, so every row with that name is updated and an unknown name
    ''' changes nothing; a group name with no matching column makes the row write fail.
    ''' </summary>
    Private Sub AddPlayerToGroup(ByVal sPlayerName As String, ByVal sGroupName As String)
        Dim iCount As Integer
        Dim iTotal As Integer
        Dim iOut As Integer

        Try
            iTotal = 0
            iOut = 0

            For iCount = 0 To dtblPlayerGroups.Rows.Count - 1
                If util.DsStrField(dtblPlayerGroups, iCount, "Player_Name") = sPlayerName Then
                    iTotal = util.DsIntField(dtblPlayerGroups, iCount, sGroupName)
                    iTotal = iTotal + 1
                    dtblPlayerGroups.Rows(iCount).Item(sGroupName) = iTotal

                    ' Worked case with 4 breaks: Out starts at 4, and placing the player in two
                    ' quarters makes the group count 2 and Out 2. Out never drops below 0, even if
                    ' the player fills more slots than there are breaks.
                    iOut = util.DsIntField(dtblPlayerGroups, iCount, sOutText, season.Number_Of_Breaks)
                    If iOut > 0 Then
                        iOut = iOut - 1
                    End If
                    dtblPlayerGroups.Rows(iCount).Item(sOutText) = iOut

                End If
            Next

            ' Reassigning DataSource refreshes the grid with the new totals.
            If rdoShowTotalsForGroup.Checked And bFormIsBuilt Then
                dgvPositions.DataSource = dtblPlayerGroups
            End If
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.AddPlayerToGroup->" & Ex.Message, Ex)
        End Try
    End Sub

    Private Sub RemovePlayerFromGroup(ByVal sPlayerName As String, ByVal sGroupName As String)
        Dim iCount As Integer
        Dim iTotal As Integer
        Dim iOut As Integer

        Try
            iTotal = 0
            iOut = 0

            For iCount = 0 To dtblPlayerGroups.Rows.Count - 1
                If util.DsStrField(dtblPlayerGroups, iCount, "Player_Name") = sPlayerName Then
                    iTotal = util.DsIntField(dtblPlayerGroups, iCount, sGroupName)
                    ' A count never goes below 0: for example 1 becomes 0, and a further removal
                    ' leaves it at 0.
                    If iTotal > 0 Then
                        iTotal = iTotal - 1
                    End If

                    dtblPlayerGroups.Rows(iCount).Item(sGroupName) = iTotal

                    iOut = util.DsIntField(dtblPlayerGroups, iCount, sOutText, season.Number_Of_Breaks)
                    ' Each removal gives back one sat-out period, up to the number of breaks, to
                    ' balance the decrement in AddPlayerToGroup.
                    If iOut < season.Number_Of_Breaks Then
                        iOut = iOut + 1
                    End If
                    dtblPlayerGroups.Rows(iCount).Item(sOutText) = iOut

                End If
            Next

            ' Rebinds whenever the group view is shown, so the grid reflects the removal at once.
            If rdoShowTotalsForGroup.Checked Then
                dgvPositions.DataSource = dtblPlayerGroups
            End If
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.RemovePlayerFromGroup->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replays the game's stored player positions so the tallies reflect lineups saved earlier.
    ''' Each row counts as one placement, read from Group_Name for the group table or from
    ''' Position_Name for the position table.
    ''' </summary>
    Private Sub AddGroupOrPositionRowsForGame(ByVal bAddToGroup As Boolean, ByVal sGroupOrPositionFieldName As String)
        Try
            Dim tbl As New DataTable
            Dim iCount As Integer

            tbl = game.GetPlayerPositionsForGameID()

            For iCount = 0 To tbl.Rows.Count - 1
                If bAddToGroup = True Then
                    AddPlayerToGroup(util.DsStrField(tbl, iCount, "Player_Name"), util.DsStrField(tbl, iCount, sGroupOrPositionFieldName))
                Else
                    AddPlayerToPosition(util.DsStrField(tbl, iCount, "Player_Name"), util.DsStrField(tbl, iCount, sGroupOrPositionFieldName))
                End If
            Next
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.AddGroupOrPositionRowsForGame->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens season-wide position counts in a separate modeless window, so this form stays usable.
    ''' </summary>
    Private Sub cmdShowPosForSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowPosForSeason.Click
        Try
            Dim frm As New frmSeasonPositionCount

            frm.Season_ID = iSeasonID
            frm.Show()

        Catch Ex As Exception
            Dim errors As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errors.InsertError("frmSetLineups.cmdShowPosForSeason_Click->" & Ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as the group table, but its columns come from the positions of this season.
    ''' </summary>
    Private Function BuildPlayerPositionDataTable() As DataTable
        Try
            ' Build Columns
            Dim dtbl As New DataTable
            Dim dcol As New DataColumn
            Dim drow As DataRow
            Dim iCount As Integer
            Dim pos As New clsPositions
            Dim dtblPositions As New DataTable
            Dim players As New clsPlayers
            Dim dtblPlayers As New DataTable

            ' Set Columns
            dcol = New DataColumn("Player_Name", GetType(System.String))
            dtbl.Columns.Add(dcol)

            dtblPositions = pos.GetPositionsForSeasonID(iSeasonID)
            For iCount = 0 To dtblPositions.Rows.Count - 1
                dcol = New DataColumn(util.DsStrField(dtblPositions, iCount, "Position_Name", False, iCount), GetType(System.Int32))
                dtbl.Columns.Add(dcol)
            Next

            dcol = New DataColumn(sOutText, GetType(System.Int32))
            dtbl.Columns.Add(dcol)

            players.Season_ID = iSeasonID
            dtblPlayers = players.GetPlayersForSeasonID(False)

            For iCount = 0 To dtblPlayers.Rows.Count - 1
                drow = dtbl.NewRow()

                ' Add Data
                drow("Player_Name") = util.DsStrField(dtblPlayers, iCount, "Player_Name", False)
                drow(sOutText) = season.Number_Of_Breaks

                dtbl.Rows.Add(drow)
            Next

            Return dtbl
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.BuildPlayerPositionDataTable->" & Ex.Message, Ex)
        End Try
    End Function

    ''' <summary>
    ''' Applies the same rules as AddPlayerToGroup to the position table: the position column goes
    ''' up by one, and Out goes down by one with a floor of 0.
    ''' </summary>
    Private Sub AddPlayerToPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Dim iCount As Integer
        Dim iTotal As Integer
        Dim iOut As Integer

        Try
            iTotal = 0
            iOut = 0

            For iCount = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, iCount, "Player_Name") = sPlayerName Then
                    iTotal = util.DsIntField(dtblPlayerPos, iCount, sPositionName)
                    iTotal = iTotal + 1
                    dtblPlayerPos.Rows(iCount).Item(sPositionName) = iTotal

                    iOut = util.DsIntField(dtblPlayerPos, iCount, sOutText, season.Number_Of_Breaks)
                    If iOut > 0 Then
                        iOut = iOut - 1
                    End If
                    dtblPlayerPos.Rows(iCount).Item(sOutText) = iOut

                End If
            Next

            If rdoShowTotalsForPosition.Checked And bFormIsBuilt Then
                dgvPositions.DataSource = dtblPlayerPos
            End If
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.AddPlayerToPosition->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of AddPlayerToPosition: the count goes down with a floor of 0, and Out goes up with
    ''' a ceiling of the number of breaks; for example, with 2 breaks an Out of 2 stays 2.
    ''' </summary>
    Private Sub RemovePlayerFromPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Dim iCount As Integer
        Dim iTotal As Integer
        Dim iOut As Integer

        Try
            iTotal = 0
            iOut = 0

            For iCount = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, iCount, "Player_Name") = sPlayerName Then
                    iTotal = util.DsIntField(dtblPlayerPos, iCount, sPositionName)
                    If iTotal > 0 Then
                        iTotal = iTotal - 1
                    End If

                    dtblPlayerPos.Rows(iCount).Item(sPositionName) = iTotal

                    iOut = util.DsIntField(dtblPlayerPos, iCount, sOutText, season.Number_Of_Breaks)
                    If iOut < season.Number_Of_Breaks Then
                        iOut = iOut + 1
                    End If
                    dtblPlayerPos.Rows(iCount).Item(sOutText) = iOut

                End If
            Next

            If rdoShowTotalsForPosition.Checked Then
                dgvPositions.DataSource = dtblPlayerPos
            End If
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.RemovePlayerFromPosition->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the group button's event is handled. When the two radio buttons toggle as a pair,
    ''' switching either way changes this button's Checked state, so this one handler covers both
    ''' views.
    ''' </summary>
    Private Sub rdoShowTotalsForGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoShowTotalsForGroup.CheckedChanged
        Try
            ShowPositionOrGroupTotals()
        Catch Ex As Exception
            Dim errors As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errors.InsertError("frmSetLineups.rdoShowTotalsForGroup_CheckedChanged->" & Ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Any state other than the group button being checked shows the position table.
    ''' </summary>
    Private Sub ShowPositionOrGroupTotals()
        Try
            If rdoShowTotalsForGroup.Checked Then
                dgvPositions.DataSource = dtblPlayerGroups
            Else
                dgvPositions.DataSource = dtblPlayerPos
            End If
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.ShowPositionOrGroupTotals->" & Ex.Message, Ex)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' The print window receives only the game ID and is opened modelessly.
            Dim frm As New frmPrintLineups

            frm.Game_ID = iGameID
            frm.Show()

        Catch Ex As Exception
            Dim errors As New clsErrorHandler
            notify.ErrorNotification("Could not print.", errors.InsertError("frmSetLineups.cmdPrint_Click->" & Ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub frmSetLineups_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ' Below 750 pixels the grid keeps its current height, and exceptions from resizing are
            ' discarded so that resizing the window never reports an error.
            If Me.Height >= 750 Then
                ResizeGrid()
            End If
        Catch Ex As Exception
            Ex = Nothing
        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' Leaves 50 pixels below the grid: with a form height of 800 and a grid top of 120,
            ' the grid becomes 630 high.
            dgvPositions.Height = Me.Height - dgvPositions.Top - 50
        Catch Ex As Exception
            Throw New Exception("frmSetLineups.ResizeGrid->" & Ex.Message, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because it is read at load time to build the tabs and
    ''' tallies; changing it afterwards does not affect them.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    ''' <summary>
    ''' Must also be set before loading, and cmdPrint_Click reads it when opening the print window.
    ''' </summary>
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal value As Integer)
            iGameID = value
        End Set
    End Property
End Class
