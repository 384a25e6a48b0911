Namespace TIC
Partial Class frmProductionSetupLiteFinal
    Inherits frmProductionSetupStandardFinal

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmProductionSetupLiteFinal
        '
        Me.Name = "frmProductionSetupLiteFinal"
        Me.Text = "Camera Final Test Lite"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
