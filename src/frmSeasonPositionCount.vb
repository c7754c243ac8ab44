''' <summary>
''' Shows, for one season, how many times each player was recorded in each player group or in each
''' position. An Out column holds how many of the season's total breaks remain. The season comes
''' from the Season_ID property set before the form loads, which hides the team and season pickers,
''' or else from those pickers. GetCounts drives each refresh: it loads the season, computes the
''' break total and rebuilds both count tables with every Out cell at that total. ShowPositions then
''' tallies the season's position records into the table chosen by rdoShowGroup and binds that table
''' to the grid.
''' </summary>
Public Class frmSeasonPositionCount

    Private iSeasonID As Integer
    Private season As clsSeasons
    Private game As clsGames
    Private playerpos As clsPlayerPositions
    Private dtblPlayerGroups As DataTable
    Private dtblPlayerPos As DataTable
    Private util As clsUtilityLib
    Private myutil As clsLineupUtilLib
    ''' <summary>
    ''' Serves as the Out column name in both tables and as the key for reading and writing that
    ''' column, so no group or position may share this name.
    ''' </summary>
    Private sOutText As String = "Out"
    ''' <summary>
    ''' Season total of breaks (games times breaks per game), used to seed every Out cell, so
    ''' GetBreakCount has to run before the tables are built.
    ''' </summary>
    Private iBreakCnt As Integer = 1
    ''' <summary>
    ''' Stays False until Load finishes, so a CheckedChanged raised while the form is still being
    ''' set up does not start a refresh.
    ''' </summary>
    Private bFormBuilt As Boolean = False
    ''' <summary>
    ''' -1 means no team was passed in; Team_ID and the team picker overwrite it.
    ''' </summary>
    Private iTeamID As Integer = -1

    Private notify As clsNotify

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iSeasonID = -1
    End Sub

    Private Sub frmSeasonPositionCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            playerpos = New clsPlayerPositions
            season = New clsSeasons
            game = New clsGames
            util = New clsUtilityLib
            myutil = New clsLineupUtilLib
            notify = New clsNotify

            ' -1 is the value set in New, so the pickers are shown only when no season was passed
            ' in through Season_ID.
            If iSeasonID = -1 Then
                grpSelections.Visible = True
                myutil.FillTeamsComboBox(cbTeams)
                myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

                If Me.iTeamID > 0 And Me.iSeasonID > 0 Then
                    ' Set current object if ids were filled in on declaration.
                    cbTeams.SelectedValue = Me.iTeamID
                    cbSeasons.SelectedValue = Me.iSeasonID
                Else
                    ' set current object to combo value.
                    iSeasonID = cbSeasons.SelectedValue
                End If
            Else
                grpSelections.Visible = False
                ' With a known season the counts are built at once; this also loads season, which
                ' ShowGameInfo below reads.
                GetCounts()
            End If

            ' Reads season.Team_ID and Season_Name, which are filled only by GetSeasonForSeasonID
            ' inside GetCounts.
            ShowGameInfo()
            bFormBuilt = True
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHand.InsertError("frmSeasonPositionCount.frmSeasonPositionCount_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetCounts()
        Try
            game.Season_ID = iSeasonID
            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            ' Must come before the two builds, because each new row's Out cell is set to
            ' iBreakCnt.
            GetBreakCount()

            ' Both tables are rebuilt on every refresh, whichever one is shown, so switching views
            ' tallies again from zero instead of adding to old counts.
            dtblPlayerGroups = BuildPlayerGroupDataTable()
            dtblPlayerPos = BuildPlayerPositionDataTable()

            ShowPositions()
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.GetCounts->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            Me.iTeamID = cbTeams.SelectedValue
            ' Changing team refills the season list for that team; iSeasonID itself is updated
            ' only by the season picker's handler.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHand.InsertError("frmSeasonPositionCount.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetBreakCount()
        Try
            Dim dtbl As DataTable
            Dim iGameCnt As Integer = 1
            dtbl = game.GetGamesForSeason()
            If Not dtbl Is Nothing Then
                iGameCnt = dtbl.Rows.Count
            End If

            ' A null table leaves the count at 1 and an empty one is forced to 1, so a season with
            ' no games still gets one game's worth of breaks; e.g. 10 games at 6 breaks give 60,
            ' and 0 games at 6 give 6.
            If iGameCnt = 0 Then
                iGameCnt = 1
            End If
            ' get break cnt for season.
            iBreakCnt = iGameCnt * season.Number_Of_Breaks
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.GetBreakCount->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub rdoShowGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoShowGroup.CheckedChanged
        Try
            ' Rebuilds the tables rather than only swapping the grid source; ignored until Load
            ' has finished.
            If bFormBuilt Then
                GetCounts()
            End If
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHand.InsertError("frmSeasonPositionCount.rdoShowGroup_CheckedChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub ShowPositions()
        Try
            Dim dtbl As New DataTable
            Dim i As Integer

            ' Each returned row is one recorded appearance of a player; each one adds 1 to that
            ' player's group or position cell and takes 1 from Out.
            dtbl = playerpos.GetPlayerPositionsForSeasonID(iSeasonID)
            For i = 0 To dtbl.Rows.Count - 1
                If rdoShowGroup.Checked Then
                    AddPlayerToGroup(util.DsStrField(dtbl, i, "Player_Name"), util.DsStrField(dtbl, i, "Group_Name"))
                Else
                    AddPlayerToPosition(util.DsStrField(dtbl, i, "Player_Name"), util.DsStrField(dtbl, i, "Position_Name"))
                End If
            Next

            'set grid display source
            dgvPositions.DataSource = Nothing
            ' DataSource is cleared first because Rows.Clear throws while the grid is bound to a
            ' data source.
            dgvPositions.Rows.Clear()
            If rdoShowGroup.Checked Then
                dgvPositions.DataSource = dtblPlayerGroups
            Else
                dgvPositions.DataSource = dtblPlayerPos
            End If
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.ShowPositions->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an empty count table: Player_Name, one Integer column per group, then Out. Each
    ''' player of the season gets one row with Out set to iBreakCnt and group cells left DBNull.
    ''' Group names must differ from each other and from Player_Name and sOutText, or Columns.Add
    ''' throws. The local table hides the field of the same name; GetCounts stores the returned
    ''' table in that field.
    ''' </summary>
    Private Function BuildPlayerGroupDataTable() As DataTable
        Try
            Dim dtblPlayerGroups As New DataTable
            Dim col As New DataColumn
            Dim row As DataRow
            Dim dtbl As New DataTable
            Dim groups As New clsGroups
            Dim i As Integer
            Dim players As New clsPlayers
            Dim dtblPlayers As New DataTable

            'create data table
            ' add 'name' column
            col = New DataColumn("Player_Name", GetType(String))
            dtblPlayerGroups.Columns.Add(col)

            ' add 'group' columns
            dtbl = groups.GetGroups(True)
            For i = 0 To dtbl.Rows.Count - 1
                col = New DataColumn(util.DsStrField(dtbl, i, "Group_Name", , i), GetType(Integer))
                dtblPlayerGroups.Columns.Add(col)
            Next

            'add out column
            col = New DataColumn(sOutText, GetType(Integer))
            dtblPlayerGroups.Columns.Add(col)

            ' add 'player' rows
            players.Season_ID = iSeasonID
            dtblPlayers = players.GetPlayersForSeasonID(False)
            For i = 0 To dtblPlayers.Rows.Count - 1
                row = dtblPlayerGroups.NewRow
                row("Player_Name") = util.DsStrField(dtblPlayers, i, "Player_Name")
                row(sOutText) = iBreakCnt
                dtblPlayerGroups.Rows.Add(row)
            Next

            Return dtblPlayerGroups
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.BuildPlayerGroupDataTable->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same layout and row seeding as BuildPlayerGroupDataTable, but the count columns are this
    ''' season's positions rather than the groups returned by GetGroups(True).
    ''' </summary>
    Private Function BuildPlayerPositionDataTable() As DataTable
        Try
            Dim dtblPlayerPos As New DataTable
            Dim col As New DataColumn
            Dim row As DataRow
            Dim dtbl As New DataTable
            Dim position As New clsPositions
            Dim i As Integer
            Dim players As New clsPlayers
            Dim dtblPlayers As New DataTable

            'create data table
            ' add 'name' column
            col = New DataColumn("Player_Name", GetType(String))
            dtblPlayerPos.Columns.Add(col)

            ' add 'position' columns
            dtbl = position.GetPositionsForSeasonID(iSeasonID)
            For i = 0 To dtbl.Rows.Count - 1
                col = New DataColumn(util.DsStrField(dtbl, i, "Position_Name", , i), GetType(Integer))
                dtblPlayerPos.Columns.Add(col)
            Next

            'add out column
            col = New DataColumn(sOutText, GetType(Integer))
            dtblPlayerPos.Columns.Add(col)

            ' add 'player' rows
            players.Season_ID = iSeasonID
            dtblPlayers = players.GetPlayersForSeasonID(False)
            For i = 0 To dtblPlayers.Rows.Count - 1
                row = dtblPlayerPos.NewRow
                row("Player_Name") = util.DsStrField(dtblPlayers, i, "Player_Name")
                row(sOutText) = iBreakCnt
                dtblPlayerPos.Rows.Add(row)
            Next

            Return dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.BuildPlayerPositionDataTable->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds one appearance to every row whose Player_Name equals sPlayerName, so players with the
    ''' same name share tallies and names not in the table are ignored. The group cell starts as
    ''' DBNull and is read with 0 as the fallback. Out drops by one per appearance but stops at 0;
    ''' e.g. with iBreakCnt 60, 45 appearances leave Out at 15, and 70 appearances leave it at 0. A
    ''' group name that is not a column makes the row indexer throw, which is wrapped and rethrown.
    ''' </summary>
    Private Sub AddPlayerToGroup(ByVal sPlayerName As String, ByVal sGroupName As String)
        Try
            Dim i As Integer
            Dim iPlays As Integer = 0
            Dim iOuts As Integer

            ' add one to correct column
            For i = 0 To dtblPlayerGroups.Rows.Count - 1
                If util.DsStrField(dtblPlayerGroups, i, "Player_Name") = sPlayerName Then
                    iPlays = util.DsIntField(dtblPlayerGroups, i, sGroupName, 0)

                    iPlays = iPlays + 1
                    dtblPlayerGroups.Rows(i)(sGroupName) = iPlays

                    ' subtract one from out column
                    iOuts = util.DsIntField(dtblPlayerGroups, i, sOutText, iBreakCnt)
                    If iOuts > 0 Then
                        iOuts = iOuts - 1
                    End If
                    dtblPlayerGroups.Rows(i)(sOutText) = iOuts
                End If
            Next
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.AddPlayerToGroup->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Position counterpart of AddPlayerToGroup with the same name matching and the same floor of 0
    ''' on Out, but season.Number_Of_Breaks is passed as the fallback when reading Out.
    ''' </summary>
    Private Sub AddPlayerToPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Try
            Dim i As Integer
            Dim iPositionCnt As Integer = 0
            Dim iOuts As Integer = 0

            ' add one to correct column
            For i = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, i, "Player_Name") = sPlayerName Then
                    iPositionCnt = util.DsIntField(dtblPlayerPos, i, sPositionName, 0)

                    iPositionCnt = iPositionCnt + 1
                    dtblPlayerPos.Rows(i)(sPositionName) = iPositionCnt

                    ' subtract one from out column
                    iOuts = util.DsIntField(dtblPlayerPos, i, sOutText, season.Number_Of_Breaks)
                    If iOuts > 0 Then
                        iOuts = iOuts - 1
                    End If
                    dtblPlayerPos.Rows(i)(sOutText) = iOuts
                End If
            Next
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.AddPlayerToPosition->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the team through the season's Team_ID, so the labels follow the season loaded last
    ''' rather than the team picker.
    ''' </summary>
    Private Sub ShowGameInfo()
        Try
            Dim tm As New clsTeams
            tm.Team_ID = season.Team_ID
            tm.GetTeamForID()
            lblTeam.Text = "Team: " & tm.Team_Name

            lblSeason.Text = "Season: " & season.Season_Name
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.ShowGameInfo->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            ' After load, only the season picker sets iSeasonID; it then refreshes the counts and
            ' the labels.
            iSeasonID = cbSeasons.SelectedValue
            GetCounts()
            ShowGameInfo()
        Catch ex As Exception
            Dim errHand As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errHand.InsertError("frmSeasonPositionCount.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Set before showing the form to skip the pickers and load the counts for that season
    ''' directly.
    ''' </summary>
    Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; the team picker handler also overwrites it.
    ''' </summary>
    WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

    Private Sub frmSeasonPositionCount_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ResizeGrid()
        Catch ex As Exception
            ' Errors from resizing are dropped, so a resize never raises an error notification.
            ex = Nothing
        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' Keeps the grid 30 pixels narrower than the form and stretched to 50 pixels above its
            ' bottom; e.g. an 800 by 600 form with the grid at top 120 gives width 770 and height
            ' 430.
            dgvPositions.Width = Me.Width - 30
            dgvPositions.Height = Me.Height - dgvPositions.Top - 50
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

End Class
