Namespace TIC
Public Class frmProductionStartingValuesTest

    Dim numPeltier_too_hot_temp As Integer
    Dim numHeatsink_too_hot_temp As Integer
    Dim chPeltier_on As Boolean
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Dim test As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' *****************************************************************************
    ' Control Name:  frmStartingValues
    '
    ' Purpose: this form is used to select the default values of the cal voltage
    '          bias levels and temperature control data
    '
    ' Called By: main form menu item: File=>Settings=>Starting Values 
    '
    ' Calls: iniUlis_30deg_refSpinner, readCalibrationSettings and readTemperatureSettings
    '
    ' Calling Parameters: None
    '
    ' Written: 12/9/04
    '
    Private Sub frmStartingValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim statusreport As New ArrayList
        Dim testCam As New frmProductionTicBuildType
        

        numVfid.FIDIni()
        numVSkimming.SkimIni()

        numVfid.ConversionType = New Utilities.Conversion.Fid
        numVSkimming.ConversionType = New Utilities.Conversion.Skimming

        iniUlis_30deg_refSpinner()

        ' Set before the serial number is read from the camera, so doValidate can flag a value of
        ' 0 as out of range.
        numSerialNum.UpperLimit = 65535
        numSerialNum.LowerLimit = 1

        Try
            Cursor.Current = Cursors.WaitCursor
            'This call won't work with the current mode as it also uses the sendModeCmd method and this method protects against calling it
            'within 250 ms and since the start up buuld type function is called with this becoming a problem....
            TicCmdObj.restoreHardCodedDefaults()

            ' Remove the menu items which are not allowed to users and then 
            ' restore the files with the default values ( P-7130 using the camera, changes for Residual file might by P7225 )

            Dim newCameraDefaults As New UpdateCameraDefaults
            newCameraDefaults.defaults()

            ' We need to restore defaults if the guest mode was authorized .. So, call the method by first opening that
            ' that setting by the file copy...

            ' Switching off the Zoom and other features for both modes.
            If ((Utilities.TicBuild.Config.model = "P7130") Or (Utilities.TicBuild.Config.model = "P7109") _
            Or (Utilities.TicBuild.Config.model = "P7225") Or (Utilities.TicBuild.Config.model = "P7250")) Then

                Dim Misc As ArrayList
                Dim displaySettingsDefault As DisplaySettings

                ' First for operator Mode.
                displaySettingsDefault = TicCmdObj.getDisplaySettings(False)
                ' The three authorisations are captured before restoreDisplayDefaults, because the
                ' restore would overwrite them; they are reapplied once the defaults are in place.
                Dim scrollAuth As Boolean, MenuAuth As Boolean, DemoAuth As Boolean
                scrollAuth = displaySettingsDefault.ZoomImageScrollAuthorisation
                MenuAuth = displaySettingsDefault.ButtonMenuAuthorisation
                DemoAuth = displaySettingsDefault.DEMOMODEAuthorisation

                ' Now restore all the settings to Default and then the control after the factory settings ( but NOT the Zoom 4...!!! )
                TicCmdObj.restoreDisplayDefaults(False)

                ' Re-read after the restore so every other display field carries its default value
                ' and only the three authorisations keep their earlier state.
                displaySettingsDefault = TicCmdObj.getDisplaySettings(False)
                displaySettingsDefault.ZoomImageScrollAuthorisation = scrollAuth
                displaySettingsDefault.ButtonMenuAuthorisation = MenuAuth
                displaySettingsDefault.DEMOMODEAuthorisation = DemoAuth

                Misc = displaySettingsDefault.compile
                ' Set back to the onboard display.....
                TicCmdObj.setDisplaySettings(False, Misc)

                ' Then for Service Mode.
                displaySettingsDefault = TicCmdObj.getDisplaySettings(True)


                scrollAuth = displaySettingsDefault.ZoomImageScrollAuthorisation
                MenuAuth = displaySettingsDefault.ButtonMenuAuthorisation
                DemoAuth = displaySettingsDefault.DEMOMODEAuthorisation

                ' Now restore all the settings to Default and then the control after the factory settings ( but NOT the Zoom 4...!!! )
                TicCmdObj.restoreDisplayDefaults(True)

                displaySettingsDefault = TicCmdObj.getDisplaySettings(True)
                displaySettingsDefault.ZoomImageScrollAuthorisation = scrollAuth
                displaySettingsDefault.ButtonMenuAuthorisation = MenuAuth
                displaySettingsDefault.DEMOMODEAuthorisation = DemoAuth

                Misc = displaySettingsDefault.compile
                ' Set back to the onboard display.....
                TicCmdObj.setDisplaySettings(True, Misc)

            End If

            ' Only these two models get the display config file loaded and then ZoomX4 forced off,
            ' in service mode first and then operator mode.
            If ((Utilities.TicBuild.Config.model = "P7225") Or (Utilities.TicBuild.Config.model = "P7250")) Then
                ' Set back the zoom features .....


                ' Keep the Zoom features for Customer ....We need this because we want the ZOOM FEature to work for Onboard display .....
                testCam.loadDisplaySettingConfigFile()

                Dim Misc As ArrayList
                Dim displaySettingsDefault As DisplaySettings
                displaySettingsDefault = TicCmdObj.getDisplaySettings(True)
                displaySettingsDefault.ZoomX4 = False
                Misc = displaySettingsDefault.compile
                ' Set back to the onboard display.....
                TicCmdObj.setDisplaySettings(True, Misc)


                Dim Misc_Operator As ArrayList
                Dim displaySettingsDefault_Operator As DisplaySettings
                displaySettingsDefault_Operator = TicCmdObj.getDisplaySettings(False)
                displaySettingsDefault_Operator.ZoomX4 = False
                Misc_Operator = displaySettingsDefault_Operator.compile
                ' Set back to the onboard display.....
                TicCmdObj.setDisplaySettings(False, Misc_Operator)

            End If

            ' set status report parameter
            ' Implemented for the Sticky shutter problem, Changes for the the adding the Sticky shutter solution
            TicCmdObj.iniStatusReportDefault(True)
            statusreport = TicCmdObj.getStatusReport()

            ' The serial number is the unsigned word in status report items 12 and 13, so it can
            ' range from 0 to 65535; the spinner limits of 1 to 65535 match that word.
            numSerialNum.Value = Utilities.Conversion.DataType.unsignedWordToInt(statusreport.Item(12), statusreport.Item(13))

            Dim newProductionDefaults As New UpdateProductionDefaults
            newProductionDefaults.updateSetStartingValuesDefault()

            newProductionDefaults.updateDSPparameters()

            readCalibrationSettings()    '  populates controls
            readTemperatureSettings()

            Refresh()

            ' Validates the serial number just loaded from the camera, so an out-of-range value
            ' shows its error state before Save is pressed.
            numSerialNum.doValidate()

            Cursor.Current = Cursors.Default

            ' A successful load reports the build verdict as the test result; if load fails, the
            ' result is set to False instead.
            If testCam.ticBuildVerdict = False Then
                test = False
            Else
                test = True
            End If

        Catch puke As ValmeRixException

            Cursor.Current = Cursors.Default
            MsgBox(puke.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            test = False
            ' Closing from Load after a camera error leaves testResult False for the caller.
            Me.Close()
        End Try

    End Sub


    ' *****************************************************************************
    ' Control Name:  iniUlis_30deg_refSpinner
    '
    ' Purpose: sets the voltagespinner specific parameters for the Ulis_30deg_ref_val spinner
    '
    ' Called By: Me.Load
    '
    ' Calls: nothing
    '
    ' Calling Parameters: None
    '
    ' Written: 2/11/2005
    '
    Private Sub iniUlis_30deg_refSpinner()
        numUlis_30deg_ref_val.ConversionType = New Utilities.Conversion.UlisRefPoint

        ' Limits are given in millivolts, 1535 to 2077, a span of 542 mV; ticks and small steps
        ' are 100 mV and large steps are 200 mV.
        numUlis_30deg_ref_val.MilliVoltsMax = "2077"
        numUlis_30deg_ref_val.MilliVoltsMin = "1535"

        numUlis_30deg_ref_val.TrackBarTickFrequency = 100
        numUlis_30deg_ref_val.TrackBarSmallChange = 100
        numUlis_30deg_ref_val.TrackBarLargeChange = 200
    End Sub

    ' *****************************************************************************
    ' Control Name:  readCalibrationSettings
    '
    ' Purpose: gets the Vfid, Vskimming from the ModeParameters and populates
    '          the controls on the form
    '
    ' Called By: Me.Load, btnSave_Click()
    '
    ' Calls: TicCmdObj.setCameraMode() and ModeParameters.refresh()
    '
    ' Calling Parameters: None
    '
    ' Written: 12/9/04
    '
    Private Sub readCalibrationSettings()

        Dim calibrationSettings As ModeParameters = New ModeParameters()

        ' The camera is put into Mode0 before refresh, so CurrentMode in the group title is the
        ' mode just set and the mode0 voltages are the ones in force.
        TicCmdObj.setCameraMode(Utilities.Mode.CameraMode.Mode0)

        calibrationSettings.refresh()

        grpCalVolts.Text = "Mode " + calibrationSettings.CurrentMode.ToString() + " Specific Settings"
        ' update form controls
        numVfid.Counts = calibrationSettings.Vfid_mode0
        numVSkimming.Counts = calibrationSettings.Vskimming_mode0

    End Sub

    ' *****************************************************************************
    ' Control Name:  readTemperatureSettings
    '
    ' Purpose: gets the ulis_30deg_ref (camera status report and peltier bias and adjusts
    '           the form controls
    '
    ' Called By: Me.Load, btnSave_Click()
    '
    ' Calls: TemperatureParameters.refresh()
    '
    ' Calling Parameters: None
    '
    ' Written: 14/9/04
    '
    Private Sub readTemperatureSettings()

        Dim temperatureSettings As TemperatureParameters = New TemperatureParameters()

        temperatureSettings.refresh()

        ' update form controls
        numUlis_30deg_ref_val.Counts = temperatureSettings.Ulis_30deg_ref_val

        numPeltier_too_hot_temp = temperatureSettings.Peltier_too_hot_temp
        numHeatsink_too_hot_temp = temperatureSettings.Heatsink_too_hot_temp
        chPeltier_on = temperatureSettings.Peltier_on

    End Sub

    ' *****************************************************************************
    ' Control Name:  applyCalibVolts
    '
    ' Purpose: send mode specific biases (FID, VSkimming) and temperature
    '           (peltier voltage) to the camera
    '           the current value of the spinner control is sent
    '          save settings onf the back end so that it will be retained next time
    '           the camera is powered up
    '
    ' Called By: btnSave.click
    '
    ' Calls: ticCmdObj.setBiasLevels(fidCounts, skimmingCounts, peltierCounts) and
    '        ticCmdObj.setPeltierController(...)
    '
    ' Calling Parameters: None
    '
    ' Written: 14/9/04
    '
    Private Sub applyCalibVolts()

        Dim calibrationSettings As ModeParameters = New ModeParameters()
        Dim peltierConversion As Utilities.Conversion.Peltier = New Utilities.Conversion.Peltier()

        Dim peltierCounts As Int32
        Dim peltierVolts As Int32

        calibrationSettings.refresh()

        ' The same control feeds two values: its volts converted by the Peltier conversion become
        ' the bias level, and its own counts from UlisRefPoint go to the Peltier controller.
        peltierVolts = numUlis_30deg_ref_val.VoltsValue
        peltierCounts = peltierConversion.calcCounts(peltierVolts)

        ' send biases corresponding to current value of spinner
        TicCmdObj.setBiasLevels(numVfid.Counts, _
                                numVSkimming.Counts, _
                                peltierCounts)

        ' The temperature limits and the on flag are passed back exactly as
        ' readTemperatureSettings read them; this dialog never edits them.
        TicCmdObj.setPeltierController(chPeltier_on, _
                                       numPeltier_too_hot_temp, _
                                       numHeatsink_too_hot_temp, _
                                       numUlis_30deg_ref_val.Counts)

        ' Persists the new biases so they survive a power cycle.
        TicCmdObj.saveCurrentSettings()

    End Sub

    ' *****************************************************************************
    ' Control Name:  applyNetworkSettings
    '
    ' Purpose: generates the mac_address according to the CamNo and DspNo and sets
    '          the readings to the CameraStatus file. 
    '          Sets the mac_address and IP_address to the TicCmdObj
    '          passes these values to the camera to change the "SwitchState" of 
    '          the camera
    '
    '         EXTREMELY USEFUL TO PUT A CAMERA INTO TIC 240 BUFFER MODE
    '
    ' Called By: btnSave.click
    '
    ' Calls: ticCmdObj.setMAC_IP_Address()
    '
    ' Calling Parameters: None
    '
    ' Written: 21/9/04

    Private Sub applyNetworkSettings()

        Dim macAddressValue As New ArrayList
        Dim ipAddressValue As ArrayList = New ArrayList()
        Dim dsp As Byte

        Dim settings As DSPParameters = New DSPParameters()

        settings.refresh()

        ' Passed to the MAC generator together with the camera number.
        dsp = 0     ' each camera and DSP number (10..1A) has a unique address

        ' The camera number is chosen by model; any model not listed here, including P7109, gets
        ' 5.
        Dim cameraNumber As Byte
        If Utilities.TicBuild.Config.model = "P7130" Then
            cameraNumber = P7130_MAC_ADDRESS_PRODUCT_ID
        ElseIf Utilities.TicBuild.Config.model = "P7225" Then
            cameraNumber = P7225_MAC_ADDRESS_PRODUCT_ID
        ElseIf Utilities.TicBuild.Config.model = "P7250" Then
            cameraNumber = P7250_MAC_ADDRESS_PRODUCT_ID
        Else
            cameraNumber = P7109_MAC_ADDRESS_PRODUCT_ID
        End If

        ' macAddressValue starts empty and is passed for the generator to fill.
        Utilities.Network.MacAddress.generateMACfromSerialNum(numSerialNum.Value, macAddressValue, dsp, cameraNumber)

        ' The IP address stays unchanged from the DSP parameters, most significant byte first, so
        ' only the MAC depends on the new serial number.
        ipAddressValue.Add(settings.IP_address_byte0_MSB)
        ipAddressValue.Add(settings.IP_address_byte1)
        ipAddressValue.Add(settings.IP_address_byte2)
        ipAddressValue.Add(settings.IP_address_byte3_LSB)

        TicCmdObj.setMAC_IP_Address(macAddressValue, ipAddressValue, False)

    End Sub

    ' *****************************************************************************
    ' Control Name:  btnSave_Click
    '
    ' Purpose: validates the dialog controls, access exclusive resources and then 
    '          calls the apply functions which sends the control values to the camera
    '
    ' Called By: btnSave Control
    '
    ' Calls: ticCmdObj.saveCurrentSettings() and
    '        readCalibrationSettings(), etc
    '
    ' Calling Parameters: None
    '
    ' Written: 12/9/04
    '
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim statusreport As New ArrayList

        ' All four controls are checked before anything is sent, so a value out of range writes
        ' nothing to the camera.
        If numVfid.IsOutofRange Or numVSkimming.IsOutofRange Or numUlis_30deg_ref_val.IsOutofRange Or numSerialNum.IsOutofRange Then
            btnSave.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnSave.BalloonContent = "Change value(s) that are showing error state."
            btnSave.showBalloonHelp()
            Return
        End If

        Try
            Cursor.Current = Cursors.WaitCursor


            ' Bias levels are sent first because readCalibrationSettings has already left the
            ' camera in Mode0.
            applyCalibVolts()    'sends new control values to camera  Mode0,
            '           camera must be in Mode 0 to send bias levels and
            '           blooming is temperature dependent


            ' this will generate a mac_address according to the cam_number and dsp_number
            ' and save it to the CameraSettings file
            applyNetworkSettings()
            ' The spinner limits keep the Decimal between 1 and 65535, so the Int32 conversion
            ' cannot overflow.
            TicCmdObj.setSerialNumber(Convert.ToInt32(numSerialNum.Value))

            ' Setting the user attributes before Actually rebooting everything

            ' Changes made after .. Correct, we are saving the settings after shudown also, May 2010
            ' Issue - The save setting does not save the mode setting after the reboot. 
            TicCmdObj.saveDisplaySettings(True)
            ' Both the service (True) and operator (False) display settings are saved.
            TicCmdObj.saveDisplaySettings(False)

            ' if no errors then save the settings
            ' so that the new ip_address, subnet_mask etc. will be retained

            ' set status report parameter
            TicCmdObj.forceStatusReportUpdate()

            ' all of the above will operate on the back end memory
            TicCmdObj.saveCurrentSettings()

            statusreport = TicCmdObj.getStatusReport()

            ' The serial number is read back from the camera, so the field shows what the camera
            ' stores rather than what was typed.
            numSerialNum.Value = Utilities.Conversion.DataType.unsignedWordToInt(statusreport.Item(12), statusreport.Item(13))

            readCalibrationSettings()    '  populates controls
            readTemperatureSettings()

            Refresh()

            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            ' True only when every camera call above has completed without a ValmeRixException.
            testResult = True

        Catch puke As ValmeRixException

            testResult = False
            Cursor.Current = Cursors.Default
            MsgBox(puke.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Me.Close()
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' The caller reads this after the dialog closes: True after a passed build verdict or a
    ''' completed save, False after Cancel or an error.
    ''' </summary>
    Public Property testResult() As Boolean
        Get
            Return test
        End Get
        Set(ByVal Value As Boolean)
            test = Value
        End Set
    End Property

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        ' Cancel always reports a failed test.
        testResult = False
    End Sub
End Class
End Namespace
