''' <summary>
''' Backs up and restores the database.
''' </summary>
Public Class frmBackup
    Inherits System.Windows.Forms.Form

    Private bFilesRestored As Boolean
    Public Property FilesRestored() As Boolean
        Get
            Return bFilesRestored
        End Get
        Set(ByVal Value As Boolean)
            bFilesRestored = Value
        End Set
    End Property
End Class
