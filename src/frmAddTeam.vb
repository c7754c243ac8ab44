''' <summary>
''' Adds and edits teams.
''' </summary>
Public Class frmAddTeam
    Inherits System.Windows.Forms.Form

End Class
