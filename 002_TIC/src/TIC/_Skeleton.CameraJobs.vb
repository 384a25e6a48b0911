' TEMPORARY declaration skeleton (owner: camerajobs); replaced by the real classes before merge.
Namespace TIC
Public Class frmCustomerSettings
    Inherits Form
End Class
Public Class frmEEPROM
    Inherits Form
End Class
Public Class PrinterClass
    Public Function Print(g As System.Drawing.Graphics, ByRef x As Integer, ByRef y As Integer) As Boolean
        Throw New NotImplementedException()
    End Function
    Public Sub New(document As System.Drawing.Printing.PrintDocument, grid As System.Windows.Forms.DataGrid)
    End Sub
End Class
End Namespace
