Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports TIC

''' <summary>
''' The engineering jobs: frmEngineering opened as the main window's Engineering menu opens
''' it (New, ShowDialog), driven through its own controls against the camera stand-in, and left
''' through File > Exit Engineering. Modal questions are answered from a timer, in order, by the
''' answers each test queues; every message box and popup shown is kept in seen.
''' </summary>
<Collection("Camera link")>
Public Class EngineeringTests
    Implements IDisposable

    ''' <summary>
    ''' Answers are taken first in, first out by answer, one for each modal dialog it finds on a
    ''' tick. A plain String is a button caption, a String containing "/" is a file path, and an
    ''' Action(Of Form) is run on the dialog. Tests must queue them before calling engineering, in
    ''' the order the dialogs will appear.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of Object)
    ''' <summary>
    ''' Holds one entry for each dialog answered: its msgbox_text when it has one, otherwise its
    ''' title. It also gets a "no X button" entry when a queued caption is missing. Tests compare
    ''' whole lists, so both order and count matter.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' Set only when the start timer fires inside engineering, or directly by the test that opens
    ''' the form itself. ctl and the helpers built on it therefore work only inside a job.
    ''' </summary>
    Private form As frmEngineering
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own empty folder under the
    ''' temp path. Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' A private Shared field is reached through reflection, so GetValue and SetValue take Nothing
    ''' as the instance. If the field is renamed, GetField returns Nothing and the constructor fails
    ''' at its first use.
    ''' </summary>
    Private Shared ReadOnly workingDir As FieldInfo = GetType(gui).GetField("m_workingDir", BindingFlags.Static Or BindingFlags.NonPublic)
    ''' <summary>
    ''' The working directory as it was before this test, put back by Dispose.
    ''' </summary>
    Private ReadOnly programDir As String
    ''' <summary>
    ''' A snapshot of the windows open once the main window is up and connected. Dispose removes
    ''' only the forms opened after it, so the main window survives from test to test.
    ''' </summary>
    Private ReadOnly windowsBefore As New List(Of Form)

    ''' <summary>
    ''' The program as a user meets it: the main window shown as Sub Main shows it, connected to
    ''' the camera stand-in, working in the test's own folder (with its log file, as the window's
    ''' Load starts one).
    ''' </summary>
    Public Sub New()
        ' All window work in this class goes through UiThread.run, including the connection check.
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         ' Connecting happens only when not already connected. A test that
                         ' reconnects, such as the unplugged-camera one, leaves the state that
                         ' later tests start from.
                         If ConnectionState.CurrentState <> ConnectionState.State.connected Then g.getNotifier.connect(True)
                         ' The snapshot is taken after connecting, so that any window the
                         ' connection opened counts as the program's own and is not disposed.
                         windowsBefore.AddRange(Application.OpenForms.Cast(Of Form)())
                     End Sub)
        ' The old value must be read before the swap below, or Dispose could not restore it.
        programDir = CStr(workingDir.GetValue(Nothing))
        ' The swap comes before Log.createLog, so the log file is made inside the test folder
        ' rather than the program's folder.
        workingDir.SetValue(Nothing, dir)
        Log.createLog()
        ' Cleared so that leaving the form prompts to save only when the test itself changed
        ' settings. An unexpected prompt would otherwise be answered No and show up in seen.
        SaveSettingsPending.State = False
    End Sub

    ''' <summary>
    ''' Forms are disposed on the UI thread first. Only then is the shared working directory
    ''' restored and the test folder deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The windows the test opened (forms, popups, the log viewer) go, as the program's end would
        ' take them.
        UiThread.run(Sub()
                         ' ToArray copies the list first, because disposing a form removes it from
                         ' Application.OpenForms while it is being enumerated. Except compares by
                         ' reference, so only windows absent from the snapshot go.
                         For Each f As Form In Application.OpenForms.Cast(Of Form)().Except(windowsBefore).ToArray()
                             f.Dispose()
                         Next
                     End Sub)
        ' Restores the static field for the next test.
        workingDir.SetValue(Nothing, programDir)
        Directory.Delete(dir, True)
        ' Clears the flag again, so a job that set it does not carry it into the next test.
        SaveSettingsPending.State = False
    End Sub

#Region "Driving the form"

    ''' <summary>
    ''' Opens the engineering form through the main window's Engineering menu and runs the job once
    ''' it is shown; the job's failure is thrown here after the form has been left.
    ''' </summary>
    Private Sub engineering(ByVal job As Action)
        ' The menu click opens the form with ShowDialog, so it blocks until the form closes. Both
        ' timers tick inside that modal loop, and inside any nested message box, because WinForms
        ' timers run on the UI thread's message pump.
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         ' Every 50 ms the answer timer checks for a modal dialog and replies from
                         ' the queue. The start timer fires once, after 100 ms, to run the job on
                         ' the shown form.
                         Dim answerTimer As New Timer With {.Interval = 50}
                         Dim start As New Timer With {.Interval = 100}
                         ' Capturing the exception keeps it out of the modal loop. failure.Throw
                         ' rethrows it with its original stack trace once the form has returned.
                         Dim failure As ExceptionDispatchInfo = Nothing
                         AddHandler answerTimer.Tick, AddressOf answer
                         AddHandler start.Tick, Sub()
                                                    ' Stopped first, so the job runs only once even when
                                                    ' it pumps messages through DoEvents or pump.
                                                    start.Stop()
                                                    ' Looked up only inside the tick, because the menu
                                                    ' click creates the form anew each time.
                                                    form = CType(part(g, "frmEngineering"), frmEngineering)
                                                    Try
                                                        job()
                                                        ' If the job did not close the form itself, it is
                                                        ' left through Exit Engineering. That may raise the
                                                        ' save prompt, which the queue can answer.
                                                        If form.Visible Then menu("MenuItem2")
                                                        ' Kept inside the Try, so this failure is captured
                                                        ' and rethrown like any other.
                                                        Assert.False(form.Visible, "Exit Engineering left the form open")
                                                    Catch ex As Exception
                                                        failure = ExceptionDispatchInfo.Capture(ex)
                                                        ' Hiding a modal form ends its ShowDialog, so a
                                                        ' failed job still returns control here instead of
                                                        ' hanging the test.
                                                        form.Hide()
                                                    End Try
                                                End Sub
                         ' Both timers must start before the click, because the click does not
                         ' return until the form is gone.
                         answerTimer.Start()
                         start.Start()
                         CType(part(g, "mItmEngineering"), MenuItem).PerformClick()
                         ' The timers are disposed before the rethrow, so a failing test leaves no
                         ' timer answering dialogs in later tests.
                         start.Dispose()
                         answerTimer.Dispose()
                         If failure IsNot Nothing Then failure.Throw()
                         ' ShowDialog disables the owner window, so this confirms the main window
                         ' is usable again.
                         Assert.True(g.Visible AndAlso g.Enabled, "the main window is not back")
                     End Sub)
    End Sub

    ''' <summary>
    ''' Looks controls up by name on the form set in engineering. A name of the wrong type fails in
    ''' CType.
    ''' </summary>
    Private Function ctl(Of T)(ByVal name As String) As T
        Return CType(part(form, name), T)
    End Function

    Private Sub click(ByVal button As String)
        ctl(Of Button)(button).PerformClick()
    End Sub

    Private Sub menu(ByVal item As String)
        ctl(Of MenuItem)(item).PerformClick()
    End Sub

    ''' <summary>
    ''' Setting Checked raises CheckedChanged only when the value actually changes. Setting the
    ''' value the box already has does nothing.
    ''' </summary>
    Private Sub check(ByVal box As String, ByVal value As Boolean)
        ctl(Of CheckBox)(box).Checked = value
    End Sub

    Private Sub number(ByVal spinner As String, ByVal value As Integer)
        ' NumericUpDown.Value throws ArgumentOutOfRangeException outside the spinner's Minimum and
        ' Maximum. The out-of-range tests therefore use values the spinner accepts but the form's
        ' own limits reject.
        ctl(Of NumericUpDown)(spinner).Value = value
    End Sub

    Private Sub showTab(ByVal tab As String)
        ' Selecting a tab is what makes the form read that tab from the camera. For example, a
        ' rate set on the camera after the form opened shows once its tab is selected.
        ctl(Of TabControl)("engineeringTab").SelectedTab = ctl(Of TabPage)(tab)
    End Sub

    ''' <summary>
    ''' Keeps the message pump running for ms milliseconds, so the form's own timers can fire.
    ''' Sleeping 20 ms between passes avoids a busy spin.
    ''' </summary>
    Private Shared Sub pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' The texts of the popups still on the screen, which are then closed.
    ''' </summary>
    Private Function popups() As String
        ' Stays "" when no popup is open, so a Contains check against it fails.
        Dim texts As String = ""
        ' ToArray is needed because Close removes forms from OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' A popup here is any form with no control box whose only control is a Label.
            If Not f.ControlBox AndAlso f.Controls.Count = 1 AndAlso TypeOf f.Controls(0) Is Label Then
                ' Each text ends with "|". Callers that need an exact match Split on it and accept
                ' the empty last element.
                texts &= f.Controls(0).Text & "|"
                f.Close()
            End If
        Next
        Return texts
    End Function

    ''' <summary>
    ''' Answers the topmost modal dialog with the next queued answer: a button caption, a file name
    ''' for a file dialog, or an action run on the dialog after this tick (so that the dialogs it
    ''' opens are answered too). With nothing queued, or a caption the dialog has not, a message box
    ''' is answered No (or OK) and any other dialog is closed.
    ''' </summary>
    Private Sub answer(ByVal sender As Object, ByVal e As EventArgs)
        ' Forms are listed in OpenForms in the order they opened, so the last visible modal one is
        ' the newest. frmEngineering is excluded because it is itself shown modally.
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not TypeOf f Is frmEngineering)
        If dialog Is Nothing Then Exit Sub
        ' Only the program's own message boxes have a msgbox_text part. Other dialogs are recorded
        ' by their title, which can be "", as several expected seen lists show.
        Dim text As Object = part(dialog, "msgbox_text")
        seen.Add(If(text Is Nothing, dialog.Text, CStr(text)))
        ' An empty queue yields Nothing, which takes the default reply below.
        Dim answer As Object = If(answers.Count > 0, answers.Dequeue(), Nothing)
        ' A caption the dialog lacks is logged and then dropped. A queue out of step with the
        ' dialogs thus shows in seen instead of pressing nothing and hanging.
        If TypeOf answer Is String AndAlso Not CStr(answer).Contains("/") AndAlso findButton(dialog, CStr(answer)) Is Nothing Then
            seen.Add("no " & CStr(answer) & " button")
            answer = Nothing
        End If
        If TypeOf answer Is Action(Of Form) Then
            Dim act As Action(Of Form) = CType(answer, Action(Of Form))
            ' The action is posted rather than called, so this tick returns first. The timer can
            ' then answer any dialog the action itself opens.
            dialog.BeginInvoke(New MethodInvoker(Sub() act(dialog)))
        ElseIf TypeOf answer Is String AndAlso CStr(answer).Contains("/") Then
            chooseFile(dialog, CStr(answer))
        ElseIf answer IsNot Nothing Then
            press(dialog, CStr(answer))
        Else
            ' The default reply prefers No, then OK, and closes the dialog when it has neither.
            Dim button As Button = findButton(dialog, "No")
            If button Is Nothing Then button = findButton(dialog, "OK")
            If button Is Nothing Then dialog.Close() Else button.PerformClick()
        End If
    End Sub

#End Region

#Region "Camera"

    Private Shared ReadOnly Property cmd() As TicCommands
        Get
            ' Read afresh on each use, so a test that replaces Notify.TicCmdObj is seen here at
            ' once.
            Return Notify.TicCmdObj
        End Get
    End Property

    Private Shared Function modes() As ModeParameters
        ' Each call builds a new object and refreshes it before it is returned. Every call
        ' therefore reflects the camera at that moment, not at an earlier read.
        modes = New ModeParameters
        modes.refresh()
    End Function

    Private Shared Function dsp() As DSPParameters
        dsp = New DSPParameters
        dsp.refresh()
    End Function

    Private Shared Function calibration() As CalibrationParameters
        calibration = New CalibrationParameters
        calibration.refresh()
    End Function

    Private Shared Function temperatures() As TemperatureParameters
        temperatures = New TemperatureParameters
        temperatures.refresh()
    End Function

    Private Shared Sub manualSensitivity()
        ' Called before tests whose writes depend on manual sensitivity, and always before the
        ' form opens, so the form reads that state.
        cmd.setAutoSensitivity(False, True, True)
    End Sub

#End Region

    <Fact>
    Public Sub ReadsFillTheShownTabAndCameraRefreshRereadsIt()
        engineering(Sub()
                        ' On opening, the form already shows the mode the camera reports.
                        Assert.Equal("Currently in Mode " & modes().CurrentMode, ctl(Of Label)("lblCurrentMode").Text)
                        showTab("tabDSP")
                        Assert.Equal(dsp().Min_Dynamic_Range, CInt(ctl(Of NumericUpDown)("numMinDynamicRange").Value))
                        ' The form shows each dynamic rate at twice the camera's value. A camera
                        ' rate of 7 shows as 14, and 11 as 22 after the refresh.
                        cmd.setDynamicCalRate(7, 8, 9, 10)
                        showTab("tabCalibration")
                        Assert.Equal(14, CInt(ctl(Of NumericUpDown)("numDynCalRate1").Value))
                        cmd.setDynamicCalRate(11, 8, 9, 10)
                        ' The Refresh menu rereads the shown tab without switching tabs.
                        menu("mItemRefresh")
                        Assert.Equal(22, CInt(ctl(Of NumericUpDown)("numDynCalRate1").Value))
                        Assert.Contains("Settings read from the Camera.", popups())
                        ' Cleared so the exit needs no prompt, which keeps seen empty for the
                        ' check below.
                        SaveSettingsPending.State = False
                    End Sub)
        Assert.Empty(seen)
    End Sub

    <Fact>
    Public Sub AutoSensitivityWithDspPollingAndResetReachesTheCamera()
        engineering(Sub()
                        ' With chFactAutoMode cleared, btnCalAutoSense turns auto sensitivity off
                        ' and enables the factory calibration group.
                        check("chFactAutoMode", False)
                        click("btnCalAutoSense")
                        Assert.False(modes().Sensitivity_mode_auto)
                        Assert.True(ctl(Of GroupBox)("grpFactCal").Enabled)
                        showTab("tabMode")
                        check("chSensitivity_mode_auto", True)
                        check("chDspPolling", False)
                        check("chDspReset", True)
                        ' One click writes the sensitivity mode and both DSP flags, each of which
                        ' is checked on the camera.
                        click("btnModesSensitivity")
                        Assert.True(modes().Sensitivity_mode_auto)
                        Assert.False(cmd.getBuildStatus().DspPollingActive)
                        Assert.True(cmd.getBuildStatus().DspAutoReset)
                        ' A write to the camera marks settings as unsaved. The flag is cleared
                        ' right after so the exit does not prompt.
                        Assert.True(SaveSettingsPending.State)
                        SaveSettingsPending.State = False
                    End Sub)
    End Sub

    <Fact>
    Public Sub ChangeModeSwitchesTheCameraMode()
        manualSensitivity()
        engineering(Sub()
                        ' Index 1 of cmbModeChange selects mode 1 in this run, and the label
                        ' follows the camera.
                        ctl(Of ComboBox)("cmbModeChange").SelectedIndex = 1
                        click("btnChangeMode")
                        Assert.Equal(1, modes().CurrentMode)
                        Assert.Equal("Currently in Mode 1", ctl(Of Label)("lblCurrentMode").Text)
                        showTab("tabMode")
                        ctl(Of ComboBox)("cmbModes").SelectedIndex = 2
                        click("btnModesApply")
                        Assert.Equal(2, modes().CurrentMode)
                        ' A mode no combo lists is read as the camera's mode, with no error.
                        cmd.setCameraMode(3)
                        menu("mItemRefresh")
                        showTab("tabCalibration")
                        Assert.Equal("Currently in Mode 3", ctl(Of Label)("lblCurrentMode").Text)
                        ' Put back so later tests start from mode 0.
                        cmd.setCameraMode(0)
                    End Sub)
    End Sub

    <Fact>
    Public Sub BiasAndIntegrationForTheCurrentModeAndForAllModes()
        manualSensitivity()
        ' Bias and integration writes go to the camera's current mode, so it is fixed at 0 first.
        cmd.setCameraMode(0)
        engineering(Sub()
                        ' 9000 counts, long integration, reaches Vfid_mode0.
                        ctl(Of TicControlLibrary.VoltageTracker)("numVfid").Counts = 9000
                        ctl(Of RadioButton)("optCalIntLong").Checked = True
                        click("btnCalibVoltsWrite")
                        Assert.Equal(9000, modes().Vfid_mode0)
                        Assert.True(modes().Long_integration_mode_0)
                        showTab("tabMode")
                        ctl(Of TicControlLibrary.VoltageTracker)("SkimMode1").Counts = 5000
                        click("btnModeWrite")
                        Assert.Equal(5000, modes().Vskimming_mode1)
                        ' 20000 counts is outside the tracker's limits. The write is refused with
                        ' a balloon title, and Vfid_mode1 keeps its old value.
                        ctl(Of TicControlLibrary.VoltageTracker)("FidMode1").Counts = 20000
                        click("btnModeWrite")
                        Assert.Equal("Cannot Proceed Value(s) Out of Range", ctl(Of TicControlLibrary.TicButton)("btnModeWrite").BalloonTitle)
                        Assert.NotEqual(20000, modes().Vfid_mode1)
                    End Sub)
    End Sub

    <Fact>
    Public Sub FactoryCalibrationStoresTheTemperaturesAndReportsDeadPixels()
        manualSensitivity()
        ' The factory calibration raises six dialogs in a row: the first five are answered OK and
        ' the last No. One of them carries the dead pixel count.
        For Each answer As String In {"OK", "OK", "OK", "OK", "OK", "No"}
            answers.Enqueue(answer)
        Next
        engineering(Sub()
                        number("numCalibColdTemp", 15)
                        number("numCalibHotTemp", 45)
                        click("btnFactoryCal")
                    End Sub)
        ' Read after the form has closed, so these are the stored values and not just what the
        ' spinners show.
        Assert.Equal(15, temperatures().Target_temp_first_point)
        Assert.Equal(45, temperatures().Target_temp_second_point)
        Assert.Contains(seen, Function(text) text.StartsWith("Dead Pixel Count = "))
    End Sub

    <Fact>
    Public Sub DynamicCalibrationRatesInSecondsAndForceNow()
        engineering(Sub()
                        ' Shown values 10 and 40 are stored as 5 and 20.
                        number("numDynCalRate1", 10)
                        number("numDynCalRate4", 40)
                        click("btnUpdateDynCalRate")
                        Assert.Equal(5, calibration().Dynamic_rate_one)
                        Assert.Equal(20, calibration().Dynamic_rate_four)
                        ' 11 is odd, so the update is refused with a balloon and the camera keeps
                        ' 5.
                        number("numDynCalRate1", 11)
                        click("btnUpdateDynCalRate")
                        Assert.Equal(5, calibration().Dynamic_rate_one)
                        Assert.StartsWith("Cannot Proceed Rate(s) must be in steps of 2", ctl(Of TicControlLibrary.TicButton)("btnUpdateDynCalRate").BalloonTitle)
                        ' btnDynamicCal forces a calibration now, and the camera's acknowledgement
                        ' comes back as a popup.
                        click("btnDynamicCal")
                        Assert.Contains("Acknowledged by Camera.", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationHistogramShownAndRemoved()
        engineering(Sub()
                        ' Each histogram command is confirmed by its own popup, which popups also
                        ' closes.
                        click("btnDisplayHistogram")
                        Assert.Contains("Histogram Displayed", popups())
                        click("btnRemoveHistogram")
                        Assert.Contains("Histogram Removed", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub ShutterMotorTypeIsWrittenToTheCamera()
        engineering(Sub()
                        ' Piezo is written as 1 and solenoid as 0.
                        ctl(Of RadioButton)("radbtnShutterMotorPiezo").Checked = True
                        click("btnPiezoMotorControl")
                        Assert.Equal(1, calibration().ShutterMotor)
                        ctl(Of RadioButton)("radbtnShutterMotorSolenoid").Checked = True
                        click("btnPiezoMotorControl")
                        Assert.Equal(0, calibration().ShutterMotor)
                    End Sub)
    End Sub

    <Fact>
    Public Sub DspImageProcessingParametersAreWritten()
        engineering(Sub()
                        showTab("tabDSP")
                        number("numMinDynamicRange", 7)
                        number("numTempColWord2", 1234)
                        ' Flipped from whatever was read, so the write is a real change. It is
                        ' read back because check changes it.
                        check("ch_GammaFilterEnabled", Not ctl(Of CheckBox)("ch_GammaFilterEnabled").Checked)
                        Dim gamma As Boolean = ctl(Of CheckBox)("ch_GammaFilterEnabled").Checked
                        click("btnDspWrite")
                        Assert.Equal(7, dsp().Min_Dynamic_Range)
                        Assert.Equal(1234, dsp().ColourTempParameterWord2)
                        Assert.Equal(gamma, dsp().GammaFilterEnabled)
                        ' 25 is beyond the form's limit, so the camera keeps 7.
                        number("numMinDynamicRange", 25)
                        click("btnDspWrite")
                        Assert.Equal(7, dsp().Min_Dynamic_Range)
                        Assert.Equal("Cannot Proceed Value(s) Out of Range", ctl(Of TicControlLibrary.TicButton)("btnDspWrite").BalloonTitle)
                    End Sub)
    End Sub

    <Fact>
    Public Sub MtfFocusTestZoomsInForTheVerdictThenOut()
        ' The two Measure Focus dialogs are answered with the PASS and FAIL captions in turn.
        answers.Enqueue("PASS")
        answers.Enqueue("FAIL")
        engineering(Sub()
                        showTab("tabDSP")
                        click("btnDisplayMTF")
                        ' Split gives an exact element match, so "Pass" is not found merely as
                        ' part of a longer text.
                        Assert.Contains("Pass", popups().Split("|"c))
                        ' After the verdict the camera is zoomed out again.
                        Assert.False(cmd.getDisplaySettings(True).ZoomX2)
                        click("btnDisplayMTF")
                        Assert.Contains("Fail", popups().Split("|"c))
                        ' The form returns to its normal window state after each measurement.
                        Assert.Equal(FormWindowState.Normal, form.WindowState)
                        ' Cleared so the exit adds nothing to seen beyond the two dialogs.
                        SaveSettingsPending.State = False
                    End Sub)
        Assert.Equal({"Measure Focus", "Measure Focus"}, seen)
    End Sub

    <Fact>
    Public Sub DisplaySettingsWrittenCopiedAndRestored()
        engineering(Sub()
                        showTab("tabDisplaySettings")
                        ' Flipped so the write can be seen. The expected value is read back after
                        ' the change.
                        check("chTempBarVisible", Not ctl(Of CheckBox)("chTempBarVisible").Checked)
                        Dim tempBar As Boolean = ctl(Of CheckBox)("chTempBarVisible").Checked
                        check("chAuthSpot", False)
                        click("btnDisplayTempWrite")
                        ' btnDisplayTempWrite reaches getDisplaySettings(False).
                        ' btnCopyDisplaySettings then carries it to getDisplaySettings(True).
                        Assert.Equal(tempBar, cmd.getDisplaySettings(False).TempBar)
                        Assert.False(cmd.getDisplaySettings(False).SpotSensorAuthorisation)
                        click("btnCopyDisplaySettings")
                        Assert.Equal(tempBar, cmd.getDisplaySettings(True).TempBar)
                        ' The second entry of cmbDisplaySettings is chosen before the text colour
                        ' is set, so the permanent write lands in getDisplaySettings(True).
                        ctl(Of ComboBox)("cmbDisplaySettings").SelectedIndex = 1
                        ctl(Of ComboBox)("cmbTextColour").SelectedItem = "Black"
                        click("btnDisplayPermWrite")
                        Assert.Equal(DisplaySettings.COLOUR.BLACK, cmd.getDisplaySettings(True).TextColour)
                        Assert.Equal("Black", ctl(Of ComboBox)("cmbTextColour").Text)
                        ' Restoring defaults sets spot sensor authorisation back on.
                        click("btnDisplayRestoreDefault")
                        Assert.True(cmd.getDisplaySettings(False).SpotSensorAuthorisation)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ScModelsShowAndWriteTheCamerasColourTheme()
        ' The model is global, so it is saved and set back in the Finally, even if the job fails.
        Dim model As String = Utilities.TicBuild.Config.model
        ' The camera is given a known theme before the form opens, so the combo must show what the
        ' camera holds.
        Dim display As DisplaySettings = cmd.getDisplaySettings(False)
        display.ColourTheme = ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
        cmd.setDisplaySettings(False, display.compile())
        Utilities.TicBuild.Config.model = "P7225"
        Try
            engineering(Sub()
                            showTab("tabDisplaySettings")
                            Assert.Equal(New ColourPalette().getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT), ctl(Of ComboBox)("cmbColourThemes").Text)
                            click("btnDisplayTempWrite")
                        End Sub)
        Finally
            Utilities.TicBuild.Config.model = model
        End Try
        ' Checked after the form has closed: writing with the colour theme combo shown keeps the
        ' camera's theme.
        Assert.Equal(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT, cmd.getDisplaySettings(False).ColourTheme)
    End Sub

    <Fact>
    Public Sub CsvAndNetworkIniAreGeneratedAndLoadedBack()
        Dim csv As String = Path.Combine(dir, "settings.csv")
        ' The same path answers two file dialogs: the save for generating and the open for
        ' loading.
        answers.Enqueue(csv)
        answers.Enqueue(csv)
        engineering(Sub()
                        showTab("tabDisplaySettings")
                        Dim tempBar As Boolean = ctl(Of CheckBox)("chTempBarVisible").Checked
                        click("btnGenInitFile")
                        Assert.Contains("Training Bar," & tempBar & ",", File.ReadAllText(csv))
                        ' Generating the CSV also writes an ini file beside it. That file holds
                        ' the DSP's IP bytes, joined most significant first with dots.
                        Assert.Contains("IP," & String.Join(".", New Integer() {dsp().IP_address_byte0_MSB, dsp().IP_address_byte1, dsp().IP_address_byte2, dsp().IP_address_byte3_LSB}) & ",", File.ReadAllText(Path.Combine(dir, "vellatix_Argus4_ip.ini")))
                        ' Flipped so that loading the file must set the box back.
                        check("chTempBarVisible", Not tempBar)
                        click("btnLoadInitFile")
                        Assert.Equal(tempBar, ctl(Of CheckBox)("chTempBarVisible").Checked)
                        Assert.Contains("Saved", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavedAsXmlAndOpenedBack()
        Dim xml As String = Path.Combine(dir, "engineering.xml")
        Dim notXml As String = Path.Combine(dir, "engineering.txt")
        File.WriteAllText(notXml, "not settings")
        ' The camera holds 12, shown as 24, when the settings are saved. It is then changed to 13,
        ' which would show as 26. Seeing 24 after opening proves the file was read, not the
        ' camera.
        cmd.setDynamicCalRate(12, 8, 9, 10)
        answers.Enqueue(xml)
        ' Each file dialog is followed by a result message answered OK. The last file is not XML
        ' and is refused.
        answers.Enqueue("OK")
        answers.Enqueue(xml)
        answers.Enqueue("OK")
        answers.Enqueue(notXml)
        answers.Enqueue("OK")
        engineering(Sub()
                        menu("mItemSaveFile")
                        cmd.setDynamicCalRate(13, 8, 9, 10)
                        menu("mItemOpenFile")
                        Assert.Equal(24, CInt(ctl(Of NumericUpDown)("numDynCalRate1").Value))
                        menu("mItemOpenFile")
                        SaveSettingsPending.State = False
                    End Sub)
        ' Filtered because the file dialogs also add their titles to seen.
        Assert.Equal({"Settings Saved.", "Settings Loaded.", "Could not open selected file"}, seen.Where(Function(t) t.StartsWith("Settings") OrElse t.StartsWith("Could")).ToArray())
    End Sub

    <Fact>
    Public Sub PixelCorrectionMovesKillsRestoresAndListsPixels()
        ' Answers the warning that reading dead pixels is slow, which is the only dialog here.
        answers.Enqueue("Yes")
        engineering(Sub()
                        showTab("tabPixel")
                        click("cmdEnterCorrection")
                        Assert.True(ctl(Of Button)("cmdExitCorrection").Enabled)
                        Assert.True(ctl(Of GroupBox)("grpEdit").Enabled)
                        number("numRows", 10)
                        number("numCols", 20)
                        ' Releasing the mouse on the east panel moves the column from 20 to 21.
                        invoke(ctl(Of Panel)("pnlEast"), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        Assert.Equal(21, CInt(ctl(Of NumericUpDown)("numCols").Value))
                        number("numRows", 0)
                        ' Moving north from row 0 is not checked, and it must not fail the job.
                        invoke(ctl(Of Panel)("pnlNorth"), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        number("numRows", 10)
                        click("btnKillPixel")
                        Dim killed As DataGrid = ctl(Of DataGrid)("killPixDataGrid")
                        ' Row 0 of the killed pixel grid holds the row, 10, in column 1 and the
                        ' column, 21, in column 2.
                        Assert.Equal(New Object() {10, 21}, {killed.Item(0, 1), killed.Item(0, 2)})
                        Dim cell As Rectangle = killed.GetCellBounds(0, 1)
                        ' Hovering over the cell picks the row that mnuRestore acts on.
                        invoke(killed, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, cell.X + 2, cell.Y + 2, 0))
                        ctl(Of MenuItem)("mnuRestore").PerformClick()
                        ' Restoring the only killed pixel leaves the camera's list empty.
                        Assert.Equal(0, cmd.getKilledPixels().Count)
                        click("readDeadpix")
                        Assert.Contains("Dead Pixels successfully read.", popups())
                        Assert.NotNull(ctl(Of DataGrid)("deadPixDataGrid").DataSource)
                        click("cmdExitCorrection")
                        Assert.False(ctl(Of GroupBox)("grpEdit").Enabled)
                    End Sub)
        Assert.Equal({"Reading Dead Pixels may take a while..."}, seen)
    End Sub

    <Fact>
    Public Sub TemperatureAndHumidityThresholds()
        engineering(Sub()
                        showTab("tabTemp")
                        number("numPeltier_too_hot_temp", 60)
                        number("numHeatsink_too_hot_temp", 70)
                        number("numHumidityWarningThreshold", 80)
                        number("numHumidityResetThreshold", 65)
                        click("btnApplyTempSettings")
                        Assert.Equal({60, 70, 80, 65}, {temperatures().Peltier_too_hot_temp, temperatures().Heatsink_too_hot_temp, temperatures().HumidityWarningThreshold, temperatures().HumidityResetThreshold})
                        number("numHumidityWarningThreshold", 150)
                        click("btnApplyTempSettings")
                        Assert.Equal(80, temperatures().HumidityWarningThreshold)
                        Assert.Equal("Cannot Proceed Value(s) Out of Range", ctl(Of TicControlLibrary.TicButton)("btnApplyTempSettings").BalloonTitle)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CameraDateAndTimeAreSent()
        engineering(Sub()
                        showTab("tabTimeDate")
                        ' Live update is off so the clock does not overwrite the values typed
                        ' next.
                        check("chUpdate", False)
                        ctl(Of MonthCalendar)("monthCalendar").SetDate(New Date(2031, 5, 17))
                        number("numHours", 13)
                        number("numMinutes", 45)
                        click("btnSendDateTime")
                        Assert.Contains("Saved to the camera.", popups())
                        Dim clock As Utilities.Time.Rtc = cmd.getRTC()
                        Assert.Equal({2031, 5, 17, 13, 45}, {clock.Years, clock.Months, clock.Days, clock.Hours, clock.Minutes})
                        ctl(Of RadioButton)("optCamera").Checked = True
                        check("chUpdate", True)
                        ' With live update on and the camera as source, the form's timer needs
                        ' some time running before the fields show the camera's clock.
                        pump(1500)
                        Assert.Equal(13, CInt(ctl(Of NumericUpDown)("numHours").Value))
                        check("chUpdate", False)
                        ' A date earlier than the form accepts is rejected with a popup instead of
                        ' being sent.
                        ctl(Of MonthCalendar)("monthCalendar").SetDate(New Date(1999, 12, 31))
                        click("btnSendDateTime")
                        Assert.Contains("The date and time could not be set on the camera.", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub NetworkAddressAndStreamingTemporaryAndPermanent()
        engineering(Sub()
                        showTab("tabNetwork")
                        number("numIPaddress_byte3_LSB", 77)
                        ' The temporary and permanent network buttons write the same DSP fields.
                        click("btnTempNetworkApply")
                        Assert.Equal(77, dsp().IP_address_byte3_LSB)
                        number("numMACaddress_byte5_LSB", &H5A)
                        click("btnNetworkApply")
                        Assert.Equal(&H5A, dsp().Mac_address_byte5_LSB)
                        check("chMPEG4StreamingVideo", True)
                        click("btnTempStreamingVideo")
                        Assert.True(dsp().MPEG4StreamingVideo)
                        check("chMPEG4StreamingVideo", False)
                        click("btnStreamingVideo")
                        Assert.False(dsp().MPEG4StreamingVideo)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SerialNumberWithItsGeneratedMacAddress()
        ' The serial number dialog is answered by clicking its HR320 box.
        answers.Enqueue(New Action(Of Form)(Sub(dialog) invoke(dialog.Controls.OfType(Of CheckBox)().First(Function(c) c.Text = "HR320"), "OnClick", EventArgs.Empty)))
        engineering(Sub()
                        showTab("tabSystem")
                        number("numSerialNum", &H123)
                        click("btnSerialNumApply")
                        Dim status As ArrayList = cmd.getStatusReport()
                        ' Serial 0x123 is stored as high byte 1 in element 12 and low byte 0x23 in
                        ' element 13: 1 * 256 + 0x23.
                        Assert.Equal(&H123, CInt(status(12)) * 256 + CInt(status(13)))
                        ' The last MAC byte becomes the serial's low byte, 0x23.
                        Assert.Equal({&H41, &H23}, {dsp().Mac_address_byte4, dsp().Mac_address_byte5_LSB})
                    End Sub)
    End Sub

    <Fact>
    Public Sub StoredRecordsResetSelectedOrAll()
        engineering(Sub()
                        showTab("tabSystem")
                        ' With no box ticked, the form reports that no record is selected and
                        ' resets nothing.
                        click("btnResetRecords")
                        Assert.Contains("No Record Selected.", popups())
                        check("chResetColdStarts", True)
                        click("btnResetRecords")
                        Assert.Contains("Requested records have been reset.", popups())
                        ' Element 15 of the status report reads 0 once the cold-start record is
                        ' reset.
                        Assert.Equal(0, CInt(cmd.getStatusReport()(15)))
                        click("btnResetAllRecords")
                        Assert.Contains("All records have been reset.", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub MicroResetWaitsForThePowerUpAndDropsUnsavedSettings()
        ' 21 is saved and 22 is left unsaved. A micro reset reloads the saved settings, so 21 is
        ' read afterwards.
        cmd.setDynamicCalRate(21, 8, 9, 10)
        cmd.saveCurrentSettings()
        cmd.setDynamicCalRate(22, 8, 9, 10)
        Dim icon As Image = Nothing
        answers.Enqueue(New Action(Of Form)(Sub(dialog)
                                                icon = CType(part(dialog, "picMsgIcon"), PictureBox).Image
                                                ' A one-second power-up wait keeps the test short.
                                                CType(part(dialog, "numCameraPowerUpWait"), NumericUpDown).Value = 1
                                                CType(part(dialog, "btnYes"), Button).PerformClick()
                                            End Sub))
        engineering(Sub()
                        showTab("tabSystem")
                        click("btnResetMicro")
                        Assert.Contains("Micro Reset.", popups())
                        SaveSettingsPending.State = False
                    End Sub)
        Assert.NotNull(icon)
        Assert.Equal({"Are you sure?", ""}, seen)
        Assert.Equal(21, calibration().Dynamic_rate_one)
    End Sub

    <Fact>
    Public Sub BootloaderStartsThePicProgrammerThenSwitchesTheCamera()
        ' The stub is named by the TIC_PIC_PROGRAMMER variable, and it records its start in the
        ' file named by TIC_PIC_PROGRAMMER_LOG.
        Dim programmer As String = stub("picprogrammer", "P1618QP")
        Dim started As String = Path.Combine(dir, "programmer.log")
        Environment.SetEnvironmentVariable("TIC_PIC_PROGRAMMER_LOG", started)
        ' The answers come in order: Yes to the first confirmation, OK to the "could not be
        ' executed" message, and Yes to the second confirmation.
        answers.Enqueue("Yes")
        answers.Enqueue("OK")
        answers.Enqueue("Yes")
        Try
            engineering(Sub()
                            showTab("tabSystem")
                            ' The first click points at a program the test never created, so the
                            ' attempt fails and the camera stays out of bootloader mode.
                            Environment.SetEnvironmentVariable("TIC_PIC_PROGRAMMER", Path.Combine(dir, "P1618QP.exe"))
                            click("btnBootloader")
                            Assert.False(Utilities.TicBuild.Config.enteredBootloaderMode)
                            Environment.SetEnvironmentVariable("TIC_PIC_PROGRAMMER", programmer)
                            click("btnBootloader")
                            Assert.Contains("Successfully Entered Bootloader Mode", popups())
                            Assert.True(Utilities.TicBuild.Config.enteredBootloaderMode)
                        End Sub)
            Assert.Contains("P1618QP started", logText(started))
            Assert.Equal("PIC18F/PIC16F Quick Programmer could not be executed from " & Path.Combine(dir, "P1618QP.exe"), seen(1))
        Finally
            ' Global flags and environment variables are reset even when the test fails.
            Utilities.TicBuild.Config.enteredBootloaderMode = False
            Environment.SetEnvironmentVariable("TIC_PIC_PROGRAMMER", Nothing)
            Environment.SetEnvironmentVariable("TIC_PIC_PROGRAMMER_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub DspProgramMemoryErased()
        answers.Enqueue("Yes")
        engineering(Sub()
                        showTab("tabSystem")
                        click("btnEraseDSP")
                    End Sub)
        Assert.Equal(0, cmd.getBuildStatus().DSPChecksum)
        ' The confirmation is followed by one untitled dialog, answered by default.
        Assert.Equal({"Erase the DSP’s program memory?", ""}, seen)
    End Sub

    <Fact>
    Public Sub NewDspCodeUploadedBlockByBlock()
        Dim code As String = Path.Combine(dir, "dsp.bin")
        ' An upper bound of 40000 makes 40001 bytes, valued i Mod 251.
        Dim bytes(40000) As Byte
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = CByte(i Mod 251)
        Next
        File.WriteAllBytes(code, bytes)
        ' Erased first, so the checksum below covers only this upload.
        cmd.eraseDspProgramMemory()
        Dim uploaded As Boolean
        Dim cancelled As Boolean
        answers.Enqueue(New Action(Of Form)(Sub(dialog)
                                                Dim link As UsbConnection = mainWindow().getNotifier.USBConnectionObj
                                                ' With the link open the upload succeeds. With the
                                                ' link closed it returns False, and the link is then
                                                ' reopened at 115200 baud for later tests.
                                                uploaded = CType(dialog, frmDSPupgrade).uploadDspCode(code)
                                                link.close()
                                                cancelled = Not CType(dialog, frmDSPupgrade).uploadDspCode(code)
                                                link.open()
                                                link.setBaud(115200)
                                                dialog.Close()
                                            End Sub))
        ' The failed upload's dialogs are answered by retrying block 1 once and then cancelling.
        answers.Enqueue("Retry Block # 1")
        answers.Enqueue("Cancel Upload")
        engineering(Sub()
                        showTab("tabSystem")
                        click("btnNewDspCode")
                        Assert.True(form.Visible)
                    End Sub)
        Assert.True(uploaded)
        Assert.True(cancelled)
        ' Three dialogs are seen: the upgrade form and the two raised by the failed upload.
        Assert.Equal(3, seen.Count)
        ' The checksum is the 16-bit sum of the uploaded bytes plus 255 for each of the remaining
        ' 65536 - 40001 = 25535 bytes.
        Assert.Equal((bytes.Sum(Function(b) CInt(b)) + 255 * (65536 - bytes.Length)) And &HFFFF, cmd.getBuildStatus().DSPChecksum)
    End Sub

    <Fact>
    Public Sub MicroDefaultsRestored()
        ' 50 differs from the default, so the restore must change it. The default rate reads 3.
        cmd.setDynamicCalRate(50, 50, 50, 50)
        answers.Enqueue("Yes")
        engineering(Sub()
                        showTab("tabSystem")
                        click("btnRestoreFactoryDefaults")
                        Assert.Contains("Factory Defaults Restored", popups())
                        SaveSettingsPending.State = False
                    End Sub)
        Assert.Equal(3, calibration().Dynamic_rate_one)
    End Sub

    <Fact>
    Public Sub LensShutterForcedClosedAndOpen()
        engineering(Sub()
                        showTab("tabSystem")
                        ' RadioButton2 and optOpenLens are applied in turn, and each gets the same
                        ' success popup.
                        ctl(Of RadioButton)("RadioButton2").Checked = True
                        click("btnApplyLensState")
                        Assert.Contains("Settings successfully applied to the Camera.", popups())
                        ctl(Of RadioButton)("optOpenLens").Checked = True
                        click("btnApplyLensState")
                        Assert.Contains("Settings successfully applied to the Camera.", popups())
                    End Sub)
    End Sub

    <Fact>
    Public Sub NineHertzOperationRequested()
        ' The two Yes answers confirm the 9 Hz request. The form stays open afterwards.
        answers.Enqueue("Yes")
        answers.Enqueue("Yes")
        engineering(Sub()
                        showTab("tabSystem")
                        click("btn9Hz")
                        Assert.Contains("9Hz Operation Request Sent.", popups())
                        Assert.True(form.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub BuildStatusAndErrorReportShown()
        engineering(Sub()
                        showTab("tabSystem")
                        ' The second line of the build status shows the micro code version after a
                        ' tab.
                        Assert.Equal("Micro Code Version:" & vbTab & "1.06", ctl(Of RichTextBox)("txtBuildStatus").Lines(1))
                        Assert.NotEqual("", ctl(Of RichTextBox)("txtErrorStatus").Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveSettingsAndTheSavePromptOnClose()
        manualSensitivity()
        answers.Enqueue("Yes")
        engineering(Sub()
                        ' Saving clears the pending flag, and the next write sets it again.
                        click("btnSave")
                        Assert.Contains("Saved", popups())
                        Assert.False(SaveSettingsPending.State)
                        click("btnCalibVoltsWrite")
                        Assert.True(SaveSettingsPending.State)
                    End Sub)
        ' Leaving with unsaved changes asks to save. The queued Yes saves them, which clears the
        ' flag.
        Assert.Equal({"Settings have been changed. Save them permanently to the camera?"}, seen)
        Assert.False(SaveSettingsPending.State)
    End Sub

    <Fact>
    Public Sub LogEnabledAndViewedFromTheMenu()
        ' The log setting is global, so its old value is restored afterwards.
        Dim wasEnabled As Boolean = Log.Enabled
        engineering(Sub()
                        menu("mItmEnableLog")
                        Assert.NotEqual(wasEnabled, Log.Enabled)
                        menu("mItmLog")
                        ' The viewer is opened by the form and found on it by name, then closed by
                        ' the test.
                        Dim viewer As Form = CType(part(form, "frmViewLog"), Form)
                        Assert.True(viewer.Visible)
                        viewer.Close()
                    End Sub)
        Log.Enabled = wasEnabled
    End Sub

    <Fact>
    Public Sub WithoutCameraTheFormOpensDisabledAndSaysSo()
        Dim linked As TicCommands = Notify.TicCmdObj
        ' This test opens the form with Show and not through engineering, because it must see the
        ' form's state without a camera.
        UiThread.run(Sub()
                         Dim answerTimer As New Timer With {.Interval = 50}
                         AddHandler answerTimer.Tick, AddressOf answer
                         answerTimer.Start()
                         ' Without a command object the form disables its tabs and says so in a
                         ' message box, which the timer answers.
                         Notify.TicCmdObj = Nothing
                         Try
                             form = New frmEngineering
                             form.Show()
                             ' Lets the form's Load run and its message box be shown and answered
                             ' before the check.
                             Application.DoEvents()
                             Assert.False(ctl(Of TabControl)("engineeringTab").Enabled)
                         Finally
                             ' Restored in the Finally so later tests keep the camera. The form
                             ' itself is left for Dispose to remove.
                             Notify.TicCmdObj = linked
                             answerTimer.Dispose()
                         End Try
                     End Sub)
        Assert.Equal({"Camera not connected." & vbCrLf & "Functionality Disabled."}, seen)
    End Sub

    <Fact>
    Public Sub AnUnpluggedCameraIsReportedAtTheNextRead()
        engineering(Sub()
                        ' With TIC_CAMERA set to none, reconnecting loses the camera. The next tab
                        ' read reports the disconnection and disables that tab.
                        Environment.SetEnvironmentVariable("TIC_CAMERA", "none")
                        Try
                            mainWindow().getNotifier.connect(True)
                            showTab("tabDSP")
                            Assert.Contains(frmConnect.CAMERA_DISCONNECTED, popups())
                            Assert.False(ctl(Of TabPage)("tabDSP").Enabled)
                        Finally
                            ' The variable is cleared and the camera reconnected, even on failure,
                            ' so later tests find it connected.
                            Environment.SetEnvironmentVariable("TIC_CAMERA", Nothing)
                            mainWindow().getNotifier.connect(True)
                        End Try
                    End Sub)
    End Sub

End Class
