' Drives a production checklist form for a camera sub-assembly. Each button runs one step, either
' through Notify.TicCmdObj commands or a child dialog, and then marks its paired result control
' with Utilities.Test.Pass or Utilities.Test.Fail. Loading the form runs the USB setup path
' without opening the EEPROM dialog. A passing USB setup click enables the other step buttons,
' while the two mode 0 test buttons are enabled only after their own sensor setup shows PASS. A
' sensor pretest captures the mode 0 biases and Peltier set point in fields, and these are written
' back before a normal mode 0 setup or when the form exits.
Namespace TIC
Public Class frmProductionSetupSubAssembly
    Private Const VELLATIX_VID As String = "0x0FD3"
    Private Const VELLATIX_PID As String = "0x0100"

    ''' <summary>
    ''' True only while the Load handler runs runUSBsetup. In that case the EEPROM dialog is skipped
    ''' and no fail mark is shown; the click handler sets it back to False.
    ''' </summary>
    Private runUSBsetup_OnLoad As Boolean
    ''' <summary>
    ''' Set by the first pretest setup click and cleared by restoreCurrentMode0SensorSetting. While
    ''' it is True, the three fields below hold the values to write back.
    ''' </summary>
    Private ulisSensorPretestEnabled As Boolean = False
    ''' <summary>
    ''' Mode 0 values read from ModeParameters when the pretest first runs. They are passed back
    ''' unchanged to setBiasLevels.
    ''' </summary>
    Private currentMode0Vfid As Integer
    Private currentMode0Vskimming As Integer
    Private currentPeltierSetPoint As Integer

    'Create Object to access Enable Language Strings
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", _
                          GetType(gui). _
                          Assembly)
#Region "button handlers"

    ''' <summary>
    ''' Resets the camera's runtime counter after a Yes/No confirmation. It then reads the status
    ''' report back and passes only if the counters really read zero.
    ''' </summary>
    Private Sub btnResetRunTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetRunTime.Click
        Dim result As DialogResult
        Dim counterVal As Integer
        Dim runTimeCount As Integer
        Dim Verdict As Boolean = True
        Dim statusArray As New ArrayList
        ' The result control is hidden first so that a pass or fail from an earlier run is not on
        ' screen while this run is in progress.
        btnResetCntrResult.Visible = False

        result = MessageBox.Show("Reset Run Time Counter", " ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Try
                'Reset the runtime counter
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.resetRuntimeCounter()

                TicMessage.PopupMsgBox("Requested records have been reset.", 1000)

                'Get the status report for the camera and determine the 
                statusArray = Notify.TicCmdObj.getStatusReport()
                ' Entries 11 and 16/17 of the status report are checked. 16 and 17 are combined
                ' into one word, and both values must be 0 to pass. For example, 0 with 0/0
                ' passes, while 0 with 0/1 fails.
                runTimeCount = statusArray(11)
                counterVal = Utilities.Conversion.DataType.unsignedWordToInt(statusArray(16), statusArray(17))
                Cursor.Current = Cursors.Default
                If runTimeCount = 0 And counterVal = 0 Then
                    Verdict = True
                Else
                    Verdict = False
                End If
            Catch exp As ValmeRixException
                Verdict = False
                Cursor.Current = Cursors.Default
                MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        Else
            ' Answering No also marks the step as failed, rather than leaving the result control
            ' hidden.
            Verdict = False
        End If

        If Verdict Then
            Utilities.Test.Pass.passTest(btnResetCntrResult)
        Else
            Utilities.Test.Fail.failTest(btnResetCntrResult)
        End If

    End Sub


    ''' <summary>
    ''' The verdict is read from the report dialog's viewReportVerdict property after the modal
    ''' dialog closes.
    ''' </summary>
    Private Sub btnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReport.Click
        Dim viewRep As New frmProductionViewReportTest
        Dim passFail As Boolean
        btnViewReportResult.Visible = False

        viewRep.ShowDialog()
        passFail = viewRep.viewReportVerdict

        If passFail Then
            Utilities.Test.Pass.passTest(btnViewReportResult)
        Else
            Utilities.Test.Fail.failTest(btnViewReportResult)
        End If
    End Sub


    Private Sub btnUSBsetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUSBTest.Click
        ' A button click clears the on-load flag, so runUSBsetup opens the EEPROM dialog and can
        ' show a fail mark.
        runUSBsetup_OnLoad = False
        runUSBsetup()
    End Sub

    ''' <summary>
    ''' Opens the EEPROM dialog and judges the USB setup by Eeprom.isUSBState. It also compares the
    ''' build model before and after the dialog, and hides earlier results if the model changed.
    ''' </summary>
    Private Sub runUSBsetup()
        Dim ticBuild As String   'holds the HR320 ticbuild type
        Dim frm As New frmEEPROM()    'Used to call the EEPROM form
        Dim Verdict As Boolean = False

        btnUSBsetupResult.Visible = False

        Try
            Cursor.Current = Cursors.WaitCursor
            ' blockGUIRestart is set before the EEPROM dialog opens and is not reset anywhere in
            ' this form.
            Utilities.TicBuild.Config.blockGUIRestart = True
            ' The model is captured before the dialog, so a model changed through the EEPROM
            ' dialog can be detected further down.
            ticBuild = Utilities.TicBuild.Config.model

            If runUSBsetup_OnLoad = False Then
                frm.ShowDialog()
                ' The verdict is read only after the modal EEPROM dialog has closed.
                Verdict = Eeprom.isUSBState()
            Else
                ' On load no USB check is done. The verdict stays False, and the branch below then
                ' shows no fail mark and leaves the buttons in their designer state.
                Verdict = False
            End If
            Cursor.Current = Cursors.Default

        Catch exp As Exception

            Cursor.Current = Cursors.Default

            Verdict = False
            MsgBox("USB Error", MsgBoxStyle.Exclamation, "Error")
        End Try

        ' Disable test buttons if a different build type was detected
        If ticBuild <> Utilities.TicBuild.Config.model Then

            ' Results from earlier steps do not apply to a different model, so they are hidden.
            ' The two mode 0 test buttons are disabled until their sensor setup passes again.
            btnSelectShutterMotorResult.Visible = False
            btnStartingValuesResult.Visible = False
            btnResetCntrResult.Visible = False
            btnViewReportResult.Visible = False
            btnStreamVideoResult.Visible = False

            btnMode0SensorSetupResult.Visible = False
            btnMode0Result.Visible = False
            btnFocusCameraResult.Visible = False

            btnMode0SensorPretestResult.Visible = False
            btnMode0ResultSensorPretest.Visible = False


            btnMode0Test.Enabled = False
            btnMode0TestSenorPretest.Enabled = False
        End If

        If Verdict Then
            ' Only a passing USB setup enables the step buttons; a failure does not disable them
            ' again.
            enableControls(True)
            Utilities.Test.Pass.passTest(btnUSBsetupResult)
        ElseIf runUSBsetup_OnLoad = False Then
            Utilities.Test.Fail.failTest(btnUSBsetupResult)
        End If

    End Sub

    ''' <summary>
    ''' Copies the PC clock into the camera RTC. Returns False when setRTC returns False or a
    ''' ValmeRixException occurs. Other exceptions reach the caller.
    ''' </summary>
    Private Function writeDateTime() As Boolean
        ' This new instance is replaced by the value from readCurrentTime.
        Dim rtc As New Utilities.Time.Rtc

        Try
            Cursor.Current = Cursors.WaitCursor
            'read system time
            rtc = Utilities.Time.PC.readCurrentTime()

            'write it to camera
            If Notify.TicCmdObj.setRTC(rtc) = True Then

                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Updating Camera Time and Date", 1000)
                Return True
            Else
                Cursor.Current = Cursors.Default
                TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
                Return False
            End If
        Catch exp As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox("Failed to set Date and Time", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the starting-values sequence in order: build type dialog, clock sync, mode 0 bias
    ''' write-back, auto sensitivity and dynamic calibration off, save, splash upload, operator
    ''' check, then mode 2 biases. Any failing stage marks the step failed and stops before the
    ''' later stages.
    ''' </summary>
    Private Sub btnSetStartingValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStartingValues.Click
        Dim startingValsTest As New frmProductionStartingValuesTest
        Dim modeParams As New ModeParameters
        Dim ticBuild As New frmProductionTicBuildType

        btnStartingValuesResult.Visible = False
        Me.WindowState = FormWindowState.Minimized 'Minimize this window to see the next popup window

        ticBuild.ShowDialog()
        Me.WindowState = FormWindowState.Normal        'Return this window to normal after the popup window exits


        'Exit if the Ticbuild type was not successful
        If (ticBuild.ticBuildVerdict = False) Then
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
            Exit Sub
        End If

        'Read the global config file to get the display setting
        ticBuild.loadDisplaySettingConfigFile()



        ' The verdict is checked again after loadDisplaySettingConfigFile, so the step stops if
        ' ticBuildVerdict is False at this point.
        If ticBuild.ticBuildVerdict = False Then
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
            Exit Sub
        End If

        ' The clock is synced first, so a failed RTC write stops the step before any bias is
        ' written.
        If Not writeDateTime() Then
            startingValsTest.testResult = False
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
            Exit Sub
        End If

        'Write default biases back to flash
        Try
            ' refresh loads the current mode parameters, and their mode 0 values are written back
            ' unchanged.
            modeParams.refresh()
            'note, usually we set the biases for mode "0" in sfid,
            'then determine approriate biases for mode 2, and then
            'write these to the camera 
            Notify.TicCmdObj.setBiasLevels(modeParams.Vfid_mode0, Convert.ToInt32(modeParams.Vskimming_mode0), Convert.ToInt32(modeParams.Peltier_set_point))
            TicMessage.PopupMsgBox("Writing Back Biases", 1000)

            'Turn Auto Sensitivity off
            Dim buildStatus As TicBuildStatus
            ' The build status is read so the DSP polling and auto-reset flags are passed through
            ' as they are, while only auto sensitivity is turned off.
            buildStatus = Notify.TicCmdObj.getBuildStatus()
            Notify.TicCmdObj.setAutoSensitivity(False, buildStatus.DspPollingActive, buildStatus.DspAutoReset)
            TicMessage.PopupMsgBox("Auto Sensitivity Switched Off", 1000)

            Notify.TicCmdObj.setDynamicCalOn(False)
            TicMessage.PopupMsgBox("Dynamic Calibration Switched Off", 1000)


            ' Saving keeps the bias, auto sensitivity and dynamic calibration changes made above.
            Notify.TicCmdObj.saveCurrentSettings()
            Cursor.Current = Cursors.WaitCursor

        Catch exp As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, "Error")
            startingValsTest.testResult = False
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
            Exit Sub
        End Try

        '********************************************************************
        'send the Splash screen
        '********************************************************************
        TicMessage.PopupMsgBox("Preparing to send Splash...", 1000)
        GuiFactory.getInstance.WindowState = FormWindowState.Normal 'To stay on top the GUI factory form window state must be normal
        Me.TopMost = True 'Stay on top of the progress form so that it can be seen

        ' setSplash shows its own error message. Both branches return the main form to Minimized
        ' and clear TopMost before going on or failing.
        If setSplash() Then
            Me.TopMost = False 'No longer need the display to be TopMost
            GuiFactory.getInstance.WindowState = FormWindowState.Minimized 'Change back window state so that main GUI form is not affected
        Else
            GuiFactory.getInstance.WindowState = FormWindowState.Minimized
            Me.TopMost = False  'No longer need the display to be TopMost
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
            Exit Sub
        End If

        btnStartingValuesResult.Visible = False
        'Prompt the user to Ensure Graphics and Time and Date Present
        'and the clock is ticking
        startingValsTest.ShowDialog()

        '********************************************************************
        'Set the camera to 9 Hz Mode
        '********************************************************************
        If startingValsTest.testResult = True Then
            Try
                Cursor.Current = Cursors.WaitCursor

                ' Mode 2 is selected before the bias write, so the values below go to mode 2. The
                ' camera is then returned to mode 0 before the settings are saved.
                Notify.TicCmdObj.setCameraMode(2)
                TicMessage.PopupMsgBox("Set Mode = 2", 1000)


                'Write Mode 2 Modes to Flash
                modeParams.refresh()
                ' Vfid and Vskimming for mode 2 are fixed constants here; only the Peltier set
                ' point comes from the refreshed parameters.
                Notify.TicCmdObj.setBiasLevels(4096, Convert.ToInt32(6926), Convert.ToInt32(modeParams.Peltier_set_point))
                TicMessage.PopupMsgBox("Writing Back Biases for Mode 2", 1000)

                Notify.TicCmdObj.setCameraMode(0)
                TicMessage.PopupMsgBox("Set Mode = 0", 1000)


                Notify.TicCmdObj.saveCurrentSettings()

                Cursor.Current = Cursors.Default

                Utilities.Test.Pass.passTest(btnStartingValuesResult)

            Catch exp As Exception
                ' Any exception in the mode 2 stage fails the step. The mode the camera is left in
                ' then depends on where the exception happened.
                Utilities.Test.Fail.failTest(btnStartingValuesResult)
            End Try
        Else
            ' If the operator rejects the graphics and clock check in the starting-values dialog,
            ' the step fails and mode 2 is not written.
            Utilities.Test.Fail.failTest(btnStartingValuesResult)
        End If

    End Sub
    ''' <summary>
    ''' Turns streaming on, shows the video, and asks the operator to confirm the on-screen
    ''' graphics. If streaming cannot be started, no video or prompt is shown and the step fails.
    ''' </summary>
    Private Sub btnStreamVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStreamVideo.Click
        Dim streamVideo As New VideoPlayer
        Dim streamFlag As Boolean
        Dim result As DialogResult

        btnStreamVideoResult.Visible = False

        streamFlag = streaming(True) 'turn streaming on

        If streamFlag = True Then
            streamVideo.launch() 'if streaming is on then display the video

            ' For the two models named in the condition, the checklist also asks for the time,
            ' date and ticking clock. Other models are asked about graphics only.
            If Utilities.TicBuild.Config.model = "P7130" Or Utilities.TicBuild.Config.model = "P7109" Then
                result = MessageBox.Show("1. Ensure ALL graphics present" & Chr(13) & Chr(10) & "2. Ensure Time & Date correct" & Chr(13) & Chr(10) & "3. Ensure Clock ticking", "Graphics Check", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Else
                result = MessageBox.Show("1. Ensure ALL graphics present", "Graphics Check", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If

            ' No is the default button, so the step passes only on an explicit Yes. Streaming is
            ' left on afterwards; btnExit turns it off.
            If result = DialogResult.Yes Then
                streamFlag = True
            Else
                streamFlag = False
            End If
        End If

        If streamFlag = True Then
            Utilities.Test.Pass.passTest(btnStreamVideoResult)
        Else
            Utilities.Test.Fail.failTest(btnStreamVideoResult)
        End If

    End Sub

    ''' <summary>
    ''' Closes the form. When the camera is connected, it first checks the mode 0 fid value on some
    ''' models, turns streaming off and dynamic calibration on, restores the pretest biases if
    ''' needed, and saves the settings.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim msg As String
        Dim result As MsgBoxResult
        Dim modeParam As ModeParameters
        Dim frmError As frmSCfidSettingError
        Dim bUSB As Boolean

        ' With no camera, nothing is sent. The form closes only if the operator presses OK.
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            msg = "Camera disconnected: exit anyway (without saving)?"
            result = MsgBox(msg, MsgBoxStyle.OKCancel Or MsgBoxStyle.Exclamation)

            If result = MsgBoxResult.Ok Then
                Me.Close() 'OK was pressed so exit without saving
            End If
        Else
            'make sure the SFID value is correct by getting the value readback from mode 0 in eeprom
            bUSB = Eeprom.isUSBState()
            ' The fid value is checked only in USB state and only for the two models in the
            ' condition.
            If bUSB = True And (Utilities.TicBuild.Config.model = "P7225" Or Utilities.TicBuild.Config.model = "P7250") Then
                modeParam = New ModeParameters()
                modeParam.refresh()

                'Was the read back SFID EEPROM value correct?
                If modeParam.Vfid_mode0 <> UpdateCameraDefaults.SC_MODE0_FID Then
                    ' A read-back value that differs from UpdateCameraDefaults.SC_MODE0_FID opens
                    ' the error form. A Retry there leaves this form open without saving.
                    frmError = New frmSCfidSettingError
                    frmError.ShowDialog()

                    'The exit button was pressed so we need to clean up here and simply return
                    If frmError.Retry = True Then
                        modeParam = Nothing
                        frmError = Nothing
                        Exit Sub
                    End If

                    frmError = Nothing
                End If
                modeParam = Nothing
            End If

            ' The return value is ignored, so a streaming error does not stop the exit.
            streaming(False)

            ' The code from here to Close is not inside a Try. An exception thrown here leaves the
            ' handler before the form closes.
            Notify.TicCmdObj.setDynamicCalOn(True)
            TicMessage.PopupMsgBox("Dynamic Calibration Switched On", 1000)

            ' After a pretest the captured biases are written back before the current settings
            ' are saved.
            If ulisSensorPretestEnabled Then
                restoreCurrentMode0SensorSetting()
            End If
            Notify.TicCmdObj.saveCurrentSettings()

            Me.Close()
        End If

    End Sub
#End Region

#Region "miscellous function"

    ''' <summary>
    ''' Loads and checks the custom and default splash bitmaps for the current model, then sends the
    ''' custom one (if any) before the default. It returns True only after the default splash has
    ''' been sent.
    ''' </summary>
    Private Function setSplash() As Boolean
        Dim frmSplash As New frmCameraSplash
        Dim defaultSplash As Image
        Dim customSplash As Image
        Dim customSplashPath As String

        customSplashPath = Utilities.TicBuild.Config.customSplashScreenPath

        Try
            'See if a custom splash file exists
            If Utilities.TicBuild.Config.model <> "P7130CUSTOM" Then
                ' For every model except the custom one, CustomSplash.bmp under the working
                ' directory must load. If the file is missing, an exception is thrown, which the
                ' Catch below turns into False.
                customSplash = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "CustomSplash.bmp"))
            Else
                ' The custom model uses the configured path. Without a configured path, only the
                ' default splash is sent.
                If Utilities.TicBuild.Config.customSplashScreenPath <> "" Then
                    customSplash = Image.FromFile(Utilities.TicBuild.Config.customSplashScreenPath)
                Else
                    customSplash = Nothing  'There is not a custom splash screen so clear this variable
                End If
            End If

            'get the default splash screenbased on the model of the camera
            If (Utilities.TicBuild.Config.model = "P7130") Or (Utilities.TicBuild.Config.model = "P7130CUSTOM") Then
                defaultSplash = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "DefaultSplash_HR320.bmp"))
            ElseIf (Utilities.TicBuild.Config.model = "P7225") Or (Utilities.TicBuild.Config.model = "P7250") Then
                defaultSplash = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "DefaultSplash_SC.bmp"))
            ElseIf Utilities.TicBuild.Config.model = "P7109" Then
                defaultSplash = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "DefaultSplash_HR320_9Hz.bmp"))
            Else
                ' Models not listed above use CustomSplash.bmp as their default splash as well.
                defaultSplash = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "CustomSplash.bmp"))
            End If


            'Validate inputed files
            'check that the files are at least the correct size
            If Not (customSplash Is Nothing) Then
                ' Each image must be exactly 320 by 240. For example, a 320 by 256 image is
                ' rejected before anything is sent.
                If customSplash.Size.Width <> 320 Or customSplash.Size.Height <> 240 Then
                    MsgBox("Custom Splash Incorrect Size", MsgBoxStyle.Information)
                    Return False
                End If
            End If

            'check that the files are at least the correct size
            If defaultSplash.Size.Width <> 320 Or defaultSplash.Size.Height <> 240 Then
                MsgBox("Default Splash Incorrect Size", MsgBoxStyle.Information)
                Return False
            End If
        Catch exp As Exception
            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return False
        End Try


        'Send out the custom splashscreen first
        If Not (customSplash Is Nothing) Then
            ' The custom splash is sent first. If it fails, the method returns False and the
            ' default splash is never sent.
            TicMessage.PopupMsgBox("Attempting to send Custom Splash Please Wait...", 2000)
            frmSplash.SplashImage = customSplash
            Try
                ' The send-menu handler is called directly with Nothing arguments. It uses the
                ' image set in SplashImage just above.
                frmSplash.mItmCustomSend_Click(Nothing, Nothing)
                TicMessage.PopupMsgBox("Custom Splash Sent", 1000)
                ' The progress bar and info text on the main form are cleared after both success
                ' and failure.
                GuiFactory.getInstance.getProgressBar().Visible = False
                GuiFactory.getInstance.getProgInfoBar.Text = ""
                GuiFactory.getInstance.Refresh()
            Catch exp As ValmeRixException

                Cursor.Current = Cursors.Default

                MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                GuiFactory.getInstance.getProgressBar().Visible = False
                GuiFactory.getInstance.getProgInfoBar.Text = ""
                GuiFactory.getInstance.Refresh()
                Return False
            End Try
        End If

        'Send out the default splash screen
        'Dont use the button handler because it will remove the green check mark after it is selected.
        TicMessage.PopupMsgBox("Attempting to send Default Splash Please Wait...", 2000)
        frmSplash.SplashImage = defaultSplash
        Try
            frmSplash.mItmDefaultSend_Click(Nothing, Nothing)

            TicMessage.PopupMsgBox("Default Splash Sent", 1000)

            GuiFactory.getInstance.getProgressBar().Visible = False
            GuiFactory.getInstance.getProgInfoBar.Text = ""
            GuiFactory.getInstance.Refresh()

            Return True

        Catch exp As ValmeRixException
            Cursor.Current = Cursors.Default

            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            GuiFactory.getInstance.getProgressBar().Visible = False
            GuiFactory.getInstance.getProgInfoBar.Text = ""
            GuiFactory.getInstance.Refresh()
            Return False
        Catch exp As Exception
            MsgBox("Failed to send Splash", MsgBoxStyle.Exclamation, "Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True once the command is sent. Only ValmeRixException is caught and shown for 4
    ''' seconds.
    ''' </summary>
    Private Function streaming(ByVal turnOn As Boolean) As Boolean

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The turnOn value is passed straight to the camera. The popup below only reports
            ' which direction was requested.
            Notify.TicCmdObj.setStreamingStatus(turnOn)
            Cursor.Current = Cursors.Default

            If turnOn Then
                TicMessage.PopupMsgBox("Setting Streaming Enabled", 1000)
            Else
                TicMessage.PopupMsgBox("Setting Streaming Disabled", 1000)
            End If

            Return True

        Catch exp As ValmeRixException
            If turnOn Then
                TicMessage.PopupErrorMsgBox("Failed to turn on Streaming", 4000)
            Else
                TicMessage.PopupErrorMsgBox("Failed to turn off Streaming", 4000)
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' The two mode 0 test buttons are not set here; they are enabled only after their sensor setup
    ''' shows PASS.
    ''' </summary>
    Private Sub enableControls(ByVal enable As Boolean)
        btnUSBTest.Enabled = enable
        btnSetStartingValues.Enabled = enable
        btnResetRunTime.Enabled = enable
        btnViewReport.Enabled = enable
        btnStreamVideo.Enabled = enable
        btnFocusCamera.Enabled = enable
        btnStreamingOn.Enabled = enable
        btnStreamingOff.Enabled = enable
        btnMode0SensorSetup.Enabled = enable
        btnSelectShutterMotor.Enabled = enable
        btnMode0SenorPretest.Enabled = enable
    End Sub

    ''' <summary>
    ''' Saves the EEPROM and RAM copies of the four authorisation flags and enables all four in
    ''' both. It then zooms in, runs the focus dialog and zooms out. The original flags are written
    ''' back whatever the verdict.
    ''' </summary>
    Private Sub btnFocusCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFocusCamera.Click
        Dim focusCamera As New frmProductionMeasureFocusTest
        Dim displaySetting As DisplaySettings
        Dim verdict As Boolean
        Dim displaySettingFlags(3) As Boolean
        Dim originalDisplaySettings(3) As Boolean

        '----------------
        'get the settings for display
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The EEPROM copy is read first and kept only for the restore below.
            displaySetting = Notify.TicCmdObj.getDisplaySettings(False) 'get them from eeprom
            originalDisplaySettings(0) = displaySetting.SpotSensorAuthorisation
            originalDisplaySettings(1) = displaySetting.SpotSensor
            originalDisplaySettings(2) = displaySetting.ZoomX2Authorisation
            originalDisplaySettings(3) = displaySetting.ZoomX4Authorisation

            ' The RAM copy is the object that gets modified. With all four flags set True, it is
            ' written to both EEPROM and RAM.
            displaySetting = Notify.TicCmdObj.getDisplaySettings(True)  'get them from ram

            displaySettingFlags(0) = displaySetting.SpotSensorAuthorisation
            displaySettingFlags(1) = displaySetting.SpotSensor
            displaySettingFlags(2) = displaySetting.ZoomX2Authorisation
            displaySettingFlags(3) = displaySetting.ZoomX4Authorisation

            displaySetting.SpotSensorAuthorisation = True
            displaySetting.SpotSensor = True
            displaySetting.ZoomX2Authorisation = True
            displaySetting.ZoomX4Authorisation = True

            ' compile() builds the value sent to the camera. The same compiled object goes to both
            ' EEPROM and RAM.
            Notify.TicCmdObj.setDisplaySettings(False, displaySetting.compile())
            Notify.TicCmdObj.setDisplaySettings(True, displaySetting.compile())

            verdict = True
            Cursor.Current = Cursors.Default

        Catch exp As Exception
            verdict = False
            Cursor.Current = Cursors.Default
            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try

        btnFocusCameraResult.Visible = False

        'zoom in on the image
        If zoom(True) = True Then
            ' The focus dialog runs only after zooming in succeeds. A failed zoom fails the step
            ' without opening the dialog.
            focusCamera.ShowDialog()

            If focusCamera.TestResult = True Then
                verdict = True
            Else
                verdict = False
            End If

        Else
            verdict = False
        End If

        'Zoom out
        zoom(False)


        'set the display settings back to the original values, whatever the verdict; a failed
        'restore fails the step
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The EEPROM flags are restored from their own saved array first. The RAM flags are
            ' then restored from the RAM array, so each store gets back its own values.
            displaySetting.SpotSensorAuthorisation = originalDisplaySettings(0)
            displaySetting.SpotSensor = originalDisplaySettings(1)
            displaySetting.ZoomX2Authorisation = originalDisplaySettings(2)
            displaySetting.ZoomX4Authorisation = originalDisplaySettings(3)
            Notify.TicCmdObj.setDisplaySettings(False, displaySetting.compile())

            displaySetting.SpotSensorAuthorisation = displaySettingFlags(0)
            displaySetting.SpotSensor = displaySettingFlags(1)
            displaySetting.ZoomX2Authorisation = displaySettingFlags(2)
            displaySetting.ZoomX4Authorisation = displaySettingFlags(3)
            Notify.TicCmdObj.setDisplaySettings(True, displaySetting.compile())

            Cursor.Current = Cursors.Default

        Catch exp As Exception
            verdict = False

            Cursor.Current = Cursors.Default
            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

        If verdict Then
            Utilities.Test.Pass.passTest(btnFocusCameraResult)
        Else
            Utilities.Test.Fail.failTest(btnFocusCameraResult)
        End If
    End Sub

    ''' <summary>
    ''' Sets x2 zoom on or off and always clears x4, in RAM only. Returns False only on a
    ''' ValmeRixException.
    ''' </summary>
    Private Function zoom(ByVal zoomIn As Boolean) As Boolean

        Dim displaySetting As DisplaySettings

        Try
            ' This is a read-modify-write of the RAM settings, so display fields other than the
            ' two zoom flags keep their current values.
            displaySetting = Notify.TicCmdObj.getDisplaySettings(True)
            displaySetting.ZoomX2 = zoomIn
            displaySetting.ZoomX4 = False
            Notify.TicCmdObj.setDisplaySettings(True, displaySetting.compile())

            Cursor.Current = Cursors.Default

            If zoomIn = True Then
                TicMessage.PopupMsgBox("Zooming In...", 1000)
            Else
                TicMessage.PopupMsgBox("Zooming Out...", 1000)
            End If

            Return True

        Catch exp As ValmeRixException
            If zoomIn = True Then
                TicMessage.PopupErrorMsgBox("Failed to Zoom In", 4000)
            Else
                TicMessage.PopupErrorMsgBox("Failed to Zoom Out", 4000)
            End If

            Return False
        End Try
    End Function

#End Region


    ''' <summary>
    ''' The result of streaming is ignored. The streaming On and Off buttons have no result control
    ''' of their own.
    ''' </summary>
    Private Sub btnStreamingOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStreamingOn.Click
        streaming(True)
    End Sub

    Private Sub btnStreamingOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStreamingOff.Click
        streaming(False)
    End Sub

    Private Sub btnMode0SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0SensorSetup.Click
        Dim sealedSensorSetup As New frmProductionSetupSealedCamera

        ' Pretest values captured earlier are written back first, so the normal mode 0 setup
        ' starts from the biases in place before the pretest.
        If ulisSensorPretestEnabled Then
            restoreCurrentMode0SensorSetting()
        End If

        'Setup Mode 0
        sealedSensorSetup.sensorSetup(0, btnMode0SensorSetupResult, btnMode0Result)
        ' The mode 0 test is enabled only when sensorSetup has left the text "PASS" on the setup
        ' result control.
        If btnMode0SensorSetupResult.Text = "PASS" Then
            btnMode0Test.Enabled = True
        End If
    End Sub

    Private Sub btnModeCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0Test.Click
        Dim sealedSensorSetup As New frmProductionSetupSealedCamera
        Dim passFail As Boolean = True

        btnMode0Result.Visible = False

        ' passFail starts as True, so setSensorBiase(0) always runs.
        If passFail = True Then
            passFail = sealedSensorSetup.setSensorBiase(0)
        End If


        'Perform a reset on the holmes fw
        If MsgBoxResult.Yes = MsgBox("Reset the Micro?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Are you sure?") Then

            Try
                Cursor.Current = Cursors.WaitCursor

                ' The reset is asked for even when the bias setting failed. The result shown below
                ' still reflects only setSensorBiase.
                Notify.TicCmdObj.resetTarget()
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Micro Reset.", 1000)

            Catch exp As ValmeRixException
                Cursor.Current = Cursors.Default

                MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

                ' If the reset fails, the handler exits with the result control still hidden, so
                ' neither a pass nor a fail mark is shown.
                Exit Sub
            End Try
        End If

        If passFail Then
            Utilities.Test.Pass.passTest(btnMode0Result)
        Else
            Utilities.Test.Fail.failTest(btnMode0Result)
        End If

    End Sub

    Private Sub frmSubAssemblyTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs the USB setup in its on-load mode: no EEPROM dialog is shown and no fail mark
        ' appears.
        runUSBsetup_OnLoad = True
        runUSBsetup()
    End Sub

    Private Sub btnSelectShutterMotor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectShutterMotor.Click
        Dim frm As New frmSelectShutterMotor

        'Display the form
        frm.ShowDialog()

        'Verify that the correct setting was selected
        If frm.shutterSelectionResult = True Then
            ' The step passes only if the shutter dialog sets shutterSelectionResult to True.
            Utilities.Test.Pass.passTest(btnSelectShutterMotorResult)
        Else
            Utilities.Test.Fail.failTest(btnSelectShutterMotorResult)
        End If

        frm = Nothing

    End Sub

    Private Sub btnMode0SensorSetupUlisSenorPretest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0SenorPretest.Click
        Dim sealedSensorSetup As New frmProductionSetupSealedCamera
        Dim modeParams As ModeParameters


        ' The values are captured only when no pretest is already pending. Repeated pretest setups
        ' keep the first capture until it is restored.
        If Not ulisSensorPretestEnabled Then
            modeParams = New ModeParameters()

            modeParams.refresh()
            currentMode0Vfid = modeParams.Vfid_mode0
            currentMode0Vskimming = modeParams.Vskimming_mode0
            currentPeltierSetPoint = modeParams.Peltier_set_point

            modeParams = Nothing

            ulisSensorPretestEnabled = True
        End If

        'Setup Mode 0
        sealedSensorSetup.sensorSetup(0, btnMode0SensorPretestResult, btnMode0ResultSensorPretest)
        If btnMode0SensorPretestResult.Text = "PASS" Then
            btnMode0TestSenorPretest.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the mode 0 test, but marks the pretest result control. The bias result is shown
    ''' only when the reset is declined or succeeds.
    ''' </summary>
    Private Sub btnMode0TestUlisSenorPretest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0TestSenorPretest.Click
        Dim sealedSensorSetup As New frmProductionSetupSealedCamera
        Dim passFail As Boolean = True

        btnMode0ResultSensorPretest.Visible = False


        If passFail = True Then
            passFail = sealedSensorSetup.setSensorBiase(0)
        End If


        'Perform a reset on the holmes fw
        If MsgBoxResult.Yes = MsgBox("Reset the Micro?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Are you sure?") Then

            Try
                Cursor.Current = Cursors.WaitCursor

                Notify.TicCmdObj.resetTarget()
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Micro Reset.", 1000)

            Catch exp As ValmeRixException
                Cursor.Current = Cursors.Default

                MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

                Exit Sub
            End Try
        End If

        If passFail Then
            Utilities.Test.Pass.passTest(btnMode0ResultSensorPretest)
        Else
            Utilities.Test.Fail.failTest(btnMode0ResultSensorPretest)
        End If


    End Sub
    Private Sub restoreCurrentMode0SensorSetting()
        ' Writes back the three values captured by the first pretest setup. Clearing the flag
        ' makes the mode 0 setup and exit paths skip the restore until a new pretest captures
        ' values again.
        Notify.TicCmdObj.setBiasLevels(currentMode0Vfid, Convert.ToInt32(currentMode0Vskimming), Convert.ToInt32(currentPeltierSetPoint))
        ulisSensorPretestEnabled = False
    End Sub

End Class
End Namespace
