Namespace TIC
Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.engineeringTab = New System.Windows.Forms.TabControl
        Me.tabCalibration = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.radbtnShutterMotorPiezo = New System.Windows.Forms.RadioButton
        Me.radbtnShutterMotorSolenoid = New System.Windows.Forms.RadioButton
        Me.btnPiezoMotorControl = New System.Windows.Forms.Button
        Me.grpChangeMode = New System.Windows.Forms.GroupBox
        Me.btnChangeMode = New System.Windows.Forms.Button
        Me.cmbModeChange = New System.Windows.Forms.ComboBox
        Me.lblCalib = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCalAutoSense = New System.Windows.Forms.Button
        Me.chFactAutoMode = New System.Windows.Forms.CheckBox
        Me.grpDynamicCal = New System.Windows.Forms.GroupBox
        Me.btnUpdateDynCalRate = New TicControlLibrary.TicButton
        Me.numDynCalRate1 = New TicControlLibrary.TicSpinner
        Me.btnDynamicCal = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.numDynCalRate2 = New TicControlLibrary.TicSpinner
        Me.numDynCalRate3 = New TicControlLibrary.TicSpinner
        Me.numDynCalRate4 = New TicControlLibrary.TicSpinner
        Me.grpHisto = New System.Windows.Forms.GroupBox
        Me.btnDisplayHistogram = New System.Windows.Forms.Button
        Me.btnRemoveHistogram = New System.Windows.Forms.Button
        Me.grpCalVolts = New System.Windows.Forms.GroupBox
        Me.grpInt = New System.Windows.Forms.GroupBox
        Me.optCalIntShort = New System.Windows.Forms.RadioButton
        Me.optCalIntLong = New System.Windows.Forms.RadioButton
        Me.numPeltier_set_point = New TicControlLibrary.VoltageTracker
        Me.numVSkimming = New TicControlLibrary.VoltageTracker
        Me.numVfid = New TicControlLibrary.VoltageTracker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCalibVoltsWrite = New TicControlLibrary.TicButton
        Me.grpFactCal = New System.Windows.Forms.GroupBox
        Me.btnTempSave = New TicControlLibrary.TicButton
        Me.btnFactoryCal = New TicControlLibrary.TicButton
        Me.lblCurrentMode = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.numCalibColdTemp = New TicControlLibrary.TicSpinner
        Me.numCalibHotTemp = New TicControlLibrary.TicSpinner
        Me.Label39 = New System.Windows.Forms.Label
        Me.tabDSP = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.numMinDynamicRange = New TicControlLibrary.TicSpinner
        Me.Label73 = New System.Windows.Forms.Label
        Me.numEqualisationThreshold = New TicControlLibrary.TicSpinner
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.numSaturatedPixelB = New TicControlLibrary.TicSpinner
        Me.Label70 = New System.Windows.Forms.Label
        Me.numSaturatedPixelA = New TicControlLibrary.TicSpinner
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.numZoneSizeB = New TicControlLibrary.TicSpinner
        Me.Label16 = New System.Windows.Forms.Label
        Me.numZoneSizeA = New TicControlLibrary.TicSpinner
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.numHistogramRangeHigh = New TicControlLibrary.TicSpinner
        Me.Label52 = New System.Windows.Forms.Label
        Me.numHistogramRangeLow = New TicControlLibrary.TicSpinner
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnDspWrite = New TicControlLibrary.TicButton
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.numSpatialFilterMode = New TicControlLibrary.TicSpinner
        Me.ch_spatialFilterEnabled = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.ch_temporalFilterEnabled = New System.Windows.Forms.CheckBox
        Me.ch_GammaFilterEnabled = New System.Windows.Forms.CheckBox
        Me.numTemporalFilterMode = New TicControlLibrary.TicSpinner
        Me.numGammaFilterMode = New TicControlLibrary.TicSpinner
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.numMode0_Upper_Threshold = New TicControlLibrary.TicSpinner
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.numMode1_Upper_Threshold = New TicControlLibrary.TicSpinner
        Me.numMode2_Upper_Threshold = New TicControlLibrary.TicSpinner
        Me.numMode2_Return_Threshold = New TicControlLibrary.TicSpinner
        Me.numMode0_Return_Threshold = New TicControlLibrary.TicSpinner
        Me.numMode1_Return_Threshold = New TicControlLibrary.TicSpinner
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.ch_enable_range_optimisation = New System.Windows.Forms.CheckBox
        Me.ch_enable_dead_pixel_correction = New System.Windows.Forms.CheckBox
        Me.ch_use_correction_tables = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.numCentreArea_indication = New TicControlLibrary.TicSpinner
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.numSpotArea_indication = New TicControlLibrary.TicSpinner
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.numTempColWord0 = New TicControlLibrary.TicSpinner
        Me.numTempColWord2 = New TicControlLibrary.TicSpinner
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.numTempColWord3 = New TicControlLibrary.TicSpinner
        Me.numTempColWord1 = New TicControlLibrary.TicSpinner
        Me.btnDisplayMTF = New System.Windows.Forms.Button
        Me.tabDisplaySettings = New System.Windows.Forms.TabPage
        Me.grpCameraLanguage = New System.Windows.Forms.GroupBox
        Me.PicFlagOther = New System.Windows.Forms.PictureBox
        Me.PicFlagGerman = New System.Windows.Forms.PictureBox
        Me.PicFlagFrench = New System.Windows.Forms.PictureBox
        Me.PicFlagEnglish = New System.Windows.Forms.PictureBox
        Me.optLanguageOther = New System.Windows.Forms.RadioButton
        Me.optLanguageGerman = New System.Windows.Forms.RadioButton
        Me.optLanguageEnglish = New System.Windows.Forms.RadioButton
        Me.optLanguageFrench = New System.Windows.Forms.RadioButton
        Me.btnLoadInitFile = New System.Windows.Forms.Button
        Me.btnGenInitFile = New System.Windows.Forms.Button
        Me.btnDisplayPermWrite = New TicControlLibrary.TicButton
        Me.btnDisplayTempWrite = New TicControlLibrary.TicButton
        Me.cmbDisplaySettings = New System.Windows.Forms.ComboBox
        Me.grpAuthorisation = New System.Windows.Forms.GroupBox
        Me.chZoomImageScrollAuth = New System.Windows.Forms.CheckBox
        Me.chUnallocated7Auth = New System.Windows.Forms.CheckBox
        Me.chUnallocated6Auth = New System.Windows.Forms.CheckBox
        Me.chUnallocated5Auth = New System.Windows.Forms.CheckBox
        Me.chUnallocated4Auth = New System.Windows.Forms.CheckBox
        Me.chDemoModeAuth = New System.Windows.Forms.CheckBox
        Me.ch9HzOperationAuth = New System.Windows.Forms.CheckBox
        Me.chButtonMenuAuth = New System.Windows.Forms.CheckBox
        Me.chAuthZoomx4 = New System.Windows.Forms.CheckBox
        Me.chAuthZoomx2 = New System.Windows.Forms.CheckBox
        Me.chAuthSpot = New System.Windows.Forms.CheckBox
        Me.chAuthAmbient = New System.Windows.Forms.CheckBox
        Me.chAuthDate = New System.Windows.Forms.CheckBox
        Me.chModeSymbolAuthorisation = New System.Windows.Forms.CheckBox
        Me.chIRColourSchemeAuthorisation = New System.Windows.Forms.CheckBox
        Me.chIRImageScrollAuthorisation = New System.Windows.Forms.CheckBox
        Me.grpShowOnCameraDisplay = New System.Windows.Forms.GroupBox
        Me.chButtonMenu = New System.Windows.Forms.CheckBox
        Me.chZoomx4 = New System.Windows.Forms.CheckBox
        Me.chDateTimeVisible = New System.Windows.Forms.CheckBox
        Me.chSpotTempVisible = New System.Windows.Forms.CheckBox
        Me.chAmbTempVisible = New System.Windows.Forms.CheckBox
        Me.chTempBarVisible = New System.Windows.Forms.CheckBox
        Me.chSplash = New System.Windows.Forms.CheckBox
        Me.chUSDate = New System.Windows.Forms.CheckBox
        Me.chZoomx2 = New System.Windows.Forms.CheckBox
        Me.grpTempUnits = New System.Windows.Forms.GroupBox
        Me.optCelUnits = New System.Windows.Forms.RadioButton
        Me.optFahrUnits = New System.Windows.Forms.RadioButton
        Me.btnDisplayRestoreDefault = New System.Windows.Forms.Button
        Me.btnCopyDisplaySettings = New System.Windows.Forms.Button
        Me.grpScreenColourSettings = New System.Windows.Forms.GroupBox
        Me.lblUpper = New System.Windows.Forms.Label
        Me.lblLower = New System.Windows.Forms.Label
        Me.numUpper = New TicControlLibrary.TicSpinner
        Me.numLower = New TicControlLibrary.TicSpinner
        Me.lblOnsetTemperatures = New System.Windows.Forms.Label
        Me.cmbColourThemes = New System.Windows.Forms.ComboBox
        Me.cmbTextColour = New System.Windows.Forms.ComboBox
        Me.lblColourTheme = New System.Windows.Forms.Label
        Me.lblTextColour = New System.Windows.Forms.Label
        Me.cmbBrightness = New System.Windows.Forms.ComboBox
        Me.lblBrightness = New System.Windows.Forms.Label
        Me.tabPixel = New System.Windows.Forms.TabPage
        Me.readDeadpix = New System.Windows.Forms.Button
        Me.deadPixDataGrid = New System.Windows.Forms.DataGrid
        Me.grpEdit = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.numCols = New System.Windows.Forms.NumericUpDown
        Me.btnKillPixel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.numRows = New System.Windows.Forms.NumericUpDown
        Me.pnlMoveCursor = New System.Windows.Forms.Panel
        Me.pnlNorth = New System.Windows.Forms.Panel
        Me.pnlSouth = New System.Windows.Forms.Panel
        Me.pnlEast = New System.Windows.Forms.Panel
        Me.pnlWest = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnReview = New System.Windows.Forms.Button
        Me.grpPixCorrection = New System.Windows.Forms.GroupBox
        Me.cmdExitCorrection = New TicControlLibrary.TicButton
        Me.cmdEnterCorrection = New System.Windows.Forms.Button
        Me.killPixDataGrid = New System.Windows.Forms.DataGrid
        Me.txtDeadPixelSummary = New System.Windows.Forms.RichTextBox
        Me.tabNetwork = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnTempNetworkApply = New System.Windows.Forms.Button
        Me.numIPaddress_byte3_LSB = New TicControlLibrary.TicSpinner
        Me.numIPaddress_byte2 = New TicControlLibrary.TicSpinner
        Me.numIPaddress_byte1 = New TicControlLibrary.TicSpinner
        Me.numIPaddress_byte0_MSB = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte5_LSB = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte4 = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte3 = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte2 = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte1 = New TicControlLibrary.TicSpinner
        Me.numMACaddress_byte0_MSB = New TicControlLibrary.TicSpinner
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.btnNetworkApply = New TicControlLibrary.TicButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.btnTempStreamingVideo = New System.Windows.Forms.Button
        Me.chMPEG4StreamingVideo = New System.Windows.Forms.CheckBox
        Me.btnStreamingVideo = New System.Windows.Forms.Button
        Me.tabSystem = New System.Windows.Forms.TabPage
        Me.grpbox = New System.Windows.Forms.GroupBox
        Me.optOpenLens = New System.Windows.Forms.RadioButton
        Me.btnApplyLensState = New System.Windows.Forms.Button
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btn9Hz = New System.Windows.Forms.Button
        Me.btnSaveCustomerSplash = New System.Windows.Forms.Button
        Me.btnNewDspCode = New System.Windows.Forms.Button
        Me.btnResetMicro = New System.Windows.Forms.Button
        Me.btnBootloader = New System.Windows.Forms.Button
        Me.btnRestoreFactoryDefaults = New System.Windows.Forms.Button
        Me.btnEraseDSP = New System.Windows.Forms.Button
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.chResetColdStarts = New System.Windows.Forms.CheckBox
        Me.chResetSensorTemp = New System.Windows.Forms.CheckBox
        Me.chResetHumidity = New System.Windows.Forms.CheckBox
        Me.chResetHeatsink = New System.Windows.Forms.CheckBox
        Me.chResetInternal = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chResetAmbient = New System.Windows.Forms.CheckBox
        Me.chResetCounter = New System.Windows.Forms.CheckBox
        Me.btnResetRecords = New System.Windows.Forms.Button
        Me.btnResetAllRecords = New System.Windows.Forms.Button
        Me.chResetLensTemp = New System.Windows.Forms.CheckBox
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.btnSerialNumApply = New TicControlLibrary.TicButton
        Me.numSerialNum = New TicControlLibrary.TicSpinner
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtBuildStatus = New System.Windows.Forms.RichTextBox
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.txtErrorStatus = New System.Windows.Forms.RichTextBox
        Me.tabTimeDate = New System.Windows.Forms.TabPage
        Me.grpDateTime = New System.Windows.Forms.GroupBox
        Me.chUpdate = New System.Windows.Forms.CheckBox
        Me.optCamera = New System.Windows.Forms.RadioButton
        Me.monthCalendar = New System.Windows.Forms.MonthCalendar
        Me.GroupBox39 = New System.Windows.Forms.GroupBox
        Me.numHours = New System.Windows.Forms.NumericUpDown
        Me.GroupBox40 = New System.Windows.Forms.GroupBox
        Me.numMinutes = New System.Windows.Forms.NumericUpDown
        Me.GroupBox41 = New System.Windows.Forms.GroupBox
        Me.numSeconds = New System.Windows.Forms.NumericUpDown
        Me.optComputer = New System.Windows.Forms.RadioButton
        Me.btnSendDateTime = New System.Windows.Forms.Button
        Me.tabTemp = New System.Windows.Forms.TabPage
        Me.btnApplyTempSettings = New TicControlLibrary.TicButton
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.numHeatsink_too_hot_temp = New TicControlLibrary.TicSpinner
        Me.numPeltier_too_hot_temp = New TicControlLibrary.TicSpinner
        Me.numUlis_30deg_ref_val = New TicControlLibrary.VoltageTracker
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chPeltier_on = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.grpCurrentTemps = New System.Windows.Forms.GroupBox
        Me.lblTarget_temp_second_point = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblSinkTemp = New System.Windows.Forms.Label
        Me.lblLensTemp = New System.Windows.Forms.Label
        Me.lblTarget_temp_first_point = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblSpotTemp = New System.Windows.Forms.Label
        Me.lblSensorTemp = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.lblAmbTemp = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblCalTemp = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ch_isDisplayThermometer = New System.Windows.Forms.CheckBox
        Me.ch_isDisplayWarning = New System.Windows.Forms.CheckBox
        Me.ch_isPowerDown = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.numHumidityWarningThreshold = New TicControlLibrary.TicSpinner
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.numHumidityResetThreshold = New TicControlLibrary.TicSpinner
        Me.tabMode = New System.Windows.Forms.TabPage
        Me.btnModeWrite = New TicControlLibrary.TicButton
        Me.lblModesNotice = New System.Windows.Forms.Label
        Me.grpModes = New System.Windows.Forms.GroupBox
        Me.btnModesApply = New System.Windows.Forms.Button
        Me.cmbModes = New System.Windows.Forms.ComboBox
        Me.grpMode0 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.grpMode1 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.grpMode2 = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpMode3 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.grpBias0 = New System.Windows.Forms.GroupBox
        Me.SkimMode0 = New TicControlLibrary.VoltageTracker
        Me.FidMode0 = New TicControlLibrary.VoltageTracker
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.grpBias1 = New System.Windows.Forms.GroupBox
        Me.SkimMode1 = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner1 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.FidMode1 = New TicControlLibrary.VoltageTracker
        Me.grpBias2 = New System.Windows.Forms.GroupBox
        Me.SkimMode2 = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner2 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.FidMode2 = New TicControlLibrary.VoltageTracker
        Me.grpBias3 = New System.Windows.Forms.GroupBox
        Me.SkimMode3 = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner3 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.FidMode3 = New TicControlLibrary.VoltageTracker
        Me.grpInt3 = New System.Windows.Forms.GroupBox
        Me.rdShort_int_mode_3 = New System.Windows.Forms.RadioButton
        Me.rdLong_int_mode_3 = New System.Windows.Forms.RadioButton
        Me.grpInt2 = New System.Windows.Forms.GroupBox
        Me.rdShort_int_mode_2 = New System.Windows.Forms.RadioButton
        Me.rdLong_int_mode_2 = New System.Windows.Forms.RadioButton
        Me.grpInt1 = New System.Windows.Forms.GroupBox
        Me.rdShort_int_mode_1 = New System.Windows.Forms.RadioButton
        Me.rdLong_int_mode_1 = New System.Windows.Forms.RadioButton
        Me.grpInt0 = New System.Windows.Forms.GroupBox
        Me.rdShort_int_mode_0 = New System.Windows.Forms.RadioButton
        Me.rdLong_int_mode_0 = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chSensitivity_mode_auto = New System.Windows.Forms.CheckBox
        Me.chDspPolling = New System.Windows.Forms.CheckBox
        Me.chDspReset = New System.Windows.Forms.CheckBox
        Me.btnModesSensitivity = New System.Windows.Forms.Button
        Me.pixelContextMenu = New System.Windows.Forms.ContextMenu
        Me.mnuGoTo = New System.Windows.Forms.MenuItem
        Me.mnuRestore = New System.Windows.Forms.MenuItem
        Me.timerCursor = New System.Windows.Forms.Timer(Me.components)
        Me.btnSave = New System.Windows.Forms.Button
        Me.BalloonToolTip = New Balloon.NET.Hooks.WindowsHook(Me.components)
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mItemOpenFile = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mItemSaveFile = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mItemRefresh = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mItmEnableLog = New System.Windows.Forms.MenuItem
        Me.mItmLog = New System.Windows.Forms.MenuItem
        Me.timerRTC = New System.Windows.Forms.Timer(Me.components)
        Me.imgFlags = New System.Windows.Forms.ImageList(Me.components)
        Me.engineeringTab.SuspendLayout()
        Me.tabCalibration.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.grpChangeMode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpDynamicCal.SuspendLayout()
        CType(Me.numDynCalRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDynCalRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDynCalRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDynCalRate4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHisto.SuspendLayout()
        Me.grpCalVolts.SuspendLayout()
        Me.grpInt.SuspendLayout()
        Me.grpFactCal.SuspendLayout()
        CType(Me.numCalibColdTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCalibHotTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDSP.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.numMinDynamicRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEqualisationThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.numSaturatedPixelB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSaturatedPixelA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.numZoneSizeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numZoneSizeA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numHistogramRangeHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHistogramRangeLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        CType(Me.numSpatialFilterMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTemporalFilterMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGammaFilterMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.numMode0_Upper_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode1_Upper_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_Upper_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_Return_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode0_Return_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode1_Return_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numCentreArea_indication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpotArea_indication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numTempColWord0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTempColWord2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTempColWord3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTempColWord1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDisplaySettings.SuspendLayout()
        Me.grpCameraLanguage.SuspendLayout()
        Me.grpAuthorisation.SuspendLayout()
        Me.grpShowOnCameraDisplay.SuspendLayout()
        Me.grpTempUnits.SuspendLayout()
        Me.grpScreenColourSettings.SuspendLayout()
        CType(Me.numUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPixel.SuspendLayout()
        CType(Me.deadPixDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEdit.SuspendLayout()
        CType(Me.numCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMoveCursor.SuspendLayout()
        Me.grpPixCorrection.SuspendLayout()
        CType(Me.killPixDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNetwork.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numIPaddress_byte3_LSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIPaddress_byte2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIPaddress_byte1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIPaddress_byte0_MSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte5_LSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMACaddress_byte0_MSB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        Me.tabSystem.SuspendLayout()
        Me.grpbox.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        Me.tabTimeDate.SuspendLayout()
        Me.grpDateTime.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        CType(Me.numHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox40.SuspendLayout()
        CType(Me.numMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox41.SuspendLayout()
        CType(Me.numSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTemp.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.numHeatsink_too_hot_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPeltier_too_hot_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCurrentTemps.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.numHumidityWarningThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHumidityResetThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMode.SuspendLayout()
        Me.grpModes.SuspendLayout()
        Me.grpMode0.SuspendLayout()
        Me.grpMode1.SuspendLayout()
        Me.grpMode2.SuspendLayout()
        Me.grpMode3.SuspendLayout()
        Me.grpBias0.SuspendLayout()
        Me.grpBias1.SuspendLayout()
        Me.SkimMode1.SuspendLayout()
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBias2.SuspendLayout()
        Me.SkimMode2.SuspendLayout()
        CType(Me.VoltageSpinner2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBias3.SuspendLayout()
        Me.SkimMode3.SuspendLayout()
        CType(Me.VoltageSpinner3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInt3.SuspendLayout()
        Me.grpInt2.SuspendLayout()
        Me.grpInt1.SuspendLayout()
        Me.grpInt0.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'engineeringTab
        '
        Me.engineeringTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.engineeringTab.Controls.Add(Me.tabCalibration)
        Me.engineeringTab.Controls.Add(Me.tabDSP)
        Me.engineeringTab.Controls.Add(Me.tabDisplaySettings)
        Me.engineeringTab.Controls.Add(Me.tabPixel)
        Me.engineeringTab.Controls.Add(Me.tabNetwork)
        Me.engineeringTab.Controls.Add(Me.tabSystem)
        Me.engineeringTab.Controls.Add(Me.tabTimeDate)
        Me.engineeringTab.Controls.Add(Me.tabTemp)
        Me.engineeringTab.Controls.Add(Me.tabMode)
        Me.engineeringTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.engineeringTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.engineeringTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.engineeringTab.Location = New System.Drawing.Point(0, 0)
        Me.engineeringTab.Name = "engineeringTab"
        Me.engineeringTab.SelectedIndex = 0
        Me.engineeringTab.Size = New System.Drawing.Size(758, 491)
        Me.engineeringTab.TabIndex = 0
        '
        'tabCalibration
        '
        Me.tabCalibration.BackColor = System.Drawing.Color.White
        Me.tabCalibration.Controls.Add(Me.GroupBox13)
        Me.tabCalibration.Controls.Add(Me.grpChangeMode)
        Me.tabCalibration.Controls.Add(Me.lblCalib)
        Me.tabCalibration.Controls.Add(Me.GroupBox1)
        Me.tabCalibration.Controls.Add(Me.grpDynamicCal)
        Me.tabCalibration.Controls.Add(Me.grpHisto)
        Me.tabCalibration.Controls.Add(Me.grpCalVolts)
        Me.tabCalibration.Controls.Add(Me.grpFactCal)
        Me.tabCalibration.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tabCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCalibration.Location = New System.Drawing.Point(4, 27)
        Me.tabCalibration.Name = "tabCalibration"
        Me.tabCalibration.Size = New System.Drawing.Size(750, 460)
        Me.tabCalibration.TabIndex = 0
        Me.tabCalibration.Text = "Calibration"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.radbtnShutterMotorPiezo)
        Me.GroupBox13.Controls.Add(Me.radbtnShutterMotorSolenoid)
        Me.GroupBox13.Controls.Add(Me.btnPiezoMotorControl)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(344, 24)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(136, 224)
        Me.GroupBox13.TabIndex = 66
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Shutter Motor"
        '
        'radbtnShutterMotorPiezo
        '
        Me.radbtnShutterMotorPiezo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnShutterMotorPiezo.Location = New System.Drawing.Point(24, 48)
        Me.radbtnShutterMotorPiezo.Name = "radbtnShutterMotorPiezo"
        Me.radbtnShutterMotorPiezo.Size = New System.Drawing.Size(64, 24)
        Me.radbtnShutterMotorPiezo.TabIndex = 70
        Me.radbtnShutterMotorPiezo.Text = "Piezo"
        '
        'radbtnShutterMotorSolenoid
        '
        Me.radbtnShutterMotorSolenoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnShutterMotorSolenoid.Location = New System.Drawing.Point(24, 24)
        Me.radbtnShutterMotorSolenoid.Name = "radbtnShutterMotorSolenoid"
        Me.radbtnShutterMotorSolenoid.Size = New System.Drawing.Size(72, 24)
        Me.radbtnShutterMotorSolenoid.TabIndex = 69
        Me.radbtnShutterMotorSolenoid.Text = "Solenoid"
        '
        'btnPiezoMotorControl
        '
        Me.btnPiezoMotorControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPiezoMotorControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPiezoMotorControl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPiezoMotorControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPiezoMotorControl.Location = New System.Drawing.Point(8, 96)
        Me.btnPiezoMotorControl.Name = "btnPiezoMotorControl"
        Me.btnPiezoMotorControl.Size = New System.Drawing.Size(112, 120)
        Me.btnPiezoMotorControl.TabIndex = 67
        Me.btnPiezoMotorControl.Text = "Temporarily apply to Camera"
        '
        'grpChangeMode
        '
        Me.grpChangeMode.Controls.Add(Me.btnChangeMode)
        Me.grpChangeMode.Controls.Add(Me.cmbModeChange)
        Me.grpChangeMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChangeMode.Location = New System.Drawing.Point(8, 200)
        Me.grpChangeMode.Name = "grpChangeMode"
        Me.grpChangeMode.Size = New System.Drawing.Size(328, 48)
        Me.grpChangeMode.TabIndex = 60
        Me.grpChangeMode.TabStop = False
        Me.grpChangeMode.Text = "Change Mode"
        '
        'btnChangeMode
        '
        Me.btnChangeMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnChangeMode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChangeMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChangeMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeMode.Location = New System.Drawing.Point(176, 16)
        Me.btnChangeMode.Name = "btnChangeMode"
        Me.btnChangeMode.Size = New System.Drawing.Size(128, 24)
        Me.btnChangeMode.TabIndex = 35
        Me.btnChangeMode.Text = "Temporarily Apply"
        '
        'cmbModeChange
        '
        Me.cmbModeChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModeChange.Location = New System.Drawing.Point(8, 16)
        Me.cmbModeChange.Name = "cmbModeChange"
        Me.cmbModeChange.Size = New System.Drawing.Size(112, 23)
        Me.cmbModeChange.TabIndex = 27
        '
        'lblCalib
        '
        Me.lblCalib.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalib.ForeColor = System.Drawing.Color.Red
        Me.lblCalib.Location = New System.Drawing.Point(40, 0)
        Me.lblCalib.Name = "lblCalib"
        Me.lblCalib.Size = New System.Drawing.Size(696, 23)
        Me.lblCalib.TabIndex = 59
        Me.lblCalib.Text = "Disable Auto-Sensitivity Mode to use the Factory Cal. and Mode Specific Settings"
        Me.lblCalib.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCalAutoSense)
        Me.GroupBox1.Controls.Add(Me.chFactAutoMode)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 48)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auto-Sensitivity Mode"
        '
        'btnCalAutoSense
        '
        Me.btnCalAutoSense.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCalAutoSense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalAutoSense.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalAutoSense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalAutoSense.Location = New System.Drawing.Point(184, 8)
        Me.btnCalAutoSense.Name = "btnCalAutoSense"
        Me.btnCalAutoSense.Size = New System.Drawing.Size(96, 32)
        Me.btnCalAutoSense.TabIndex = 58
        Me.btnCalAutoSense.Text = "Temporarily apply to Camera"
        '
        'chFactAutoMode
        '
        Me.chFactAutoMode.BackColor = System.Drawing.Color.White
        Me.chFactAutoMode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chFactAutoMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chFactAutoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chFactAutoMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chFactAutoMode.Location = New System.Drawing.Point(24, 16)
        Me.chFactAutoMode.Name = "chFactAutoMode"
        Me.chFactAutoMode.Size = New System.Drawing.Size(80, 24)
        Me.chFactAutoMode.TabIndex = 20
        Me.chFactAutoMode.Text = "Enable"
        '
        'grpDynamicCal
        '
        Me.grpDynamicCal.Controls.Add(Me.btnUpdateDynCalRate)
        Me.grpDynamicCal.Controls.Add(Me.numDynCalRate1)
        Me.grpDynamicCal.Controls.Add(Me.btnDynamicCal)
        Me.grpDynamicCal.Controls.Add(Me.Label1)
        Me.grpDynamicCal.Controls.Add(Me.Label54)
        Me.grpDynamicCal.Controls.Add(Me.Label55)
        Me.grpDynamicCal.Controls.Add(Me.Label56)
        Me.grpDynamicCal.Controls.Add(Me.numDynCalRate2)
        Me.grpDynamicCal.Controls.Add(Me.numDynCalRate3)
        Me.grpDynamicCal.Controls.Add(Me.numDynCalRate4)
        Me.grpDynamicCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDynamicCal.Location = New System.Drawing.Point(488, 24)
        Me.grpDynamicCal.Name = "grpDynamicCal"
        Me.grpDynamicCal.Size = New System.Drawing.Size(256, 224)
        Me.grpDynamicCal.TabIndex = 1
        Me.grpDynamicCal.TabStop = False
        Me.grpDynamicCal.Text = "Dynamic Calibration (Rate in Seconds)"
        '
        'btnUpdateDynCalRate
        '
        Me.btnUpdateDynCalRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUpdateDynCalRate.BalloonContent = Nothing
        Me.btnUpdateDynCalRate.BalloonTitle = Nothing
        Me.btnUpdateDynCalRate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdateDynCalRate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpdateDynCalRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateDynCalRate.Location = New System.Drawing.Point(16, 96)
        Me.btnUpdateDynCalRate.Name = "btnUpdateDynCalRate"
        Me.btnUpdateDynCalRate.Size = New System.Drawing.Size(96, 120)
        Me.btnUpdateDynCalRate.TabIndex = 12
        Me.btnUpdateDynCalRate.Text = "Temporarily apply to Camera"
        '
        'numDynCalRate1
        '
        Me.numDynCalRate1.BackColor = System.Drawing.SystemColors.Info
        Me.numDynCalRate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDynCalRate1.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numDynCalRate1.Location = New System.Drawing.Point(64, 24)
        Me.numDynCalRate1.LowerLimit = 0
        Me.numDynCalRate1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numDynCalRate1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numDynCalRate1.Name = "numDynCalRate1"
        Me.numDynCalRate1.Size = New System.Drawing.Size(56, 21)
        Me.numDynCalRate1.TabIndex = 11
        Me.numDynCalRate1.Units = Nothing
        Me.numDynCalRate1.UpperLimit = 0
        '
        'btnDynamicCal
        '
        Me.btnDynamicCal.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDynamicCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDynamicCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDynamicCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDynamicCal.Location = New System.Drawing.Point(144, 96)
        Me.btnDynamicCal.Name = "btnDynamicCal"
        Me.btnDynamicCal.Size = New System.Drawing.Size(96, 120)
        Me.btnDynamicCal.TabIndex = 10
        Me.btnDynamicCal.Text = "Start Dynamic Calibration"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Rate 1"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 56)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 16)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Rate 2"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(144, 24)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 16)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "Rate 3"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(144, 56)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 16)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Rate 4"
        '
        'numDynCalRate2
        '
        Me.numDynCalRate2.BackColor = System.Drawing.SystemColors.Info
        Me.numDynCalRate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDynCalRate2.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numDynCalRate2.Location = New System.Drawing.Point(64, 56)
        Me.numDynCalRate2.LowerLimit = 0
        Me.numDynCalRate2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numDynCalRate2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numDynCalRate2.Name = "numDynCalRate2"
        Me.numDynCalRate2.Size = New System.Drawing.Size(56, 21)
        Me.numDynCalRate2.TabIndex = 11
        Me.numDynCalRate2.Units = Nothing
        Me.numDynCalRate2.UpperLimit = 0
        '
        'numDynCalRate3
        '
        Me.numDynCalRate3.BackColor = System.Drawing.SystemColors.Info
        Me.numDynCalRate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDynCalRate3.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numDynCalRate3.Location = New System.Drawing.Point(192, 24)
        Me.numDynCalRate3.LowerLimit = 0
        Me.numDynCalRate3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numDynCalRate3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numDynCalRate3.Name = "numDynCalRate3"
        Me.numDynCalRate3.Size = New System.Drawing.Size(56, 21)
        Me.numDynCalRate3.TabIndex = 11
        Me.numDynCalRate3.Units = Nothing
        Me.numDynCalRate3.UpperLimit = 0
        '
        'numDynCalRate4
        '
        Me.numDynCalRate4.BackColor = System.Drawing.SystemColors.Info
        Me.numDynCalRate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDynCalRate4.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numDynCalRate4.Location = New System.Drawing.Point(192, 56)
        Me.numDynCalRate4.LowerLimit = 0
        Me.numDynCalRate4.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
End Namespace
