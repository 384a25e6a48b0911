' TEMPORARY declaration skeleton (owner: engineering); replaced by the real classes before merge.
Namespace TIC
Partial Public Class frmEngineering
    Private Sub InitializeComponentPart4()
    End Sub
End Class
Public Class frmDSPupgrade
    Inherits Form
End Class
End Namespace
