Namespace TIC
''' <summary>
''' AutoScroll lets the 890x1268 error picture scroll inside the smaller window.
''' </summary>
Public Class frmErrorDefinitions

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

End Class
End Namespace
