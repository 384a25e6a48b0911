' Runs a production self test on a connected camera as soon as the form loads. The operator first
' chooses which counters to reset. The test then reads temperatures, humidity and build status and
' checks each against fixed bands, and asks the operator to judge the picture in each camera mode.
' Finally it resets peak records and display defaults. m_pass is set True before the first check
' and each check ANDs its verdict into it, so one failure leaves it False, and Pass exposes it.
' The counter flags chosen at load are read later by the reset step, and the ambient flags decide
' whether any ambient check or label is used.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports System.Collections
Imports Utilities
Imports TicThreading
Namespace TIC

Public Class frmProductionSelfTest

    ''' <summary>
    ''' Overall verdict. Every check ANDs into it and every caught ValmeRixException sets it False,
    ''' so once False it stays False for the rest of the run.
    ''' </summary>
    Private m_pass As Boolean
    ''' <summary>
    ''' Copied from the reset dialog at load; selfTestResetRecords reads this and the next flag to
    ''' decide which counters to reset and to list them in its summary.
    ''' </summary>
    Private restRunTimeCounter As Boolean
    Private restColdStartCounter As Boolean
    ''' <summary>
    ''' Set only in restoreDisplayDefaults when its commands throw; selfTestResetRecords checks it
    ''' straight after that call to stop before any model-specific settings are written.
    ''' </summary>
    Private displayDefaultsFailed As Boolean

    ''' <summary>
    ''' Each band is inclusive: a reading fails only when strictly above the upper or strictly below
    ''' the lower limit, so ambient 35 passes and 36 fails.
    ''' </summary>
    Public Const AMBIENT_TEMP_RANGE_UPPER As Integer = 35
    Public Const AMBIENT_TEMP_RANGE_LOWER As Integer = 10
    Public Const SENSOR_TEMP_RANGE_UPPER As Integer = 33
    Public Const SENSOR_TEMP_RANGE_LOWER As Integer = 27
    Public Const HUMIDITY_RANGE_UPPER As Integer = 25
    Public Const HUMIDITY_RANGE_LOWER As Integer = 10
    ''' <summary>
    ''' Lens and heatsink are judged against the internal reading, not fixed limits: the window is
    ''' internal minus 5 to internal plus 10, so an internal reading of 20 accepts 15 to 30.
    ''' </summary>
    Public Const ABOVE_INTERNAL_TEMP As Integer = 10
    Public Const BELOW_INTERNAL_TEMP As Integer = 5

    Private settings As DisplaySettings
    ''' <summary>
    ''' Taken from AmbientSensor of the customer (True) and factory (False) display settings;
    ''' ambient is treated as fitted when either one reports it.
    ''' </summary>
    Private customer_ambient_present As Boolean
    Private factory_ambient_present As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#Region " Pass "

    ''' <summary>
    ''' Returns m_pass as an Object; it only holds a result once the load handler has run.
    ''' </summary>
    Public ReadOnly Property Pass() As Object
        Get
            Pass = m_pass
        End Get
    End Property

#End Region

#Region " Ini Tol "

    ''' <summary>
    ''' Must run after both ambient flags are read, as the load handler does. Lens and heatsink
    ''' labels show offsets because their absolute limits depend on the internal reading taken
    ''' later.
    ''' </summary>
    Private Sub iniTolerances()

        'Set the Ambient Tollerances Values without reliance on External Factors.
        If (customer_ambient_present Or factory_ambient_present) Then
            'Set lblAmbRange with Toleranaces
            Me.lblAmbientLowerRange.Text = AMBIENT_TEMP_RANGE_LOWER.ToString
            Me.lblAmbientUpperRange.Text = AMBIENT_TEMP_RANGE_UPPER.ToString
        Else
            Me.lblAmbientTemperature.Enabled = False
            Me.lblAmbientLowerRange.Visible = False
            Me.lblAmbientUpperRange.Visible = False
        End If

        Me.lblSensorLowerRange.Text = SENSOR_TEMP_RANGE_LOWER.ToString
        Me.lblSensorUpperRange.Text = SENSOR_TEMP_RANGE_UPPER.ToString

        Me.lblHumidityLowerRange.Text = HUMIDITY_RANGE_LOWER.ToString
        Me.lblHumidityUpperRange.Text = HUMIDITY_RANGE_UPPER.ToString

        Me.lblHeatsinkLowerRange.Text = "Internal - " & BELOW_INTERNAL_TEMP.ToString
        Me.lblHeatsinkUpperRange.Text = "Internal + " & ABOVE_INTERNAL_TEMP.ToString
        Me.lblLensLowerRange.Text = "Internal - " & BELOW_INTERNAL_TEMP.ToString
        Me.lblLensUpperRange.Text = "Internal + " & ABOVE_INTERNAL_TEMP.ToString
        Me.lblSpotLowerRange.Text = "None"
        Me.lblSpotUpperRange.Text = "None"

    End Sub

#End Region

#Region " Frm Load "

    ''' <summary>
    ''' The counter dialog is modal, so its choices are known before any camera command is sent.
    ''' </summary>
    Private Sub frmSelfTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load



        'Computer Control Processing.
        Dim failVerdict As Boolean = False
        ' ANDing m_pass with passVerdict keeps its value and ANDing with failVerdict clears it,
        ' which is how every check below records its result.
        Dim passVerdict As Boolean = True
        Dim buildStatus As New TicBuildStatus
        Dim humidity% 'Stores Humidity value in percentage.
        Dim internaltemp% 'Stores Internal Temperature value.
        Dim ar As New ArrayList
        Dim autoSensitivityOff As Boolean = False
        Dim resetCounters As New frmResetCounters
        ' ShowDialog blocks until the dialog closes; its two choices are copied into fields before
        ' the dialog is disposed.
        resetCounters.ShowDialog()
        If resetCounters.ResetRunTimeCounter = True Then
            restRunTimeCounter = True
        Else
            restRunTimeCounter = False
        End If
        If resetCounters.ResetColdStartCounter = True Then
            restColdStartCounter = True
        Else
            restColdStartCounter = False
        End If
        resetCounters.Dispose()
        resetCounters = Nothing

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            'Get the Actual Camera Settings...
            settings = TicCmdObj.getDisplaySettings(True)
            ' Only AmbientSensor is kept from each fetch; the settings field is overwritten again
            ' during the reset step.
            customer_ambient_present = settings.AmbientSensor
            settings = TicCmdObj.getDisplaySettings(False)
            factory_ambient_present = settings.AmbientSensor

            Call iniTolerances()
            ' Set True just before the first check so the AND chain starts from a pass.
            m_pass = True

            Dim measurements As New TemperatureParameters
            ' One snapshot is read here and every comparison and label below uses it.
            measurements.refresh()  ' Grab a set of current temperatures from the camrea
            userPopMsg("Reading Temperatures...")
            ' Without an ambient sensor the ambient check is skipped entirely, leaving its button
            ' untouched and m_pass unaffected.
            If (customer_ambient_present Or factory_ambient_present) Then
                If (measurements.AmbientTemp > (AMBIENT_TEMP_RANGE_UPPER) Or measurements.AmbientTemp < (AMBIENT_TEMP_RANGE_LOWER)) Then
                    Utilities.Test.Fail.failTest(btnAmbientResult)
                    m_pass = m_pass And failVerdict
                Else
                    Utilities.Test.Pass.passTest(btnAmbientResult)
                    m_pass = m_pass And passVerdict
                End If
            End If

            ' Sensor band 27 to 33: 33 passes, 34 or 26 fails.
            If (measurements.SensorTemp > (SENSOR_TEMP_RANGE_UPPER) Or measurements.SensorTemp < (SENSOR_TEMP_RANGE_LOWER)) Then
                Utilities.Test.Fail.failTest(btnSensorResult)
                m_pass = m_pass And failVerdict
            Else
                Utilities.Test.Pass.passTest(btnSensorResult)
                m_pass = m_pass And passVerdict
            End If


            ' Spot temperature has no limits (its labels read "None"), so it is always marked as
            ' passed.
            Utilities.Test.Pass.passTest(btnSpotResult)

            'Display current ambient temperature
            If (customer_ambient_present Or factory_ambient_present) Then
                ' With Option Strict Off the numeric reading converts implicitly to the label
                ' text.
                Me.lblAmbTemp.Text = measurements.AmbientTemp
            Else
                Me.lblAmbTemp.Text = "NOT FITTED"
                Me.lblAmbTemp.Enabled = False
            End If

            Me.lblLensTemp.Text = measurements.LensTemp
            Me.lblSensorTemp.Text = measurements.SensorTemp
            Me.lblSinkTemp.Text = measurements.HeatsinkTemp
            Me.lblSpotTemp.Text = measurements.SpotTemp

            'Get the values of Humidity and Internal Temp
            ar = TicCmdObj.getStatusReport()
            ' Humidity is item 1 of the status report and the internal temperature offset is item
            ' 9; both convert implicitly to Integer.
            humidity = ar.Item(1)
            internaltemp = Conversion.Temperature.tempOffsetToInt(ar.Item(9))  'convert the internal temp into its int value between -28 to +99.

            ' With internal 20, lens 31 fails (above 30) and lens 15 passes.
            If measurements.LensTemp > (internaltemp + ABOVE_INTERNAL_TEMP) Or measurements.LensTemp < (internaltemp - BELOW_INTERNAL_TEMP) Then
                'Display the error
                Utilities.Test.Fail.failTest(btnLensResult)
                m_pass = m_pass And failVerdict
            Else
                Utilities.Test.Pass.passTest(btnLensResult)
                m_pass = m_pass And passVerdict
            End If

            If measurements.HeatsinkTemp > (internaltemp + ABOVE_INTERNAL_TEMP) Or measurements.HeatsinkTemp < (internaltemp - BELOW_INTERNAL_TEMP) Then
                'Display the error
                Utilities.Test.Fail.failTest(btnHeatsinkResult)
                m_pass = m_pass And failVerdict
            Else
                Utilities.Test.Pass.passTest(btnHeatsinkResult)
                m_pass = m_pass And passVerdict
            End If

            Me.lblHumidityTemp.Text = humidity.ToString
            ' Humidity band 10 to 25: 25 passes, 26 fails.
            If humidity > (HUMIDITY_RANGE_UPPER) Or humidity < (HUMIDITY_RANGE_LOWER) Then
                'Display the error
                Utilities.Test.Fail.failTest(btnHumidityResult)
                m_pass = m_pass And failVerdict
            Else
                Utilities.Test.Pass.passTest(btnHumidityResult)
                m_pass = m_pass And passVerdict
            End If

            ' The report text is shown in the box, and any error or warning it flags fails the
            ' system status check.
            buildStatus = TicCmdObj.getBuildStatus()
            txtErrorStatus.Clear()
            userPopMsg("Reading Camera Errors or Warnings...")
            buildStatus.populateRichTextBox(Me.txtErrorStatus)

            If (buildStatus.isErrorOrWarning) Then
                Utilities.Test.Fail.failTest(btnSystemStatusResult)
                m_pass = m_pass And failVerdict
            Else
                Utilities.Test.Pass.passTest(btnSystemStatusResult)
                m_pass = m_pass And passVerdict
            End If

            'Turn Off Sensitivity Auto
            Call controlAutoSensitivityMode(False)
            ' Records that auto sensitivity is off, so the catch block knows to turn it back on.
            autoSensitivityOff = True

            ' Perform Scene Checks for Camera Mode 0...
            Call modeSceneCheck(0, Me.btnMode0SceneCheckResult)
            ' The scene checks run in mode order, each switching the camera and asking the
            ' operator.
            Call modeSceneCheck(1, Me.btnMode1SceneCheckResult)

            ' For the two models listed, mode 2 is skipped and its label and button are hidden, so
            ' it never affects the verdict.
            If TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then
                lblMode2SceneCheck.Visible = False
                btnMode2SceneCheckResult.Visible = False
            Else
                Call modeSceneCheck(2, Me.btnMode2SceneCheckResult)
            End If
            'Make sure we are still in Mode0
            TicCmdObj.setCameraMode(0)

            'Reset Sensitity Auto
            Call controlAutoSensitivityMode(True)
            ' Cleared only after mode 0 is set and auto sensitivity is back on, so a failure
            ' anywhere in between still triggers the restore in the catch.
            autoSensitivityOff = False

            'Preparation for Reset...
            Call selfTestresetRecords()

            'Reset the Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default

        Catch soapEx As ValmeRixException
            'Reset the Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' Any ValmeRixException stops the remaining checks and the reset step and fails the
            ' test. If sensitivity was off, the camera is put back in mode 0 with auto sensitivity
            ' on; a failure of that restore is only shown.
            MsgBox(soapEx.ToString, MsgBoxStyle.Critical, "Error")
            m_pass = False
            If autoSensitivityOff Then
                Try
                    TicCmdObj.setCameraMode(0)
                    Call controlAutoSensitivityMode(True)
                Catch restoreEx As ValmeRixException
                    MsgBox(restoreEx.ToString, MsgBoxStyle.Critical, "Error")
                End Try
            End If

        End Try

    End Sub

#End Region

#Region " Mode Scene Check "

    ''' <summary>
    ''' The prompt shows the mode the camera reports after the switch, not the requested one. Only
    ''' Yes passes, and the default button is No, so pressing Enter records a fail.
    ''' </summary>
    Private Sub modeSceneCheck(ByVal cameraMode As Byte, ByVal verdictButton As System.Windows.Forms.Button)
        'Computer Control Processing.
        Dim passVerdict As Boolean = True
        Dim failVerdict As Boolean = False

        Dim messageStr As String
        Dim modeParams As New ModeParameters

        TicCmdObj.setCameraMode(cameraMode)
        modeParams.refresh()

        messageStr = "     Camera is in Mode " & modeParams.CurrentMode.ToString() & ControlChars.CrLf & ControlChars.CrLf
        messageStr += "       LOOK AT THE LCD" & ControlChars.CrLf & ControlChars.CrLf
        messageStr += "is there a picture of acceptable" & ControlChars.CrLf & ControlChars.CrLf
        messageStr += "       QUALITY..?"

        Select Case MessageBox.Show(messageStr, "Picture Check Mode - " & cameraMode, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            Case Windows.Forms.DialogResult.Yes
                Utilities.Test.Pass.passTest(verdictButton)
                m_pass = m_pass And passVerdict


            Case Else
                Utilities.Test.Fail.failTest(verdictButton)
                m_pass = m_pass And failVerdict

        End Select

    End Sub

#End Region

#Region " Ctrl Auto Sensitivity Mode "

    ''' <summary>
    ''' Reads the current DSP polling and auto reset flags and passes them back unchanged, so only
    ''' auto sensitivity is switched; the sensitivity mode status is set to the same value.
    ''' </summary>
    Private Sub controlAutoSensitivityMode(ByVal ctrlMode As Boolean)

        'Gets BuildStatus object
        Dim status As TicBuildStatus = New TicBuildStatus()
        status = TicCmdObj.getBuildStatus()

        TicCmdObj.setAutoSensitivity(ctrlMode, status.DspPollingActive, status.DspAutoReset)
        TicCmdObj.setSensitivityModeStatus(ctrlMode)

    End Sub

#End Region

#Region " Reset Records "

    ''' <summary>
    ''' Resets the peak records and, if chosen, the counters, then restores the display defaults and
    ''' applies the per-model display settings. Any ValmeRixException fails the test and closes the
    ''' form.
    ''' </summary>
    Private Sub selfTestResetRecords()

        ' Empty unless chosen; each starts with a line break so a chosen counter appears on its
        ' own line after "Humidity" in the summary.
        Dim Run As String = ""
        Dim cold As String = ""
        ' Used only to load the display setting config file and, for two models, to supply the
        ' verdict checked at the end.
        Dim p As New frmProductionTicBuildType
        If restRunTimeCounter Then
            Run = ControlChars.CrLf & "Run Time Counters"
        End If
        If restColdStartCounter Then
            cold = ControlChars.CrLf & "Cold Start Counter"
        End If

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' The summary is written before any reset runs, so it lists the intended actions, not
            ' their results.
            RichTxt.Text = "Resetting Records:" & ControlChars.CrLf
            If (customer_ambient_present Or factory_ambient_present) Then
                RichTxt.Text = RichTxt.Text + "Temperatures - Ambient" & ControlChars.CrLf
            Else
                RichTxt.Text = RichTxt.Text + "Temperatures - Ambient (NOT FITTED)" & ControlChars.CrLf
            End If
            RichTxt.Text = RichTxt.Text + "                        Heatsink" & ControlChars.CrLf _
                                        + "                        Internal" & ControlChars.CrLf _
                                        + "                        Sensor" & ControlChars.CrLf _
                                        + "                        Lens" & ControlChars.CrLf _
                                        + "Humidity" & cold & Run & ControlChars.CrLf _
                                        + "Initialised Display Defaults"
            ' Each reset below is followed by a popup. The ambient peak is reset only when a
            ' sensor is fitted, and counters only when chosen in the dialog.
            userPopMsg("Resetting records...")
            'Perform Self Test Cleansing Activities Here...

            If (customer_ambient_present Or factory_ambient_present) Then
                'Preform Highest Ambient Reset.
                TicCmdObj.resetHighestAmbientTemp()
                userPopMsg("Highest Ambient Record Reset.")
            End If

            'Preform Highest Heatsink Reset.
            TicCmdObj.resetHighestHeatsinkTemp()
            userPopMsg("Highest Heatsink Record Reset.")

            'Preform Highest Internal Reset.
            TicCmdObj.resetHighestInternalTemp()
            userPopMsg("Highest Internal Record Reset.")

            'Preform Highest Sensor Reset.
            TicCmdObj.resetHighestSensorTemp()
            userPopMsg("Highest Sensor Record Reset.")

            'Preform Highest Lens Reset.
            TicCmdObj.resetHighestLensTemp()
            userPopMsg("Highest Lens Record Reset.")

            'Preform Highest Humidity Reset.
            TicCmdObj.resetHighestHumidity()
            userPopMsg("Highest Humidity Record Reset.")

            ' Counter resets depend solely on the dialog choices made at load.
            If restColdStartCounter Then
                TicCmdObj.resetNoColdStarts()
                userPopMsg("Cold Start Counter Reset.")
            End If
            If restRunTimeCounter Then
                TicCmdObj.resetRuntimeCounter()
                userPopMsg("Resetting Run Time Counters.")
            End If

            'Preform a Restore to LCD Display Configuration.
            Call restoreDisplayDefaults()
            ' restoreDisplayDefaults handles its own exceptions and closes the form, so this flag
            ' is the only sign it failed and stops further commands.
            If displayDefaultsFailed Then Exit Sub

            ' For these models the config file is loaded and then both customer (True) and factory
            ' (False) settings are saved as they stand.
            If TicBuild.Config.model = "P7130" Or TicBuild.Config.model = "P7109" Then

                p.loadDisplaySettingConfigFile()

                TicCmdObj.saveDisplaySettings(True)
                TicCmdObj.saveDisplaySettings(False)

            End If

            ' For these models each set, customer first and then factory, is read, has ZoomX4
            ' cleared, is written back compiled and saved.
            If TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then


                p.loadDisplaySettingConfigFile()

                'Customer Settings
                settings = TicCmdObj.getDisplaySettings(True)
                settings.ZoomX4 = False
                TicCmdObj.setDisplaySettings(True, settings.compile)
                TicCmdObj.saveDisplaySettings(True)

                'Factory Settings
                settings = TicCmdObj.getDisplaySettings(False)
                settings.ZoomX4 = False
                TicCmdObj.setDisplaySettings(False, settings.compile)
                TicCmdObj.saveDisplaySettings(False)

            End If

            If TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then

                ' For the same models the loader's verdict decides the result; False fails the
                ' test while the remaining steps still finish.
                If p.ticBuildVerdict = False Then
                    TicMessage.PopupErrorMsgBox("Failed to restore display defaults", 1000)
                    m_pass = False
                Else
                    userPopMsg("All records have been reset.")

                End If
            Else
                userPopMsg("All records have been reset.")
            End If

            'Reset the Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch soapEx As ValmeRixException
            'Reset the Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' An error aborts the remaining resets, fails the test and closes the form.
            MsgBox(soapEx.ToString, MsgBoxStyle.Critical, "Error")
            m_pass = False
            Me.Close()
        End Try

    End Sub

#End Region

#Region " Restore Display Defaults "

    ''' <summary>
    ''' Restores factory (False) first, then customer (True). Errors are caught here and not
    ''' rethrown, so the caller must check displayDefaultsFailed.
    ''' </summary>
    Private Sub restoreDisplayDefaults()

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            TicCmdObj.restoreDisplayDefaults(False)
            userPopMsg("Restoring Display Initial Values")

            TicCmdObj.restoreDisplayDefaults(True)
            userPopMsg("Restoring Customer Display to Factory")

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch soapEx As ValmeRixException
            'Reset the Cursor
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(soapEx.ToString, MsgBoxStyle.Critical, "Error")
            m_pass = False
            displayDefaultsFailed = True
            Me.Close()
        End Try

    End Sub

#End Region

#Region " Btn Close Click "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " User Pop Msg "

    ''' <summary>
    ''' Every progress message goes through here with the same 1000 argument, so changing it affects
    ''' all of these popups.
    ''' </summary>
    Private Sub userPopMsg(ByVal msg As String)

        TicMessage.PopupMsgBox(msg, 1000)

    End Sub

#End Region

End Class

End Namespace
