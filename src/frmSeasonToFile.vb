''' <summary>
''' Writes one HTML page per chosen season of the team, and when asked an index page linking
''' them, into an existing folder (clsSeasonToFile).
''' </summary>
Public Class frmSeasonToFile
    ''' <summary>
    ''' myutil fills the season list on Load; every handler uses notify for its warnings, success
    ''' messages and stored errors.
    ''' </summary>
    Dim myutil As New clsLineupUtilLib
    Dim notify As New clsNotify

    ''' <summary>
    ''' Team_ID must be set before the form is shown, because Load lists only that team's seasons.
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

    Private Sub frmSeasonToFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' cmdCreate_Click reads each selected item as a DataRowView with a Season_ID column,
            ' so the list must be filled with such rows.
            myutil.FillSeasonsListBox(lstSeasons, iTeamID)
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmSeasonToFile.frmSeasonToFile_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Try
            ' The dialog opens at the folder already typed; on Cancel the text box keeps its
            ' value.
            fbdOutputDir.SelectedPath = txtOutputDir.Text
            If fbdOutputDir.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtOutputDir.Text = fbdOutputDir.SelectedPath
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not choose the folder.", errHandler.InsertError("frmSeasonToFile.cmdBrowse_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes a page per selected season, gathering each one's index row, then the index page
    ''' when Include Index is checked.
    ''' </summary>
    Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
        Try
            Dim seasonFile As New clsSeasonToFile
            Dim saIndexOutput As New ArrayList

            ' Both checks run before any file is written: with no season selected, or a folder
            ' that does not exist (an empty text box counts as one), the user is warned and
            ' nothing else happens.
            If lstSeasons.SelectedItems.Count = 0 Then
                notify.WarningNotification("Please choose at least one season.")
                Exit Sub
            End If
            If Not IO.Directory.Exists(txtOutputDir.Text) Then
                notify.WarningNotification("Please choose an existing folder for the pages.")
                Exit Sub
            End If

            ' These settings are set once, before the loop, and apply to every season page
            ' written.
            seasonFile.Output_Directory = txtOutputDir.Text
            seasonFile.Include_Comments = chkIncludeComments.Checked
            seasonFile.Include_Index = chkIncludeIndex.Checked
            For Each drv As DataRowView In lstSeasons.SelectedItems
                ' Each call writes one season's page and returns its index entry; the entries are
                ' gathered in the order of SelectedItems, so with two seasons chosen saIndexOutput
                ' holds two entries in that order.
                saIndexOutput.Add(seasonFile.OutputSeasonToHtml(drv.Item("Season_ID")))
            Next
            ' Entries are gathered even when no index is wanted; only this check decides whether
            ' the index page is written.
            If seasonFile.Include_Index Then
                seasonFile.OutputIndexFile(saIndexOutput)
            End If
            ' An exception from any season stops the loop: pages already written stay in the
            ' folder and this success message is not shown.
            notify.SuccessNotification("The pages were written to " & txtOutputDir.Text & ".")
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not write the pages.", errHandler.InsertError("frmSeasonToFile.cmdCreate_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
