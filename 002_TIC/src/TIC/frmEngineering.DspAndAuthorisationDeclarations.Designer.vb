Namespace TIC
Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

    Friend WithEvents numEqualisationThreshold As TicControlLibrary.TicSpinner
    Friend WithEvents numSaturatedPixelB As TicControlLibrary.TicSpinner
    Friend WithEvents numSaturatedPixelA As TicControlLibrary.TicSpinner
    Friend WithEvents numZoneSizeB As TicControlLibrary.TicSpinner
    Friend WithEvents numZoneSizeA As TicControlLibrary.TicSpinner
    Friend WithEvents numHistogramRangeHigh As TicControlLibrary.TicSpinner
    Friend WithEvents numHistogramRangeLow As TicControlLibrary.TicSpinner
    Friend WithEvents btnDisplayMTF As System.Windows.Forms.Button
    Friend WithEvents btnTempStreamingVideo As System.Windows.Forms.Button
    Friend WithEvents btnTempNetworkApply As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents imgFlags As System.Windows.Forms.ImageList
    Friend WithEvents grpMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMode2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMode3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnShutterMotorPiezo As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnShutterMotorSolenoid As System.Windows.Forms.RadioButton
    Friend WithEvents btnPiezoMotorControl As System.Windows.Forms.Button
    Friend WithEvents chZoomImageScrollAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chUnallocated7Auth As System.Windows.Forms.CheckBox
    Friend WithEvents chUnallocated6Auth As System.Windows.Forms.CheckBox
    Friend WithEvents chUnallocated5Auth As System.Windows.Forms.CheckBox
    Friend WithEvents chUnallocated4Auth As System.Windows.Forms.CheckBox
    Friend WithEvents chDemoModeAuth As System.Windows.Forms.CheckBox
    Friend WithEvents ch9HzOperationAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chButtonMenuAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chButtonMenu As System.Windows.Forms.CheckBox
    Friend WithEvents btn9Hz As System.Windows.Forms.Button
End Class
End Namespace
