''' <summary>
''' Class to store the program's errors in the database, so the ID shown to the user finds them
''' </summary>
Public Class clsErrorHandler
    Private db As New clsDataAccess

    ''' <summary>
    ''' Stores the message with the current date and returns the new error's ID as text.
    ''' </summary>
    Public Function InsertError(ByVal sMsg As String) As String
        Try
            Dim sErrorID As String = ""
            db.ExecInsertSQL("INSERT INTO Errors (Error_Date, Error_Message) VALUES (?, ?)", 0, sErrorID, Now.ToString("yyyy-MM-dd HH:mm:ss"), sMsg)
            Return sErrorID
        Catch ex As Exception
            Throw New Exception("clsErrorHandler.InsertError->" & ex.Message, ex)
        End Try
    End Function

End Class
