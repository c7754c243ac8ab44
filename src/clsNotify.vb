''' <summary>
''' Class to handle warning/error/success/question/etc messages
''' Created: 8/09
''' </summary>
Public Class clsNotify

    ''' <summary>
    ''' Function to pop up a dialog for an information message
    ''' Inputs:
    '''   sMsg - message to send in
    '''   sTitle - title of the window
    ''' Created: 8/09
    ''' </summary>
    Public Sub SuccessNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Success")
        Try
            ' MsgBox is modal and returns only after OK is pressed.
            MsgBox(sMsg, MsgBoxStyle.OkOnly, sTitle)
        Catch ex As Exception
            Throw New Exception("clsNotify.SuccessNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to pop up a dialog for an error message
    ''' Inputs:
    '''   sMsg - message to send in
    '''   sErrorID - ID of the error from the data base that we are reporting
    '''   sTitle - title of the window
    ''' Created: 8/09
    ''' </summary>
    Public Sub ErrorNotification(ByVal sMsg As String, Optional ByVal sErrorID As String = "", Optional ByVal sTitle As String = "Program Error")
        Dim frmTemp As frmErrorDialog

        Try
            ' ShowDialog blocks the caller until the error form is closed.
            frmTemp = New frmErrorDialog

            'Set Properties
            If sErrorID <> "" Then
                ' sErrorID must hold an integer; CInt throws on any other text, and that error is
                ' rethrown wrapped below. An empty sErrorID leaves Error_ID at whatever the form
                ' sets by default.
                frmTemp.Error_ID = CInt(sErrorID)
            End If
            frmTemp.ErrorMsg = sMsg
            frmTemp.Title = sTitle

            'show dialog
            frmTemp.ShowDialog()

        Catch ex As Exception
            Throw New Exception("clsNotify.ErrorNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to pop up a dialog for a warning message
    ''' Inputs:
    '''   sMsg - message to send in
    '''   sTitle - title of the window
    ''' Created: 8/09
    ''' </summary>
    Public Sub WarningNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Missing Data Values")
        Try
            ' This shows an exclamation icon with only an OK button, and nothing is returned.
            MsgBox(sMsg, MsgBoxStyle.Exclamation, sTitle)
        Catch ex As Exception
            Throw New Exception("clsNotify.WarningNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Function to pop up a dialog for a yes/no question
    ''' Inputs:
    '''   sMsg - message to send in
    '''   sTitle - title of the window
    ''' Output:
    '''   returns True if the user answered yes
    ''' </summary>
    Public Function QuestionNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Continue?") As Boolean
        Try
            ' Anything other than Yes gives False.
            If MsgBox(sMsg, MsgBoxStyle.YesNo, sTitle) = MsgBoxResult.Yes Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("clsNotify.QuestionNotification->" & ex.Message, ex)
        End Try
    End Function

End Class
