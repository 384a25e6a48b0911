' Declares a Windows Forms form type that adds no members of its own.
Namespace RALLEREX
Public Class frmRenameProjectEXE
    Inherits System.Windows.Forms.Form

End Class
End Namespace
