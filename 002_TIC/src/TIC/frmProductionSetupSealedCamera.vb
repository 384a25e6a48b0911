' Runs a sealed camera through its production setup sequence, holding the sequence state in which
' buttons are enabled and which result buttons are visible, while every camera operation goes
' through Notify.TicCmdObj. Loading turns streaming on and launches a video player. For each
' calibration mode, a passing sensor setup (a modal histogram dialog) enables that mode's test.
' The test checks the camera's reported mode, runs factory calibration (plus a dead pixel count
' for mode 0) and offers a micro reset. A passing mode 0 test unlocks mode 1 and 2 setup and
' normal running, which switches on auto sensitivity and dynamic calibration and saves; exiting
' while connected turns streaming off and saves the settings.
Imports TIC.TicCommands
Imports Utilities.Test
Imports Utilities.TicBuild

Namespace TIC
Public Class frmProductionSetupSealedCamera
    ''' <summary>
    ''' Localized string lookup; in this form it only supplies the message box title used when a
    ''' micro reset fails.
    ''' </summary>
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' While disconnected no camera command is sent: OK closes the form without turning
        ' streaming off or saving, and Cancel leaves it open.
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            Dim msg As String = "Camera disconnected: exit anyway (without saving)?"
            Dim response As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation)
            If response = MsgBoxResult.Ok Then
                Me.Close()
            Else
                ' Do nothing
            End If
        Else
            ' The result of turning streaming off is ignored, so the save below still runs if that
            ' command failed.
            streaming(False)
            Dim usbOn As Boolean = eeprom.isUSBState
            ' The mode 0 FID check applies only to the P7225 and P7250 models, and only when the
            ' EEPROM reports the USB state as on.
            If (usbOn And (Config.model = "P7225" Or Config.model = "P7250")) Then
                Dim modeParams As New ModeParameters
                modeParams.refresh()
                ' When mode 0's FID differs from the default constant, the error dialog decides
                ' the outcome: Retry leaves the form open without saving, and any other choice
                ' falls through to save and close.
                If modeParams.Vfid_mode0 <> UpdateCameraDefaults.SC_MODE0_FID Then
                    Dim vfid_Mode0Error As New frmSCfidSettingError
                    vfid_Mode0Error.ShowDialog()
                    'VFID mode 0 was not set on a reset camera
                    If vfid_Mode0Error.Retry = True Then
                        modeParams = Nothing
                        vfid_Mode0Error = Nothing
                        Exit Sub
                    End If
                    vfid_Mode0Error = Nothing

                End If
                modeParams = Nothing
            End If
            ' Every connected exit that is not stopped by a Retry saves the current settings
            ' before the form closes.
            Notify.TicCmdObj.saveCurrentSettings()
            Me.Close()
        End If
    End Sub

    Private Sub btnMode0Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0Test.Click
        Dim isSetBiase As Boolean = False

        'Confirm that the camera is in calibration mode
        If getCurrentMode() = 0 Then
            ' This branch is reached only when the camera reports mode 0; the old result is hidden
            ' first so a stale pass or fail is never shown during the run.
            Me.btnMode0Result.Visible = False
            isSetBiase = Me.setSensorBiase(0)
            ' The micro reset prompt appears after calibration whether it passed or failed, and
            ' before the result is marked.
            resetMicroAfterDeadPixelReport()
            If isSetBiase Then
                ' Only a mode 0 pass unlocks mode 1 and 2 sensor setup and normal running; a fail
                ' leaves those controls as they were.
                enableControls(True)
                Pass.passTest(Me.btnMode0Result)
            Else
                Fail.failTest(Me.btnMode0Result)
            End If

        Else
            ' On a mode mismatch this test is disabled and both of its results are hidden, so the
            ' test stays locked until a passing sensor setup for the mode enables it again.
            modeErrorMsg()
            Me.btnMode0Test.Enabled = False
            Me.btnMode0Result.Visible = False
            Me.btnMode0SensorSetupResult.Visible = False

        End If
    End Sub

    Private Sub btnMode1Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode1Test.Click
        Dim isSetBiase As Boolean = False
        ' Same flow as the mode 0 test, except that a pass enables no further controls and no dead
        ' pixel count is taken.
        If getCurrentMode() = 1 Then
            Me.btnMode1Result.Visible = False
            isSetBiase = Me.setSensorBiase(1)
            resetMicroAfterDeadPixelReport()
            If isSetBiase Then
                Pass.passTest(Me.btnMode1Result)
            Else
                Fail.failTest(Me.btnMode1Result)
            End If
        Else
            modeErrorMsg()
            Me.btnMode1Result.Visible = False
            Me.btnMode1Test.Enabled = False
            Me.btnMode1SensorSetupResult.Visible = False

        End If

    End Sub

    Private Sub btnMode2Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode2Test.Click
        Dim isSetBiase As Boolean = False
        ' The P7225 and P7250 never reach this handler, because the mode 2 group is disabled when
        ' the form loads.
        If getCurrentMode() = 2 Then
            Me.btnMode2Result.Visible = False

            isSetBiase = Me.setSensorBiase(2)

            resetMicroAfterDeadPixelReport()
            If isSetBiase Then
                Pass.passTest(Me.btnMode2Result)
            Else
                Fail.failTest(Me.btnMode2Result)
            End If
        Else
            modeErrorMsg()
            Me.btnMode2Result.Visible = False
            Me.btnMode2Test.Enabled = False
            Me.btnMode2SensorSetupResult.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Calibration runs for any mode, and the dead pixel count runs only for mode 0 and only when
    ''' calibration succeeded, so a mode 0 pass needs both. A calibration failure while entering
    ''' calibration mode also closes the form.
    ''' </summary>
    Public Function setSensorBiase(ByVal curMode As Integer) As Boolean
        Dim noError As Boolean = False
        noError = factCalStateMachine(curMode)
        Try
            If curMode = 0 And noError Then
                Cursor.Current = Cursors.WaitCursor
                noError = deadPixelCount()
                Cursor.Current = Cursors.Default
            End If
            Return noError
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox("Error Retrieving Dead Pixel Information", _
                    MsgBoxStyle.Exclamation, "Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Get the Dead Pixel Information and displays them to the user.  If there are too many dead pixels, reject the camera
    ''' </summary>
    ''' <remarks>Asserts that there are at most 1100 dead pixels and no dead groups.</remarks>
    Private Function deadPixelCount() As Boolean
        ' The list returned is read by index: element 0 is a status, elements 1 to 3 form the
        ' pixel count, and element 4 is the group count. For example, [0, 10, 2, 5, 0] gives 10 +
        ' 256*2 + 5 = 527 dead pixels in 0 groups.
        Dim deadPixelInfo As ArrayList = Notify.TicCmdObj.getDeadPixelCount
        Dim deadPixels As Integer = deadPixelInfo(1) + 256 * deadPixelInfo(2) + deadPixelInfo(3)
        Dim deadPixelGroups As Integer = deadPixelInfo(4)

        ' The operator sees the counts in a message box when the status is 0; any other status
        ' shows a DSP error instead.
        TicMessage.PopupMsgBox("Retrieving Dead Pixel Count", 2000)
        If deadPixelInfo(0) = 0 Then
            MsgBox("Dead pixels: " & deadPixels & _
                   ControlChars.NewLine & "Dead groups: " & deadPixelGroups)
        Else
            MsgBox("DSP Error, Dead Pixel Count could not be returned.", _
                    MsgBoxStyle.Exclamation, "Dead Pixel Count")
        End If

        ' Passing requires status 0, at most 1100 dead pixels and no dead groups; with [0, 76, 4,
        ' 0, 0] the count is 76 + 1024 = 1100 and passes, while one more pixel fails.
        Return Not (deadPixels > 1100 Or (deadPixelGroups > 0) Or Not deadPixelInfo(0) = 0)
    End Function

    ''' <summary>
    ''' Runs in three phases: enter calibration mode, process the scene, then query the outcome.
    ''' Each later phase runs only if the one before succeeded.
    ''' </summary>
    Private Function factCalStateMachine(ByVal curMode As Integer) As Boolean
        Dim factoryCalibrationTest As FactoryCalibrationTest
        Dim modeParams As ModeParameters = New ModeParameters
        Dim status As CAL_STATUS
        Dim tPoint1 As Integer
        Dim tPoint2 As Integer
        Dim tParams As New TemperatureParameters

        Dim noError As Boolean = False

        'Enter into calibration mode
        Try

            Cursor.Current = Cursors.WaitCursor
            ' The two target temperatures are read after the refresh and sent to the camera before
            ' the calibration test object is created.
            tParams.refresh()
            tPoint1 = tParams.Target_temp_first_point
            tPoint2 = tParams.Target_temp_second_point

            modeParams.refresh()

            'Send the target scene temps
            Notify.TicCmdObj.setCalibTemps(tPoint1, tPoint2)

            'Enter Cal Mode
            factoryCalibrationTest = New FactoryCalibrationTest(FactoryCalibrationTest.Test_Type.production)
            ' noError becomes True only after every step of entering calibration mode has
            ' completed without a ValmeRixException.
            noError = True
        Catch ex As ValmeRixException
            noError = False
            Cursor.Current = Cursors.Default
            Log.write("Failed to enter Calibration Mode")
            MsgBox("Failed to enter Calibration Mode" & ControlChars.CrLf & _
                    "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
            ' A failure to enter calibration mode closes the whole form as well as returning
            ' False.
            Me.Close()
            Return False
        End Try

        'Process Scene
        Try
            ' The scene is processed for the mode read by modeParams.refresh, not for the curMode
            ' argument. Any status other than DSP_OK fails, and the message names a busy timeout
            ' for DSP_BUSY and too many dead pixels for everything else.
            status = factoryCalibrationTest.processSceneSeq(modeParams.CurrentMode)
            If status <> CAL_STATUS.DSP_OK Then
                noError = False
                Dim msg As String = "Calibration Failed "
                msg &= IIf(status = CAL_STATUS.DSP_BUSY, _
                         "due to DSP Busy Timeout", _
                         "because there were too many dead pixels.")
                MsgBox(msg, MsgBoxStyle.Exclamation, "Error")
                ' On a failure, exitCalibration is called here because the query phase below is
                ' skipped.
                factoryCalibrationTest.exitCalibration()
            End If
        Catch ex As ValmeRixException
            noError = False
            Cursor.Current = Cursors.Default
            Log.write("Failed to Process Scene")
            MsgBox("Failed to Process Scene" & ControlChars.CrLf & _
                    "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
            factoryCalibrationTest.exitCalibration()
        End Try

        If noError Then
            'Query if Calibration Succeeded
            Try
                ' A False return from the query fails the calibration. On True, DSP_BUSY or
                ' DSP_ERROR fails with a message, DSP_OK passes, and any other status leaves
                ' noError at True.
                If factoryCalibrationTest.exitCalibrationQuery(status, modeParams.CurrentMode) Then
                    If status = CAL_STATUS.DSP_BUSY Or status = CAL_STATUS.DSP_ERROR Then
                        Dim msg As String = "Calibration Failed "
                        msg &= IIf(status = CAL_STATUS.DSP_BUSY, _
                                 "due to DSP Busy Timeout", _
                                 "because it was not performed correctly.")
                        MsgBox(msg, MsgBoxStyle.Exclamation, "Error")
                        noError = False
                    ElseIf status = CAL_STATUS.DSP_OK Then
                        noError = True
                    End If
                Else
                    noError = False
                End If

            Catch ex As ValmeRixException
                noError = False
                factoryCalibrationTest.exitCalibration()
            End Try
        End If
        Return noError
    End Function

    ''' <summary>
    ''' Enable or disable controls based on the test result
    ''' </summary>
    ''' <param name="enable"></param>
    ''' <remarks></remarks>
    Private Sub enableControls(ByVal enable As Boolean)
        ' The shown code calls this only with True, after a mode 0 test passes.
        Me.btnMode1SensorSetup.Enabled = enable
        Me.btnMode2SensorSetup.Enabled = enable
        Me.btnNormalRunning.Enabled = enable
    End Sub

    Private Sub btnNormalRunning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNormalRunning.Click
        Me.btnNormalRunningResult.Visible = False
        ' Streaming is turned off before the settings change, and a failure to do so does not stop
        ' normal running.
        streaming(False)
        Me.normalRunning()
    End Sub

    Private Sub normalRunning()

        Try
            Dim buildStatus As TicBuildStatus = Notify.TicCmdObj.getBuildStatus
            ' Auto sensitivity is switched on while the build status' polling and auto reset flags
            ' are passed back unchanged.
            Notify.TicCmdObj.setAutoSensitivity(True, buildStatus.DspPollingActive, buildStatus.DspAutoReset)
            Notify.TicCmdObj.setSensitivityModeStatus(True)
            TicMessage.PopupMsgBox("Auto Sensitivity Switched On", 1000)
            Notify.TicCmdObj.setDynamicCalOn(True)
            TicMessage.PopupMsgBox("Dynamic Calibration Switched On", 1000)
            ' The settings are saved only after both features are on. An exception at any step
            ' skips to the catch, which marks a fail and leaves every test control as it was.
            Notify.TicCmdObj.saveCurrentSettings()

            Cursor.Current = Cursors.WaitCursor

            Pass.passTest(Me.btnNormalRunningResult)

            ' After a pass, all mode tests and mode 1 and 2 setup are disabled, and the result
            ' buttons are disabled rather than hidden, so their results stay visible.
            Me.btnMode0Test.Enabled = False
            Me.btnMode1Test.Enabled = False
            Me.btnMode2Test.Enabled = False

            Me.btnMode0Result.Enabled = False
            Me.btnMode1Result.Enabled = False
            Me.btnMode2Result.Enabled = False

            Me.btnMode1SensorSetup.Enabled = False
            Me.btnMode2SensorSetup.Enabled = False

            Me.btnMode0SensorSetupResult.Enabled = False
            Me.btnMode1SensorSetupResult.Enabled = False
            Me.btnMode2SensorSetupResult.Enabled = False
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox("Failed to switch on Auto Sensitivity and Dynamic Calibration.", _
                    MsgBoxStyle.Exclamation, "Error")
            Fail.failTest(Me.btnNormalRunningResult)
        End Try
    End Sub

    Private Sub frmSealedCameraTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim vp As New VideoPlayer
        ' Mode 2 is disabled for these two models before streaming starts.
        If (Config.model = "P7225" Or Config.model = "P7250") Then
            'only mode 0 and 1 are enabled for P7225 and P7250
            Me.grpMode2.Enabled = False
        End If
        'Turn streaming on
        If streaming(True) Then
            vp.launch()
        Else
            ' If streaming cannot be turned on, the form closes without launching the video
            ' player.
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Turns streaming on or off based on user selection
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function streaming(ByVal turnOn As Boolean) As Boolean
        Try
            ' The wait cursor is restored only on success here; the catch shows a timed popup
            ' instead.
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.setStreamingStatus(turnOn)
            Cursor.Current = Cursors.Default
            If turnOn Then
                TicMessage.PopupMsgBox("Setting Streaming Enabled", 1000)
            Else
                TicMessage.PopupMsgBox("Setting Streaming Disabled", 1000)

            End If
            ' True means the streaming command raised no ValmeRixException. Callers use it to decide
            ' whether to continue.
            Return True
        Catch ex As ValmeRixException
            ' Failures are shown as four-second error popups, and the caller decides what to do
            ' with the False result.
            If turnOn Then
                TicMessage.PopupErrorMsgBox("Failed to turn on Streaming", 4000)
            Else
                TicMessage.PopupErrorMsgBox("Failed to turn off Streaming", 4000)

            End If
            Return False
        End Try
    End Function

    Private Sub btnMode0SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0SensorSetup.Click
        ' Mode 0 setup restarts the whole sequence: it locks every test, mode 1 and 2 setup and
        ' normal running, and hides all results, so a new mode 0 pass is needed before anything
        ' else unlocks.
        Me.btnMode0Test.Enabled = False
        Me.btnMode1Test.Enabled = False
        Me.btnMode2Test.Enabled = False
        Me.btnNormalRunning.Enabled = False
        Me.btnMode0Result.Visible = False
        Me.btnMode1Result.Visible = False
        Me.btnMode2Result.Visible = False

        Me.btnMode1SensorSetup.Enabled = False
        Me.btnMode2SensorSetup.Enabled = False

        Me.btnMode0SensorSetupResult.Visible = False
        Me.btnMode1SensorSetupResult.Visible = False
        Me.btnMode2SensorSetupResult.Visible = False
        Me.btnNormalRunningResult.Visible = False
        sensorSetup(0, Me.btnMode0SensorSetupResult, Me.btnMode0Result)
    End Sub

    Private Sub btnMode1SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode1SensorSetup.Click
        ' Mode 1 and 2 setup do not reset the other controls; they only affect their own results
        ' and test button.
        sensorSetup(1, Me.btnMode1SensorSetupResult, Me.btnMode1Result)
    End Sub

    Private Sub btnMode2SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode2SensorSetup.Click
        sensorSetup(2, Me.btnMode2SensorSetupResult, Me.btnMode2Result)
    End Sub
    Public Sub sensorSetup(ByVal calMode As Integer, ByVal modeSensorSetupResult As System.Windows.Forms.Button, ByVal modeResult As System.Windows.Forms.Button)
        ' The histogram dialog runs modally for the chosen mode, and its TestResult decides pass
        ' or fail after it closes.
        Dim hT As New frmProductionSetHistogramTest
        Dim status As Boolean = False

        modeSensorSetupResult.Visible = False
        modeResult.Visible = False

        hT.selectCalibrationMode = calMode
        hT.ShowDialog()

        If hT.TestResult Then
            Pass.passTest(modeSensorSetupResult)
            ' Any calMode other than 0 or 1 maps to the mode 2 test button.
            If calMode = 0 Then
                btnMode0Test.Enabled = True
            ElseIf calMode = 1 Then
                btnMode1Test.Enabled = True
            Else
                btnMode2Test.Enabled = True
            End If
        Else
            Fail.failTest(modeSensorSetupResult)
            If calMode = 0 Then
                btnMode0Test.Enabled = False
            ElseIf calMode = 1 Then
                btnMode1Test.Enabled = False
            Else
                btnMode2Test.Enabled = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' This Function Gets the Current Mode of the camera
    ''' </summary>
    ''' <remarks></remarks>
    Private Function getCurrentMode() As Integer

        Dim buildStatus As New TicBuildStatus
        ' The instance created above is replaced by the one the command object returns, and only
        ' its currentMode is used.
        buildStatus = Notify.TicCmdObj.getBuildStatus()

        Return buildStatus.currentMode
    End Function

    Private Sub modeErrorMsg()
        TicMessage.PopupErrorMsgBox("Mode Not Set..!", 1000)
    End Sub

    ''' <summary>
    ''' Asks user to reset micro and resets it if the user chooses to
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub resetMicroAfterDeadPixelReport()
        Dim response As Integer = MsgBox("Reset the Micro?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Are you sure?")
        ' Any answer other than Yes skips the reset.
        If response = MsgBoxResult.Yes Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.resetTarget()
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Micro Reset.", 1000)
            Catch ex As ValmeRixException
                Cursor.Current = Cursors.Default
                ' A failed reset shows the full exception text under the localized error title.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Exit Sub
            End Try
        End If
    End Sub
End Class
End Namespace
