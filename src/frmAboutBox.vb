''' <summary>
''' Shows the program's name, version and description.
''' </summary>
Public Class frmAboutBox
    Inherits System.Windows.Forms.Form

End Class
