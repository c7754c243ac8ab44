<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each test gets a fresh database in a folder of its own, made from the
''' program's Schema.sql by clsDataAccess on first use.
''' </summary>
Public MustInherit Class TestDatabase
    Implements IDisposable

    ''' <summary>
    ''' Folder holding this test's database; it is made in New and deleted in Dispose.
    ''' </summary>
    Protected ReadOnly sFolder As String

    Protected Sub New()
        ' A new GUID in "N" form (32 hex digits, no dashes) gives every test instance its own
        ' folder under the temp path.
        sFolder = IO.Path.Combine(IO.Path.GetTempPath(), "LineupsTest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        ' DataDirectory is set for the whole AppDomain, which is why test parallelization is
        ' switched off: two tests running at once would share one setting and point at each
        ' other's folder.
        AppDomain.CurrentDomain.SetData("DataDirectory", sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cleared so the next test starts with only the folder its own constructor sets.
        AppDomain.CurrentDomain.SetData("DataDirectory", Nothing)
        Try
            ' A failed delete, such as a file still held open, is ignored so cleanup cannot fail
            ' the test.
            IO.Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>Shows a form and lets its Load run.</summary>
    Protected Shared Sub ShowForm(ByVal frm As Form)
        frm.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the button of a modal window whose text (without its access key) is sText.</summary>
    Protected Shared Sub Press(ByVal ctl As Control, ByVal sText As String)
        ' Depth-first: each child is checked, then its own children are searched.
        For Each child As Control In ctl.Controls
            ' The "&" that marks the access key is stripped, so a button labelled "&OK" matches
            ' "OK".
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = sText Then
                CType(child, Button).PerformClick()
                Return
            End If
            Press(child, sText)
        Next
    End Sub

    ''' <summary>Raises a control's protected event method, as the mouse or the printer would.</summary>
    Protected Shared Sub Raise(ByVal oTarget As Object, ByVal sMethod As String, ByVal e As EventArgs)
        ' Instance and NonPublic let GetMethod reach protected methods such as OnPaint; Invoke
        ' passes e as the single argument.
        oTarget.GetType().GetMethod(sMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oTarget, {e})
    End Sub

    Protected Function Scalar(ByVal sSql As String) As String
        Dim sValue As String = ""
        ' Scalar returns whatever ExecScalarSQL leaves in sValue, or "" if it leaves it alone.
        Call New clsDataAccess().ExecScalarSQL(sSql, sValue)
        Return sValue
    End Function

    Protected Function AddTeam(ByVal sName As String) As Integer
        Dim team As New clsTeams With {.Team_Name = sName, .Team_Description = "", .Sort_Order = 1}
        team.AddTeam()
        ' The new ID is taken as the largest Team_ID, which holds while each insert gets a higher
        ' ID than those before it.
        Return CInt(Scalar("SELECT MAX(Team_ID) FROM Teams"))
    End Function

    Protected Function AddSeason(ByVal iTeamID As Integer, ByVal sName As String) As Integer
        Dim season As New clsSeasons With {.Team_ID = iTeamID, .Season_Name = sName, .Max_Players_On_Field = 8, .Number_Of_Breaks = 4}
        season.AddSeason()
        ' Same rule as in AddTeam: the largest Season_ID is taken as the new one.
        Return CInt(Scalar("SELECT MAX(Season_ID) FROM Seasons"))
    End Function

    Protected Function AddPlayer(ByVal iSeasonID As Integer, ByVal sFirst As String, ByVal sLast As String) As Integer
        ' Player_Name is the first name plus the last initial, so "Amy" and "Brown" give "Amy B";
        ' an empty last name makes Substring throw.
        Dim player As New clsPlayers With {.Player_Name = sFirst & " " & sLast.Substring(0, 1), .Player_First_Name = sFirst, .Player_Last_Name = sLast, .Is_Active = True}
        player.AddPlayer()
        ' The player is stored first, then Season_ID is set and the player is linked to the
        ' season; Player_ID is read after both calls.
        player.Season_ID = iSeasonID
        player.AddPlayerToSeason()
        Return player.Player_ID
    End Function

    Protected Function AddGame(ByVal iSeasonID As Integer, ByVal sAgainst As String) As Integer
        ' Every game made here has the same date and Game_Number 1.
        Dim game As New clsGames With {.Season_ID = iSeasonID, .Game_Date = #10/3/2009#, .Played_Against = sAgainst, .Game_Number = 1}
        game.AddGame()
        Return game.Game_ID
    End Function

    ''' <summary>
    ''' iBreak defaults to 1, so goals go to the first break unless another is given.
    ''' </summary>
    Protected Sub AddGoals(ByVal iGameID As Integer, ByVal iPlayerID As Integer, ByVal iGoals As Integer, ByVal bOurTeam As Boolean, Optional ByVal iBreak As Integer = 1)
        Dim goal As New clsGoals With {.Game_ID = iGameID, .Player_ID = iPlayerID, .Goals = iGoals, .Is_Our_Team = bOurTeam, .Break_Number = iBreak}
        goal.AddGoals()
    End Sub

End Class
