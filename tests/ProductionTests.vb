Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports TIC

''' <summary>
''' The production jobs through their forms as the Production menu opens them, against the camera
''' stand-in; the operator's answers to each dialog come from DialogAnswers.
''' </summary>
<Collection("Camera link")>
Public Class ProductionTests
    Implements IDisposable

    ''' <summary>
    ''' Answers the modal dialogs a job opens, from a timer that runs inside their message loops.
    ''' Each answer names the dialog (part of its name or caption, "" for any) and the button to
    ''' press ("" closes it), after an optional fill-in. A dialog that is not the next answer's is
    ''' closed and recorded in Unexpected, so no test waits on a dialog.
    ''' </summary>
    Private Class DialogAnswers
        Implements IDisposable

        Private WithEvents ticker As New Timer
        Private ReadOnly answers As New Queue(Of Tuple(Of String, String, Action(Of Form)))
        Private waited As Integer
        Private pressing As Boolean
        ' Forms already open (a step's own form) are not this job's dialogs.
        Private ReadOnly already As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Public ReadOnly Unexpected As New List(Of String)

        Public Sub New()
            ticker.Interval = 100
            ticker.Start()
        End Sub

        Public Function Answer(dialog As String, button As String, Optional fill As Action(Of Form) = Nothing) As DialogAnswers
            answers.Enqueue(Tuple.Create(dialog, button, fill))
            Return Me
        End Function

        Public ReadOnly Property AllUsed As Boolean
            Get
                Return answers.Count = 0 And Unexpected.Count = 0
            End Get
        End Property

        Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
            If pressing Then Return
            Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible And f.Modal And Not already.Contains(f))
            If top Is Nothing Then Return
            Dim nextAnswer = If(answers.Count > 0, answers.Peek(), Nothing)
            If nextAnswer Is Nothing OrElse Not (top.Name & "|" & top.Text).Contains(nextAnswer.Item1) Then
                ' A message box keeps its message in a field of its own.
                Unexpected.Add(top.Name & " '" & top.Text & "' " & String.Join(" ", top.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
                    .Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(top)))))
                top.Close()
                Return
            End If
            Dim target As Button = If(nextAnswer.Item2 = "", Nothing, findButton(top, nextAnswer.Item2))
            If nextAnswer.Item2 <> "" AndAlso (target Is Nothing OrElse Not target.Enabled) Then
                ' The dialog may still be busy; one that never offers the button is given up.
                waited += 1
                If waited > 100 Then
                    Unexpected.Add(top.Name & " without " & nextAnswer.Item2)
                    top.Close()
                End If
                Return
            End If
            waited = 0
            answers.Dequeue()
            If nextAnswer.Item3 IsNot Nothing Then nextAnswer.Item3.Invoke(top)
            ' Posted, so that the dialogs the press opens run after this tick (Mono holds a timer
            ' while its tick runs).
            pressing = True
            top.BeginInvoke(New MethodInvoker(Sub()
                                         pressing = False
                                         If target Is Nothing Then top.Close() Else target.PerformClick()
                                     End Sub))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ticker.Stop()
            ticker.Dispose()
        End Sub
    End Class

    Private Shared ReadOnly playerLog As String = Path.Combine(Path.GetTempPath(), "tic-videoplayer-test.log")
    Private ReadOnly keptPlayer As String = VideoPlayer.Player

    ''' <summary>
    ''' Shows the main window as Sub Main does, connects its notifier to the stand-in and chooses
    ''' the video player stand-in.
    ''' </summary>
    Private Shared Function connect() As TicCommands
        mainWindow().getNotifier.connect(True)
        Assert.Equal(ConnectionState.State.connected, ConnectionState.CurrentState)
        VideoPlayer.Player = stub("videoplayer", "videoplayer.sh")
        Environment.SetEnvironmentVariable("TIC_VIDEOPLAYER_LOG", playerLog)
        File.Delete(playerLog)
        Return Notify.TicCmdObj
    End Function

    ''' <summary>
    ''' The program setting the jobs change goes back as it was.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        VideoPlayer.Player = keptPlayer
    End Sub

    Private Shared Function ctl(form As Form, name As String) As Button
        Return CType(part(form, name), Button)
    End Function

    ''' <summary>
    ''' Presses a step's button with the answers its dialogs need and returns the text of its
    ''' result button.
    ''' </summary>
    Private Shared Function runStep(form As Form, button As String, result As String, answers As DialogAnswers) As String
        Using answers
            ctl(form, button).PerformClick()
            Assert.True(answers.AllUsed, button & ": " & String.Join(", ", answers.Unexpected))
        End Using
        Return ctl(form, result).Text
    End Function

    <Fact>
    Public Sub CameraFirstSetupRunsEachStepToPass()
        UiThread.run(Sub()
            Dim cmd As TicCommands = connect()
            Dim g As gui = mainWindow()
            Dim failure As Exception = Nothing
            Dim vfid As Integer
            ' Opened from the Production menu; its steps run while it is shown, then EXIT closes it.
            Using answers As DialogAnswers = New DialogAnswers().Answer("frmProductionSetupSubAssembly", "EXIT", _
                    Sub(form)
                        Try
                            vfid = runFirstSetup(form, cmd)
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
                CType(part(g, "mnuItemNewSubassembly"), MenuItem).PerformClick()
                If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
                Assert.True(answers.AllUsed, String.Join(", ", answers.Unexpected))
            End Using
            ' EXIT after the pretest saved the biases from before it: they are kept over a reset.
            cmd.resetTarget()
            Dim modes As New ModeParameters
            modes.refresh()
            Assert.Equal(vfid, modes.Vfid_mode0)
            ' Afterwards the main window follows the camera leaving and coming back.
            Environment.SetEnvironmentVariable("TIC_CAMERA", "none")
            Try
                invoke(g.getNotifier, "deviceTimer_Tick", Nothing, EventArgs.Empty)
                Assert.False(CType(part(g, "btnLiveCam"), Button).Enabled)
            Finally
                Environment.SetEnvironmentVariable("TIC_CAMERA", Nothing)
            End Try
            invoke(g.getNotifier, "deviceTimer_Tick", Nothing, EventArgs.Empty)
            Assert.True(CType(part(g, "btnLiveCam"), Button).Enabled)
        End Sub)
    End Sub

    Private Shared Function runFirstSetup(form As Form, cmd As TicCommands) As Integer
        Assert.False(ctl(form, "btnSetStartingValues").Enabled)

        Assert.Equal("PASS", runStep(form, "btnUSBTest", "btnUSBsetupResult", New DialogAnswers().Answer("USB Settings", "Close")))
        ' The serial number starts at 0, out of range: Save refuses it until the operator types one.
        Assert.Equal("PASS", runStep(form, "btnSetStartingValues", "btnStartingValuesResult", New DialogAnswers() _
            .Answer("frmProductionTicBuildType", "HR320 Standard").Answer("Starting Values", "Save") _
            .Answer("Starting Values", "Save", Sub(f) CType(f.Controls.Find("numSerialNum", True)(0), NumericUpDown).Value = 1234)))
        Assert.Equal(1234, CInt(cmd.getStatusReport()(12)) * 256 + CInt(cmd.getStatusReport()(13)))
        Assert.True(cmd.splashSaved(True) And cmd.splashSaved(False))
        Assert.Equal(Date.Now.Year, cmd.getRTC().Years)
        Assert.Equal("PASS", runStep(form, "btnResetRunTime", "btnResetCntrResult", New DialogAnswers().Answer("", "Yes")))
        Assert.Equal("PASS", runStep(form, "btnViewReport", "btnViewReportResult", New DialogAnswers() _
            .Answer("View Report", "View Status Report").Answer("frmStatusReport", "").Answer("View Report", "PASS")))
        Assert.Equal("PASS", runStep(form, "btnStreamVideo", "btnStreamVideoResult", New DialogAnswers().Answer("Graphics Check", "Yes")))
        Assert.StartsWith("rtsp://", logText(playerLog))
        ' A failed focus test puts the camera's own authorisation flags back, as a pass does.
        Dim flags As DisplaySettings = cmd.getDisplaySettings(False)
        flags.ZoomX4Authorisation = False
        cmd.setDisplaySettings(False, flags.compile())
        Assert.Equal("FAIL", runStep(form, "btnFocusCamera", "btnFocusCameraResult", New DialogAnswers().Answer("Measure Focus", "FAIL")))
        Assert.False(cmd.getDisplaySettings(False).ZoomX4Authorisation)
        flags.ZoomX4Authorisation = True
        cmd.setDisplaySettings(False, flags.compile())
        Assert.Equal("PASS", runStep(form, "btnFocusCamera", "btnFocusCameraResult", New DialogAnswers().Answer("Measure Focus", "PASS")))
        Assert.Equal("PASS", runStep(form, "btnMode0SensorSetup", "btnMode0SensorSetupResult", New DialogAnswers().Answer("Sensor Setup", "PASS")))
        Assert.Equal("PASS", runStep(form, "btnMode0Test", "btnMode0Result", New DialogAnswers() _
            .Answer("Mode 0", "OK").Answer("Mode 0", "OK").Answer("App", "OK").Answer("Are you sure?", "No")))
        Assert.Equal("PASS", runStep(form, "btnSelectShutterMotor", "btnSelectShutterMotorResult", New DialogAnswers().Answer("frmSelectShutterMotor", "Apply to camera")))
        Dim before As New ModeParameters
        before.refresh()
        Assert.Equal("PASS", runStep(form, "btnMode0SenorPretest", "btnMode0SensorPretestResult", New DialogAnswers().Answer("Sensor Setup", "PASS")))
        ' What the pretest leaves in flash: a real camera's calibration keeps its own biases.
        cmd.setBiasLevels(before.Vfid_mode0 + 100, before.Vskimming_mode0, before.Peltier_set_point)
        cmd.saveCurrentSettings()
        Return before.Vfid_mode0
    End Function

    <Fact>
    Public Sub SealedCameraCalibratesModeZeroAndRunsNormally()
        UiThread.run(Sub()
            Dim cmd As TicCommands = connect()
            Dim form As New frmProductionSetupSealedCamera
            form.Show()
            Assert.StartsWith("rtsp://", logText(playerLog))

            Assert.Equal("PASS", runStep(form, "btnMode0SensorSetup", "btnMode0SensorSetupResult", New DialogAnswers().Answer("Sensor Setup", "PASS")))
            Assert.Equal(0, cmd.getBuildStatus().currentMode)
            Assert.Equal("PASS", runStep(form, "btnMode0Test", "btnMode0Result", New DialogAnswers() _
                .Answer("Mode 0", "OK").Answer("Mode 0", "OK").Answer("App", "OK").Answer("Are you sure?", "No")))
            Assert.Equal("PASS", runStep(form, "btnNormalRunning", "btnNormalRunningResult", New DialogAnswers()))
            ctl(form, "btnExit").PerformClick()
            Assert.True(form.IsDisposed Or Not form.Visible)
        End Sub)
    End Sub

    <Fact>
    Public Sub FinalTestRunsEachStepToItsResult()
        UiThread.run(Sub()
            Dim cmd As TicCommands = connect()
            cmd.setSerialNumber(4321)
            Dim form As New frmProductionSetupStandardFinal
            form.Show()

            ' Letters for the serial number are refused with a message and the dialog stays open.
            Assert.Equal("PASS", runStep(form, "btnFinalTestStart", "btnStartVerdict", New DialogAnswers() _
                .Answer("Serial Number Test", "OK", Sub(f) f.Controls("txtSerialNum").Text = "A12") _
                .Answer("Serial Number", "OK") _
                .Answer("Serial Number Test", "OK", Sub(f) f.Controls("txtSerialNum").Text = "4321")))
            Assert.Equal("PASS", runStep(form, "btnFinalTestDownload", "btnDownloadVerdict", New DialogAnswers().Answer("Download Image Test", "PASS")))
            Assert.Equal(1, cmd.getnumPics())
            Assert.Equal("PASS", runStep(form, "btnFinalTestSelfTest", "btnSelfTestVerdict", New DialogAnswers() _
                .Answer("frmResetCounters", "OK", Sub(f) CType(f.Controls.Find("CheckBoxRunTimeCounter", True)(0), CheckBox).Checked = True) _
                .Answer("Mode - 0", "Yes").Answer("Mode - 1", "Yes").Answer("Mode - 2", "Yes").Answer("Self Test", "Close")))
            Assert.Equal(0, CInt(cmd.getStatusReport()(11)))
            Assert.Equal("PASS", runStep(form, "btnFinalTestFocus", "btnFocusVerdict", New DialogAnswers().Answer("Measure Focus", "PASS")))
            ' A failed focus test also puts spatial filter mode 2 back.
            Assert.Equal("FAIL", runStep(form, "btnFinalTestFocus", "btnFocusVerdict", New DialogAnswers().Answer("Measure Focus", "FAIL")))
            Dim dsp As New DSPParameters
            dsp.refresh()
            Assert.Equal(2, dsp.Spatial_filter_mode_setting)
            Assert.Equal("PASS", runStep(form, "btnFinalTestClearImg2", "btnClearVerdict2", New DialogAnswers()))
            Assert.Equal(0, cmd.getnumPics())
            Assert.Equal("PASS", runStep(form, "btnFinalTestStatusReport", "btnStatusRportVerdict", New DialogAnswers().Answer("frmStatusReport", "")))
            ctl(form, "btnExit").PerformClick()
            Assert.True(form.IsDisposed Or Not form.Visible)
        End Sub)
    End Sub

    <Fact>
    Public Sub LiteFinalTestFailsAWrongSerialNumber()
        UiThread.run(Sub()
            Dim cmd As TicCommands = connect()
            cmd.setSerialNumber(77)
            Dim form As New frmProductionSetupLiteFinal
            form.Show()
            Assert.Equal("FAIL", runStep(form, "btnFinalTestStart", "btnStartVerdict", New DialogAnswers() _
                .Answer("Serial Number Test", "OK", Sub(f) f.Controls("txtSerialNum").Text = "78").Answer("Serial Number", "OK")))
            Assert.Equal("PASS", runStep(form, "btnFinalTestClearImg1", "btnClearVerdict1", New DialogAnswers()))
            form.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub BuildTypeLoadsTheModelsFileIntoBothDisplaySets()
        UiThread.run(Sub()
            Dim cmd As TicCommands = connect()
            Utilities.TicBuild.Config.model = "P7130_LT_S"
            Using answers As New DialogAnswers()
                ' As the self test loads it: a build type form that is never shown.
                Dim buildType As New frmProductionTicBuildType
                buildType.loadDisplaySettingConfigFile()
                Assert.True(CBool(buildType.ticBuildVerdict))
                Assert.True(answers.AllUsed, String.Join(", ", answers.Unexpected))
            End Using
            For Each customer As Boolean In {False, True}
                Dim display As DisplaySettings = cmd.getDisplaySettings(customer)
                Assert.True(display.SpotSensorAuthorisation)
                Assert.False(display.IRColourSchemeAuthorisation)
                Assert.Equal(4, display.Brightness)
                Assert.Equal(DisplaySettings.COLOUR.WHITE, display.TextColour)
            Next
        End Sub)
    End Sub

    <Fact>
    Public Sub VideoPlayerChoiceIsKeptAndAMissingProgramIsRefused()
        UiThread.run(Sub()
            Using answers As New DialogAnswers()
                answers.Answer("Change Video Player", "OK", Sub(f) f.Controls("txtPlayer").Text = "/no/such/player") _
                       .Answer("Video Player", "OK") _
                       .Answer("Change Video Player", "OK", Sub(f) f.Controls("txtPlayer").Text = "/bin/sh")
                CType(part(mainWindow(), "mnuItemChangeVideoPlayer"), MenuItem).PerformClick()
                Assert.True(answers.AllUsed, String.Join(", ", answers.Unexpected))
            End Using
            Assert.Equal("/bin/sh", VideoPlayer.Player)
        End Sub)
    End Sub
End Class
