' Marks a WinForms button as a test verdict: Pass shows a green PASS and Fail a red FAIL, and both
' leave the button visible and enabled.
Imports System.Windows.Forms
Imports System.Drawing

Namespace Test
Public Class Pass
    Public Shared Sub passTest(ByVal button As Button)
        button.Text = "PASS"
        button.BackColor = Color.LightGreen
        button.Visible = True
        button.Enabled = True
    End Sub

End Class

Public Class Fail
    Public Shared Sub failTest(ByVal button As Button)
        button.Text = "FAIL"
        button.BackColor = Color.Red
        button.Visible = True
        button.Enabled = True
    End Sub
End Class
End Namespace
