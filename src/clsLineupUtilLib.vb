''' <summary>
''' Class to hold functions for general data access and filling of datasets
''' Created: 7/09
''' </summary>
Public Class clsLineupUtilLib
    ''' <summary>
    ''' This text is the name of the sitting-out column. BuildPlayerGroupDataTable creates it and
    ''' AddPlayerToGroup/AddPlayerToPosition read and write it, so all three must use this same
    ''' field.
    ''' </summary>
    Private sOutText As String = "Out"
    'Objects to create
    Private util As New clsUtilityLib

    ''' <summary>
    ''' Procedure to fill a combo box with all the teams
    ''' Inputs:
    '''   cbTeams - combobox to fill
    ''' Output:
    '''   cbTeams will be filled
    ''' Created 7/09
    ''' </summary>
    Sub FillTeamsComboBox(ByRef cbTeams As ComboBox)
        Dim teams As clsTeams
        Dim dtblTeams As DataTable
        Try
            teams = New clsTeams
            dtblTeams = New DataTable
            dtblTeams = teams.GetTeams
            'Set data properties of combobox
            cbTeams.ValueMember = "Team_ID"
            cbTeams.DisplayMember = "Team_Name"
            ' DataSource is assigned after the member names, so the control binds with them
            ' already set. The names must match columns of the table returned by GetTeams.
            cbTeams.DataSource = dtblTeams
        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillTeamsComboBox->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Procedure to fill a combo box with all the seasons for a team
    ''' Inputs:
    '''   cbSeasons - combobox to fill
    '''   iTeamID - ID of the team we are interested in
    ''' Output:
    '''   cbSeasons will be filled
    ''' Created: 7/09
    ''' </summary>
    Sub FillSeasonsComboBox(ByRef cbSeasons As ComboBox, ByVal iTeamID As Integer)
        Dim klsSeasons As clsSeasons
        Dim dtblSeasons As DataTable
        Try
            klsSeasons = New clsSeasons
            dtblSeasons = New DataTable
            klsSeasons.Team_ID = iTeamID
            dtblSeasons = klsSeasons.GetSeasonsForTeam
            'set properties of combobox
            cbSeasons.ValueMember = "Season_ID"
            cbSeasons.DisplayMember = "Season_Name"
            cbSeasons.DataSource = dtblSeasons
        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillSeasonsComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to fill a combo box with players
    ''' Inputs:
    ''' LimitBy - whether the players are limited by season, by team or not at all
    ''' iSeasonID - default = -1 -> Season ID of season we are getting players for, going to ignore team filter then
    ''' iTeamID - default = -1 -> Team ID of team we are getting players for, will not need to look at seasons then
    ''' Output:
    '''   cbPlayers - combobox that is filled with team players
    ''' Created Date: 7/09
    ''' </summary>
    Sub FillPlayersComboBox(ByRef cbPlayers As ComboBox, ByVal LimitBy As LimitPlayerResults, Optional ByVal iSeasonID As Integer = -1, Optional ByVal iTeamID As Integer = -1, Optional ByVal bOnlyGetActive As Boolean = False, Optional ByVal bFirstRowNull As Boolean = False)
        Dim players As clsPlayers
        Dim dtblPlayers As DataTable
        Try
            players = New clsPlayers
            dtblPlayers = New DataTable
            ' Only one filter applies. iSeasonID is used only for LimitBySeason, and iTeamID only
            ' for LimitByTeam. bFirstRowNull and bOnlyGetActive are used only when neither limit
            ' is chosen. The -1 defaults are passed on unchecked.
            If LimitBy = LimitPlayerResults.LimitBySeason Then
                players.Season_ID = iSeasonID
                dtblPlayers = players.GetPlayersForSeasonID(False)
            Else
                If LimitBy = LimitPlayerResults.LimitByTeam Then
                    players.Team_ID = iTeamID
                    dtblPlayers = players.GetPlayersForTeamID()
                Else
                    'Get all players
                    dtblPlayers = players.GetAllPlayers(bFirstRowNull, bOnlyGetActive)
                End If
            End If
            'set properties of combobox
            cbPlayers.ValueMember = "Player_ID"
            ' All three player queries must return a Player_Full_Name column for the display to
            ' work.
            cbPlayers.DisplayMember = "Player_Full_Name"
            cbPlayers.DataSource = dtblPlayers
        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillPlayersComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to fill a combo box with all the schemes for a season
    ''' Inputs:
    '''   cbSchemes - combobox to fill
    '''   iSeasonID - ID of the season we are interested in
    ''' Output:
    '''   cbSchemes will be filled
    ''' Created 8/09
    ''' </summary>
    Sub FillSchemesComboBox(ByRef cbSchemes As ComboBox, ByVal iSeasonID As Integer)
        Dim klsSchemes As clsSchemes
        Dim dtblSchemes As DataTable

        Try
            klsSchemes = New clsSchemes
            dtblSchemes = New DataTable
            'get all the schemes for the team and season
            klsSchemes.Season_ID = iSeasonID
            ' Only Season_ID is set before this call.
            dtblSchemes = klsSchemes.GetSchemesForTeamAndSeason
            'Set data properties of combobox
            cbSchemes.ValueMember = "Scheme_ID"
            cbSchemes.DisplayMember = "Scheme_Name"
            cbSchemes.DataSource = dtblSchemes

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillSchemesComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to fill a combo box with the possible break options
    ''' Inputs:
    '''   cbNumBreaks - combobox to fill
    ''' Output:
    '''   cbNumBreaks will be filled
    ''' Created 8/09
    ''' </summary>
    Sub FillNumBreaksComboBox(ByRef cbNumBreaks As ComboBox)
        Dim dCol As DataColumn
        Dim dRow As DataRow
        Dim dTbl As New DataTable

        Try
            'adds columns for break dataset
            dCol = New DataColumn("Break_Num", GetType(System.Int32))
            dTbl.Columns.Add(dCol)
            dCol = New DataColumn("Break_Name", GetType(System.String))
            dTbl.Columns.Add(dCol)

            'adds values for break dataset
            dRow = dTbl.NewRow
            ' Break_Num is the value the combo returns: the number of breaks in one game, 4 for
            ' quarters and 2 for halves. Quarters is added first, so it is the first item listed.
            dRow("Break_Num") = 4
            dRow("Break_Name") = "Quarters"
            dTbl.Rows.Add(dRow)
            dRow = dTbl.NewRow
            dRow("Break_Num") = 2
            dRow("Break_Name") = "Halves"
            dTbl.Rows.Add(dRow)
            'Set data properties of combobox
            cbNumBreaks.ValueMember = "Break_Num"
            cbNumBreaks.DisplayMember = "Break_Name"
            cbNumBreaks.DataSource = dTbl

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillNumBreaksComboBox->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Procedure to fill a listbox with all the seasons for a team
    ''' Inputs:
    ''' lstSeasons - listbox to fill
    '''   iTeamID - ID of the team we are interested in
    ''' Output:
    '''   lstSeasons will be filled
    ''' Created: 9/14/09
    ''' </summary>
    Sub FillSeasonsListBox(ByRef lstSeasons As ListBox, ByVal iTeamID As Integer)
        Dim klsSeasons As clsSeasons
        Dim dtblSeasons As DataTable
        Try
            klsSeasons = New clsSeasons
            dtblSeasons = New DataTable
            klsSeasons.Team_ID = iTeamID
            dtblSeasons = klsSeasons.GetSeasonsForTeam
            'set properties of listbox
            lstSeasons.ValueMember = "Season_ID"
            lstSeasons.DisplayMember = "Season_Name"
            lstSeasons.DataSource = dtblSeasons
        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.FillSeasonsListBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to build the initalize table for the playing time grid. This is a 
    ''' generic table which will be filled in and grow to follow the settings of the players we are
    ''' creating schemes for for this screen. This table will have the following columns:
    ''' Player_Name, all groups by name, Out
    ''' Outputs: datatable that should have all the info
    ''' Created: 10/18/09
    ''' </summary>
    Public Function BuildPlayerGroupDataTable(ByVal iSeasonID As Integer, ByVal iBreakCnt As Integer) As DataTable
        Dim dtblTemp As DataTable
        Dim dcolTemp As DataColumn
        Dim dRowTemp As DataRow
        Dim dtblGroups As DataTable
        Dim iCnt As Integer
        Dim grpTemp As clsGroups
        Dim dtblPlayers As DataTable
        Dim playerTemp As clsPlayers

        Try
            dtblTemp = New DataTable
            dcolTemp = New DataColumn
            grpTemp = New clsGroups
            dtblGroups = New DataTable
            playerTemp = New clsPlayers
            dtblPlayers = New DataTable

            'add the player name column
            dcolTemp = New DataColumn("Player_Name", GetType(System.String))
            dtblTemp.Columns.Add(dcolTemp)

            'get the groups to make the columns for the groups
            dtblGroups = grpTemp.GetGroups(True)
            'add a column for each group to the temp table
            For iCnt = 0 To dtblGroups.Rows.Count - 1
                ' Each group column is named by its Group_Name so AddPlayerToGroup can find it
                ' from the Group_Name of a position row. Two groups with the same name make
                ' Columns.Add throw. Group cells start as DBNull and are counted from 0 when first
                ' updated.
                dcolTemp = New DataColumn(util.DsStrField(dtblGroups, iCnt, "Group_Name", False, CStr(iCnt)), GetType(System.Int32))
                dtblTemp.Columns.Add(dcolTemp)
            Next iCnt

            'add outs column
            dcolTemp = New DataColumn(sOutText, GetType(System.Int32))
            dtblTemp.Columns.Add(dcolTemp)


            'Get the players. We will add a row in the table for each player
            playerTemp.Season_ID = iSeasonID
            dtblPlayers = playerTemp.GetPlayersForSeasonID(False)

            For iCnt = 0 To dtblPlayers.Rows.Count - 1
                dRowTemp = dtblTemp.NewRow
                ' Player_Name is the only key used to match position rows to these rows later, so
                ' two players with the same name share their counts.
                dRowTemp("Player_Name") = util.DsStrField(dtblPlayers, iCnt, "Player_Name", False, Nothing)
                ' Every player starts out for all iBreakCnt breaks. Each position row then moves
                ' one break from Out to a group column. For example, 3 games of 4 breaks gives
                ' iBreakCnt 12, and a player placed in 10 breaks ends with Out 2.
                dRowTemp(sOutText) = iBreakCnt
                dtblTemp.Rows.Add(dRowTemp)
            Next iCnt

            Return dtblTemp

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.BuildPlayerGroupDataTable->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Procedure to set a player position counting table.  This table will have various
    ''' columns for all the groups and a row for all the players. Will check out each player's
    ''' position times and report them in this table
    ''' Inputs:
    '''   dtblPositionCounts - datatable to hold information
    '''   iGameOrSeasonID - ids/get values if for a game/season
    '''   bForGame - bool to show if this is for a game/season
    '''   iBreakCnt - use as a defualt for the outs value
    ''' Outputs:
    '''   dtblPositionCounts - filled with data
    ''' Created: 10/18/09
    ''' </summary>
    Public Sub GetPlayerPositionCount(ByRef dtblPositionCounts As DataTable, ByVal iGameOrSeasonID As Integer, ByVal bForGame As Boolean, ByVal iBreakCnt As Integer)
        Dim dtblPlayerPositions As DataTable
        Dim iCnt As Integer
        Dim playerPosTemp As clsPlayerPositions

        Try
            'Get player positions for game 
            dtblPlayerPositions = New DataTable
            playerPosTemp = New clsPlayerPositions
            If bForGame Then
                playerPosTemp.Game_ID = iGameOrSeasonID
                ' The game query reads Game_ID from the property, while the season query takes the
                ' ID as an argument.
                dtblPlayerPositions = playerPosTemp.GetPlayerPositionsForGame
            Else
                'get positions for season
                dtblPlayerPositions = playerPosTemp.GetPlayerPositionsForSeasonID(iGameOrSeasonID)
            End If

            'Go through results, for each player postion, go through pos table and add
            For iCnt = 0 To dtblPlayerPositions.Rows.Count - 1
                ' Each result row is one break played at one position, so group counts are the
                ' number of breaks a player spent in any position of that group.
                ' dtblPositionCounts should come from BuildPlayerGroupDataTable with the same
                ' iBreakCnt.
                Call AddPlayerToGroup(dtblPositionCounts, util.DsStrField(dtblPlayerPositions, iCnt, "Player_Name", False, Nothing), util.DsStrField(dtblPlayerPositions, iCnt, "Group_Name", False, Nothing), iBreakCnt)
            Next iCnt

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.GetPlayerPositionCount->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to update the player group datatable to the next value for the player.
    ''' Due to the group/player table being updated for each break. The new playing times will be
    ''' be kept in clsPlayerPositions classes. These will then be referenced and used to update the
    ''' plaer time group datatable. This procedure accomplishes the needed updates to the results table.
    ''' </summary>
    Private Sub AddPlayerToGroup(ByRef dtblPlayerGroups As DataTable, ByVal sPlayerName As String, ByVal sGroupName As String, ByVal iBreakCnt As Integer)
        Dim iCnt As Integer
        Dim iOutCnt As Integer
        Dim iCurrentCnt As Integer
        Try
            iCurrentCnt = 0
            'Go through the table and look at each player, if it is the player in this function, add to count
            For iCnt = 0 To dtblPlayerGroups.Rows.Count - 1
                ' The loop does not stop at the first match, so every row with this name is
                ' updated.
                If util.DsStrField(dtblPlayerGroups, iCnt, "Player_Name", False, Nothing) = sPlayerName Then
                    'this is the player, get the current count in the column
                    iCurrentCnt = util.DsIntField(dtblPlayerGroups, iCnt, sGroupName, 0)
                    iCurrentCnt += 1
                    ' This assignment throws if sGroupName is not a column of the table, and the
                    ' catch below wraps that error.
                    dtblPlayerGroups.Rows(iCnt)(sGroupName) = iCurrentCnt
                    'update the out coutn also
                    iOutCnt = util.DsIntField(dtblPlayerGroups, iCnt, sOutText, iBreakCnt)
                    ' Out never goes below 0. If a player has more position rows than iBreakCnt,
                    ' the group counts keep rising while Out stays at 0.
                    If iOutCnt > 0 Then
                        iOutCnt -= 1
                    End If
                    dtblPlayerGroups.Rows(iCnt)(sOutText) = iOutCnt
                End If
            Next iCnt

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.AddPlayerToGroup->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to update the player position datatable to the next value for the player.
    ''' Due to the player/position table being updated for each break. The new playing times will be
    ''' be kept in clsPlayerPositions classes. These will then be referenced and used to update the
    ''' plaer time position datatable. This procedure accomplishes the needed updates to the results table.
    ''' </summary>
    Private Sub AddPlayerToPosition(ByRef dtblPlayerPos As DataTable, ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iBreakCnt As Integer)
        ' Same counting as AddPlayerToGroup, but the table needs one column per position name plus
        ' the Out column.
        Dim iCnt As Integer
        Dim iOutCnt As Integer
        Dim iCurrentCnt As Integer
        Try
            iCurrentCnt = 0
            iOutCnt = 0
            'Go through the table and look at each player, if it is the player in this function, add to count
            For iCnt = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, iCnt, "Player_Name", False, Nothing) = sPlayerName Then
                    'this is the player, get the current count in the column
                    iCurrentCnt = util.DsIntField(dtblPlayerPos, iCnt, sPositionName, 0)
                    iCurrentCnt += 1
                    dtblPlayerPos.Rows(iCnt)(sPositionName) = iCurrentCnt
                    'update the out count also
                    iOutCnt = util.DsIntField(dtblPlayerPos, iCnt, sOutText, iBreakCnt)
                    If iOutCnt > 0 Then
                        iOutCnt -= 1
                    End If
                    dtblPlayerPos.Rows(iCnt)(sOutText) = iOutCnt
                End If
            Next iCnt

        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.AddPlayerToPosition->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to get a break count that will be used to figure the number of positions/groups
    ''' each player is going to be out for a specific season or game
    ''' Inputs:
    '''   iSeasonID - season we are workign with
    '''   bForGame - indicates that we are cloning the game information, playing times changed to outs
    ''' Output:
    '''   returns the number of breaks the player will be out for
    ''' Created: 10/18/09
    ''' </summary>
    Function GetBreakCount(ByVal iSeasonID As Integer, ByVal bForGame As Boolean) As Integer
        Try
            Dim iGames As Integer = 1
            Dim gameTemp As New clsGames
            Dim dtblGames As DataTable
            Dim seasonTemp As New clsSeasons
            Dim iRet As Integer = 1

            seasonTemp.Season_ID = iSeasonID
            ' The season's Number_Of_Breaks is needed in both branches, so it is loaded first.
            seasonTemp.GetSeasonForSeasonID()

            If Not bForGame Then
                'get the games for the season and break count
                gameTemp.Season_ID = iSeasonID
                dtblGames = gameTemp.GetGamesForSeason

                'set the number of games
                If Not dtblGames Is Nothing Then
                    iGames = dtblGames.Rows.Count
                End If
                ' A season with no games still counts as one game, so the result is never 0 just
                ' from missing games.
                If iGames = 0 Then
                    iGames = 1
                End If

                ' For example, 5 games played in halves gives 5 * 2 = 10 breaks to start each
                ' player's Out count with.
                iRet = iGames * seasonTemp.Number_Of_Breaks
            Else
                ' For a single game the count is the breaks per game, for example 4 for quarters.
                iRet = seasonTemp.Number_Of_Breaks
            End If


            Return iRet
        Catch ex As Exception
            Throw New Exception("clsLineupUtilLib.GetBreakCount->" & ex.Message, ex)
        End Try
    End Function

#Region "Public enums"
    ''' <summary>
    ''' Set the enum types LimitBy values
    ''' </summary>
    Enum LimitPlayerResults
        LimitBySeason
        LimitByTeam
        LimitByNothing
    End Enum
#End Region
End Class
