Namespace TIC
''' <summary>
''' Final test for the Lite models: the same steps as the standard final test (serial number, clear
''' images, download image, self test, measure focus, status report, exit).
''' </summary>
Public Class frmProductionSetupLiteFinal

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
End Namespace
