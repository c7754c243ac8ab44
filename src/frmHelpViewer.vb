''' <summary>
''' Shows the program's help.
''' </summary>
Public Class frmHelpViewer
    Inherits System.Windows.Forms.Form

End Class
