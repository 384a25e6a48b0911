' TEMPORARY declaration skeleton (owner: production); replaced by the real classes before merge.
Namespace TIC
Public Class frmProductionDownloadImageTest
    Inherits Form
    Public Pass As Boolean
End Class
Public Class frmProductionMeasureFocusTest
    Inherits Form
    Public TestResult As Boolean
End Class
Public Class frmProductionSerialNumTest
    Inherits Form
    Public TestVerdict As Boolean
End Class
Public Class frmProductionSetHistogramTest
    Inherits Form
    Public TestResult As Boolean
    Public selectCalibrationMode As Integer
End Class
Public Class frmProductionSetupLiteFinal
    Inherits Form
End Class
Public Class frmProductionVideoPlayer
    Inherits Form
End Class
Public Class frmProductionViewReportTest
    Inherits Form
    Public viewReportVerdict As Boolean
End Class
Public Class VideoPlayer
    Public Sub launch()
        Throw New NotImplementedException()
    End Sub
End Class
End Namespace
