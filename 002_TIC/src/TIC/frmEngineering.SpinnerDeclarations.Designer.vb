Namespace TIC
Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents chMPEG4StreamingVideo As System.Windows.Forms.CheckBox
    Friend WithEvents btnStreamingVideo As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents txtErrorStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents numVfid As TicControlLibrary.VoltageTracker
    Friend WithEvents numVSkimming As TicControlLibrary.VoltageTracker
    Friend WithEvents numPeltier_set_point As TicControlLibrary.VoltageTracker
    Friend WithEvents numUlis_30deg_ref_val As TicControlLibrary.VoltageTracker
    Friend WithEvents numDynCalRate1 As TicControlLibrary.TicSpinner
    Friend WithEvents numDynCalRate2 As TicControlLibrary.TicSpinner
    Friend WithEvents numDynCalRate3 As TicControlLibrary.TicSpinner
    Friend WithEvents numDynCalRate4 As TicControlLibrary.TicSpinner
    Friend WithEvents numSpatialFilterMode As TicControlLibrary.TicSpinner
    Friend WithEvents numTemporalFilterMode As TicControlLibrary.TicSpinner
    Friend WithEvents numGammaFilterMode As TicControlLibrary.TicSpinner
    Friend WithEvents grpPixCorrection As System.Windows.Forms.GroupBox
    Friend WithEvents grpEdit As System.Windows.Forms.GroupBox
    Friend WithEvents btnReview As System.Windows.Forms.Button
    Friend WithEvents cmbColourThemes As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTextColour As System.Windows.Forms.ComboBox
    Friend WithEvents FidMode0 As TicControlLibrary.VoltageTracker
    Friend WithEvents FidMode1 As TicControlLibrary.VoltageTracker
    Friend WithEvents FidMode2 As TicControlLibrary.VoltageTracker
    Friend WithEvents FidMode3 As TicControlLibrary.VoltageTracker
    Friend WithEvents SkimMode0 As TicControlLibrary.VoltageTracker
    Friend WithEvents SkimMode1 As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner1 As TicControlLibrary.VoltageSpinner
    Friend WithEvents SkimMode2 As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner2 As TicControlLibrary.VoltageSpinner
    Friend WithEvents SkimMode3 As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner3 As TicControlLibrary.VoltageSpinner
    Friend WithEvents btnDisplayHistogram As System.Windows.Forms.Button
    Friend WithEvents btnRemoveHistogram As System.Windows.Forms.Button
    Friend WithEvents cmdEnterCorrection As System.Windows.Forms.Button
    Friend WithEvents numCentreArea_indication As TicControlLibrary.TicSpinner
    Friend WithEvents numSpotArea_indication As TicControlLibrary.TicSpinner
    Friend WithEvents numMode0_Upper_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numMode1_Upper_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numMode2_Upper_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numMode2_Return_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numMode0_Return_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numMode1_Return_Threshold As TicControlLibrary.TicSpinner
    Friend WithEvents numSerialNum As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte0_MSB As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte1 As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte2 As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte3 As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte4 As TicControlLibrary.TicSpinner
    Friend WithEvents numMACaddress_byte5_LSB As TicControlLibrary.TicSpinner
    Friend WithEvents numIPaddress_byte0_MSB As TicControlLibrary.TicSpinner
    Friend WithEvents numIPaddress_byte1 As TicControlLibrary.TicSpinner
    Friend WithEvents numIPaddress_byte2 As TicControlLibrary.TicSpinner
    Friend WithEvents numIPaddress_byte3_LSB As TicControlLibrary.TicSpinner
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpCurrentTemps As System.Windows.Forms.GroupBox
    Friend WithEvents grpHisto As System.Windows.Forms.GroupBox
    Friend WithEvents lblCalib As System.Windows.Forms.Label
    Friend WithEvents btnRestoreFactoryDefaults As System.Windows.Forms.Button
    Friend WithEvents BalloonToolTip As Balloon.NET.Hooks.WindowsHook
    Friend WithEvents btnUpdateDynCalRate As TicControlLibrary.TicButton
    Friend WithEvents btnCalibVoltsWrite As TicControlLibrary.TicButton
    Friend WithEvents cmdExitCorrection As TicControlLibrary.TicButton
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem

End Class
End Namespace
