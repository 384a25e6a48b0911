Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Threading
Imports TIC
Imports Utilities.TicBuild

''' <summary>
''' The camera jobs of the main window against the camera stand-in. Each test drives the program
''' on the window thread (UiThread) through the events its menus and buttons raise. The modal
''' windows a job opens are answered from a timer that ticks inside their own loop (Modals), so no
''' test is left waiting on one.
''' </summary>
<Collection("Camera link")>
Public Class CameraJobsTests

    ''' <summary>
    ''' Expected texts are read from the program's own language resources in the assembly that holds
    ''' gui, so assertions compare against the same strings the program looks up rather than against
    ''' text written into the tests.
    ''' </summary>
    Private Shared ReadOnly LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

#Region "Helpers"

    ''' <summary>
    ''' Records each modal window that opens (its caption, and a message box's text) and answers
    ''' it with the next queued answer, or closes it. A failed answer is kept and its window closed.
    ''' </summary>
    Private Class Modals
        Implements IDisposable

        ''' <summary>
        ''' One entry per modal window handled, in the order they appeared; tests count it to check
        ''' how many dialogs a job opened, unanswered ones included.
        ''' </summary>
        Public ReadOnly Captions As New List(Of String)
        ''' <summary>
        ''' Only windows with a msgbox_text part add an entry here, so this can hold fewer items
        ''' than Captions when other dialogs open, and tests compare it as an ordered array.
        ''' </summary>
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>
        ''' An exception thrown inside an answer, such as a failed Assert, would otherwise be lost
        ''' in the timer tick; tests check this list is empty to surface it.
        ''' </summary>
        Public ReadOnly Failures As New List(Of Exception)
        ''' <summary>
        ''' First in, first out: each modal window that appears takes the next answer, so answers
        ''' must be queued in the order the job opens its dialogs.
        ''' </summary>
        Private ReadOnly answers As New Queue(Of Action(Of Form))
        ''' <summary>
        ''' Forms already seen, so a window still open or closing on a later tick is neither
        ''' recorded nor answered twice; an answer that leaves its window open is not retried.
        ''' </summary>
        Private ReadOnly handled As New List(Of Form)
        ''' <summary>
        ''' A WinForms timer ticks through the thread's message loop, so it also fires inside the
        ''' nested loop a modal window runs, which is what lets a blocked click be answered.
        ''' </summary>
        Private WithEvents timer As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New()
            ' Ticks only arrive while the thread pumps messages, so answers queued after New but
            ' before the click that opens the dialog are still in time.
            timer.Start()
        End Sub

        ''' <summary>
        ''' The action gets the modal form and must close it itself, for example by pressing a
        ''' button; if it leaves the form open, nothing else closes it.
        ''' </summary>
        Public Sub answer(ByVal action As Action(Of Form))
            answers.Enqueue(action)
        End Sub

        Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            ' OpenForms is copied first because answering or cancelling a form closes it and
            ' changes the collection while it is walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                ' Popups and other windows shown without ShowDialog are not modal and are left
                ' alone.
                If f.Modal AndAlso Not handled.Contains(f) Then
                    handled.Add(f)
                    Captions.Add(f.Text)
                    ' The message box is recognised by having a msgbox_text part; its text is
                    ' recorded so tests can check which message was shown.
                    Dim text As Object = part(f, "msgbox_text")
                    If text IsNot Nothing Then Messages.Add(CStr(text))
                    If answers.Count = 0 Then
                        ' No answer queued: setting DialogResult on a modal form closes it as
                        ' Cancel, so an unexpected dialog ends instead of blocking the test, and
                        ' still shows in Captions.
                        f.DialogResult = DialogResult.Cancel
                    Else
                        Try
                            ' The answer is taken from the queue before it runs, so a failing
                            ' answer is still used up and the next window gets the next one.
                            answers.Dequeue()(f)
                        Catch ex As Exception
                            Failures.Add(ex)
                            ' The window is cancelled after a failure so the job's ShowDialog
                            ' returns and the test can go on to report the failure.
                            f.DialogResult = DialogResult.Cancel
                        End Try
                    End If
                    ' At most one window per tick: with two modal windows open, the second is
                    ' handled on a later tick, about 50 ms on.
                    Exit For
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Once disposed, the timer no longer ticks, so any modal window that opens afterwards
            ' waits for the user.
            timer.Dispose()
        End Sub
    End Class

    Private Shared Function msg(ByVal key As String) As String
        ' ResourceManager returns Nothing for a key it lacks, so a mistyped key makes an assertion
        ' compare against Nothing.
        Return LocRM.GetString(key)
    End Function

    ''' <summary>
    ''' Raises Click on a designer control or menu item, as a user's click does. A download worker
    ''' the click starts reports back to the window's thread.
    ''' </summary>
    Private Shared Sub click(ByVal owner As Object, ByVal name As String)
        ' The control or menu item named by name on the form or window passed as owner.
        Dim target As Object = part(owner, name)
        ' Set on the current thread before the click, so a BackgroundWorker the click starts
        ' captures this context and its progress and completion reports are posted through
        ' WindowThreadContext to the main window.
        SynchronizationContext.SetSynchronizationContext(New WindowThreadContext)
        If TypeOf target Is MenuItem Then
            ' PerformClick raises the menu item's Click event as a user's choice would.
            CType(target, MenuItem).PerformClick()
        Else
            ' A control's Click is raised through its protected OnClick, without moving the mouse
            ' or focus.
            invoke(target, "OnClick", EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' How many self-closing popups (TicMessage) show the text of key.
    ''' </summary>
    Private Shared Function popups(ByVal key As String) As Integer
        ' Counts every open, undisposed form with a label showing the text; popups from earlier
        ' steps may still be open, so tests compare counts before and after an action rather than
        ' absolute numbers.
        Return Application.OpenForms.Cast(Of Form)().Count(Function(f) Not f.IsDisposed AndAlso f.Controls.OfType(Of Label)().Any(Function(l) l.Text = msg(key)))
    End Function

    Private Shared Sub waitFor(ByVal done As Func(Of Boolean))
        ' Thirty seconds is the longest any wait may take before the test fails.
        Dim limit As DateTime = DateTime.Now.AddSeconds(30)
        Do Until done() Or DateTime.Now > limit
            ' Pumping messages lets posted worker reports, BeginInvoke calls and WinForms timers
            ' run while the test thread waits on itself.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' Checked once more after the loop, so a condition met right at the limit passes and a
        ' timeout fails here.
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' Posts to the main window's thread, the one UI thread of the program. (Mono's WinForms
    ''' context posts to the thread that used WinForms first, in a test run maybe another test's.)
    ''' </summary>
    Private Class WindowThreadContext
        Inherits SynchronizationContext
        Public Overrides Sub Post(ByVal d As SendOrPostCallback, ByVal state As Object)
            ' BeginInvoke queues the callback on the main window's thread and returns at once, as
            ' Post must; Send is not overridden and keeps the base behaviour.
            GuiFactory.getInstance.BeginInvoke(d, state)
        End Sub
    End Class

    ''' <summary>
    ''' The main window connected to the stand-in, which then holds no pictures.
    ''' </summary>
    Private Shared Function connectedWindow() As gui
        Dim g As gui = mainWindow()
        ' Connects only when not already connected, so tests that share the window reuse the link.
        If ConnectionState.CurrentState <> ConnectionState.State.connected Then g.getNotifier.connect(True)
        Do While Notify.TicCmdObj.getnumPics > 0
            ' Always erasing image 1 removes every picture whatever the count; three pictures take
            ' three passes, each leaving one fewer until getnumPics reaches 0.
            Notify.TicCmdObj.eraseDSPImage(1)
        Loop
        Return g
    End Function

    Private Shared Sub withCamera(ByVal setting As String, ByVal body As Action)
        ' Set before the connect inside the run, so that connection is made with this setting.
        Environment.SetEnvironmentVariable("TIC_CAMERA", setting)
        Try
            UiThread.run(Sub()
                             mainWindow().getNotifier.connect(True)
                             body()
                         End Sub)
        Finally
            ' The finally clears the setting and reconnects even when the body fails, so later
            ' tests start with the camera in its default setting.
            Environment.SetEnvironmentVariable("TIC_CAMERA", Nothing)
            UiThread.run(Sub() mainWindow().getNotifier.connect(True))
        End Try
    End Sub

    Private Shared Function downloadRunning(ByVal g As gui) As Boolean
        ' Nothing when no multi-image download has been started on the thumbnail panel.
        Dim worker As System.ComponentModel.BackgroundWorker = part(g.getThumbPanel, "multiImageWorker")
        ' IsBusy turns false once the worker's work has ended, so waiting on this waits for the
        ' download.
        Return worker IsNot Nothing AndAlso worker.IsBusy
    End Function

#End Region

    <Fact>
    Public Sub DownloadingARangeGivesThumbnailsOfTheCapturedScene()
        ' A 320 by 240 scene whose byte at column x and row y is (3x + 5y) mod 256; for x = 10, y
        ' = 2 (index 650) that is 40. Values change along both axes, so a shifted or transposed
        ' picture fails the comparison.
        Dim scene As Byte() = Enumerable.Range(0, 320 * 240).Select(Function(i) CByte(((i Mod 320) * 3 + (i \ 320) * 5) And 255)).ToArray()
        Dim sceneFile As String = Path.GetTempFileName()
        File.WriteAllBytes(sceneFile, scene)
        ' The scene file is named through this variable before connecting, and it is cleared in
        ' the finally so other tests capture without it.
        Environment.SetEnvironmentVariable("TIC_CAMERA_SCENE", sceneFile)
        Try
            UiThread.run(Sub()
                             Dim g As gui = connectedWindow()
                             For i As Integer = 1 To 3
                                 ' Three captures, each of the same scene, give three pictures to
                                 ' download.
                                 Notify.TicCmdObj.captureImage()
                             Next
                             ' The canvas is cleared so the thumbnails counted below come from
                             ' this download alone.
                             g.clearCanvas()
                             Using m As New Modals
                                 ' The one expected dialog is the download choice: the range
                                 ' option is selected and OK is pressed.
                                 m.answer(Sub(f)
                                              part(f, "radSelectRange").Checked = True
                                              press(f, "OK")
                                          End Sub)
                                 click(g, "btnDownloadImages")
                                 ' Waits until the worker is no longer busy; its completion report
                                 ' reaches the window through the posted context.
                                 waitFor(Function() Not downloadRunning(g))
                                 ' One more pump so anything posted at the end of the download is
                                 ' handled before the thumbnails are counted.
                                 Application.DoEvents()
                                 ' Only the download dialog opened; any further dialog would raise
                                 ' this count.
                                 Assert.Equal(1, m.Captions.Count)
                             End Using
                             Dim thumbs As ImageThumbnail() = g.getThumbPanel.Controls.OfType(Of ImageThumbnail)().ToArray()
                             Assert.Equal(3, thumbs.Length)
                             For Each thumb As ImageThumbnail In thumbs
                                 Dim picture As Bitmap = CType(thumb.getImage.ImageforDisplay, Bitmap)
                                 ' Every 101st byte is sampled, 761 points from index 0 to 76760,
                                 ' and each must equal the red value at the same column and row of
                                 ' every thumbnail's display image.
                                 For i As Integer = 0 To scene.Length - 1 Step 101
                                     Assert.Equal(scene(i), picture.GetPixel(i Mod 320, i \ 320).R)
                                 Next
                             Next
                         End Sub)
        Finally
            Environment.SetEnvironmentVariable("TIC_CAMERA_SCENE", Nothing)
            File.Delete(sceneFile)
        End Try
    End Sub

    <Fact>
    Public Sub ShowImageStepsThroughTheStoredImagesAndSaysWhenThereAreNone()
        UiThread.run(Sub()
                         Dim g As gui = connectedWindow()
                         Dim number As NumericUpDown = part(g, "ImgNum")
                         Using m As New Modals
                             ' With no pictures stored yet, Show Image gives the first message box
                             ' expected below.
                             click(g, "btnShowImg")
                             Notify.TicCmdObj.captureImage()
                             Notify.TicCmdObj.captureImage()
                             ' The spinner's range is set by hand to the two pictures just
                             ' captured.
                             number.Maximum = 2
                             number.Value = 1
                             ' Popups already open are counted first, so only the one from the
                             ' next step is checked.
                             Dim shown As Integer = popups("Performed")
                             click(g, "btnNextImg")
                             ' Next moves from 1 to 2 and reports Performed in a popup.
                             Assert.Equal(2D, number.Value)
                             Assert.Equal(shown + 1, popups("Performed"))
                             click(g, "btnNextImg")
                             ' At the maximum, Next leaves the number at 2 and gives the second
                             ' message box.
                             Assert.Equal(2D, number.Value)
                             ' Exactly these two message boxes, in this order, show that Next at
                             ' the maximum raised no other.
                             Assert.Equal({msg("NoImagesStored"), msg("MsgBoxMaxImgReached")}, m.Messages.ToArray())
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheSelectedImageThenAllEmptiesTheCamera()
        UiThread.run(Sub()
                         Dim g As gui = connectedWindow()
                         For i As Integer = 1 To 3
                             Notify.TicCmdObj.captureImage()
                         Next
                         Dim number As NumericUpDown = part(g, "ImgNum")
                         ' Picture 2 of 3 is selected so one deletion leaves two.
                         number.Maximum = 3
                         number.Value = 2
                         Using m As New Modals
                             ' The delete confirmation is answered Yes; each deletion below needs
                             ' its own queued answer.
                             m.answer(Sub(f) press(f, "Yes"))
                             click(g, "btnDelImg")
                             Assert.Equal(2, Notify.TicCmdObj.getnumPics)
                             m.answer(Sub(f) press(f, "Yes"))
                             click(g, "btnDelAll")
                             Assert.Equal(0, Notify.TicCmdObj.getnumPics)
                             ' One confirmation for each of the two deletions.
                             Assert.Equal(2, m.Captions.Count)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub FormattingEmptiesTheCameraWhileTheProgressBarRuns()
        UiThread.run(Sub()
                         Dim g As gui = connectedWindow()
                         Notify.TicCmdObj.captureImage()
                         Using m As New Modals
                             m.answer(Sub(f) press(f, "Yes"))
                             ' The format confirmation is answered Yes; the Modals are disposed
                             ' only after the click returns, so the answer is in time.
                             click(g, "mItmToolsFormat")
                         End Using
                         Assert.Equal(0, Notify.TicCmdObj.getnumPics)
                         Assert.True(g.getProgressBar.Visible)
                         ' The progress bar shows the format is still running after the camera is
                         ' empty.
                         Assert.Equal(120500, g.getProgressBar.Maximum)
                         ' Downloads stay disabled while the format runs.
                         Assert.False(part(g, "btnDownloadImages").Enabled)
                         ' What the format timer does once its 120 s are up and the camera is ready.
                         invoke(g, "formatFinished", False)
                         ' Finishing the format gives downloads back and stops the timer that was
                         ' waiting on it.
                         Assert.True(part(g, "btnDownloadImages").Enabled)
                         Assert.False(part(g, "timerEvent").Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LiveCameraAndSplashButtonsAreDoneByTheCamera()
        UiThread.run(Sub()
                         Dim g As gui = connectedWindow()
                         Dim shown As Integer = popups("Performed")
                         Using m As New Modals
                             click(g, "btnLiveCam")
                             click(g, "btnShowSplash")
                             ' Neither button opens a modal window; each reports through a popup
                             ' instead.
                             Assert.Empty(m.Captions)
                         End Using
                         ' One Performed popup per button.
                         Assert.Equal(shown + 2, popups("Performed"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SplashEditorSendsA320x240BmpInFourQuartersAndRefusesOtherSizes()
        ' Unique temporary names so parallel or repeated runs don't share files.
        Dim good As String = Path.Combine(Path.GetTempPath(), "splash-" & Guid.NewGuid().ToString("N") & ".bmp")
        Dim small As String = Path.Combine(Path.GetTempPath(), "small-" & Guid.NewGuid().ToString("N") & ".bmp")
        Dim good32 As String = Path.Combine(Path.GetTempPath(), "splash32-" & Guid.NewGuid().ToString("N") & ".bmp")
        ' A 320 by 240 picture in two pixel formats, and a 200 by 100 one the editor must refuse.
        Using b As New Bitmap(320, 240, PixelFormat.Format24bppRgb), s As New Bitmap(200, 100, PixelFormat.Format24bppRgb), b32 As New Bitmap(320, 240, PixelFormat.Format32bppArgb)
            For x As Integer = 0 To 319
                ' A red diagonal gives the pictures content that is not uniform.
                b.SetPixel(x, x Mod 240, Color.Red)
            Next
            b.Save(good, ImageFormat.Bmp)
            s.Save(small, ImageFormat.Bmp)
            b32.Save(good32, ImageFormat.Bmp)
        End Using
        Try
            UiThread.run(Sub()
                             Dim g As gui = connectedWindow()
                             ' The camera's splash is erased first, so splashSaved below reflects
                             ' this test's send.
                             Notify.TicCmdObj.eraseDSPSplash(True)
                             Using editor As New frmCameraSplash, m As New Modals
                                 m.answer(Sub(f) chooseFile(f, small))
                                 click(editor, "mItmOpen")
                                 ' The wrong size is refused with one message box.
                                 Assert.Equal({msg("MsgBoxSplashNotCorrectSize")}, m.Messages.ToArray())
                                 m.answer(Sub(f) chooseFile(f, good))
                                 click(editor, "mItmOpen")
                                 click(editor, "mItmCustomSend")
                                 ' The correct picture, opened and sent, is now stored in the
                                 ' camera.
                                 Assert.True(Notify.TicCmdObj.splashSaved(True))
                                 Dim enabled As Boolean = Notify.TicCmdObj.getDisplaySettings(True).CustomSplash
                                 ' Enable Splash flips the camera's custom splash setting,
                                 ' whichever way it was.
                                 click(editor, "mItmEnableSplash")
                                 Assert.Equal(Not enabled, Notify.TicCmdObj.getDisplaySettings(True).CustomSplash)
                                 ' Still only the size message: opening, sending and enabling gave
                                 ' no further message box.
                                 Assert.Equal(1, m.Messages.Count)

                                 ' A 32bpp picture is sent whole, and a wrong size opened after it leaves it in place.
                                 Notify.TicCmdObj.eraseDSPSplash(True)
                                 m.answer(Sub(f) chooseFile(f, good32))
                                 click(editor, "mItmOpen")
                                 m.answer(Sub(f) chooseFile(f, small))
                                 click(editor, "mItmOpen")
                                 click(editor, "mItmCustomSend")
                                 Assert.True(Notify.TicCmdObj.splashSaved(True))
                                 ' The second wrong size added one message; the earlier 32bpp
                                 ' picture was still sent.
                                 Assert.Equal(2, m.Messages.Count)
                             End Using
                         End Sub)
        Finally
            File.Delete(good)
            File.Delete(small)
            File.Delete(good32)
        End Try
    End Sub

    <Fact>
    Public Sub SettingTheClockPutsThePcTimeIntoTheCamera()
        UiThread.run(Sub()
                         connectedWindow()
                         ' An old clock value in the camera makes it visible whether the write
                         ' changed it.
                         Notify.TicCmdObj.setRTC(New Utilities.Time.Rtc(0, 0, 12, 1, 2011, 3))
                         Using clock As New frmSetDateTime
                             click(clock, "writeCamera")
                         End Using
                         Dim rtc As Utilities.Time.Rtc = Notify.TicCmdObj.getRTC()
                         Dim camera As New DateTime(rtc.Years, rtc.Months, rtc.Days, rtc.Hours, rtc.Minutes, rtc.Seconds)
                         ' Within a minute of the PC clock, allowing for the time the write and
                         ' read take.
                         Assert.InRange(camera, DateTime.Now.AddMinutes(-1), DateTime.Now.AddMinutes(1))
                     End Sub)
    End Sub

    <Fact>
    Public Sub CustomerSettingsAreReadWrittenAndSavedInTheCamera()
        UiThread.run(Sub()
                         connectedWindow()
                         Dim cmd As TicCommands = Notify.TicCmdObj
                         ' Defaults are restored and saved, so before is a known state the camera
                         ' keeps across a restart.
                         cmd.restoreDisplayDefaults(True)
                         cmd.saveDisplaySettings(True)
                         Dim before As DisplaySettings = cmd.getDisplaySettings(True)
                         Using form As New frmCustomerSettings
                             form.Show()
                             ' Language, temperature bar and brightness are changed on the form
                             ' before Write.
                             part(form, "optGerman").Checked = True
                             part(form, "chTempBar").Checked = Not before.TempBar
                             part(form, "numBrightness").Value = 6
                             click(form, "btnWrite")
                             Dim written As DisplaySettings = cmd.getDisplaySettings(True)
                             Assert.Equal(DisplaySettings.CAMERA_LANGUAGES.GERMAN, written.CameraLanguage)
                             Assert.Equal(Not before.TempBar, written.TempBar)
                             ' Write changed what the camera shows now.
                             Assert.Equal(6, written.Brightness)
                             ' A restart brings back what the camera keeps: Write kept nothing, Save does.
                             cmd.resetTarget()
                             Assert.Equal(before.Brightness, cmd.getDisplaySettings(True).Brightness)
                             click(form, "btnSave")
                             cmd.resetTarget()
                             ' After Save, brightness 6 survives the restart.
                             Assert.Equal(6, cmd.getDisplaySettings(True).Brightness)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub RemoteControlCapturesShowsZoomsStreamsAndPreviewsADroppedTic()
        Dim tic As String = Path.Combine(Path.GetTempPath(), "drop-" & Guid.NewGuid().ToString("N") & ".tic")
        Try
            UiThread.run(Sub()
                             Dim g As gui = connectedWindow()
                             ' Display defaults make the remote control's starting state known.
                             Notify.TicCmdObj.restoreDisplayDefaults(True)
                             Using m As New Modals
                                 m.answer(Sub(f)
                                              Dim picture As PictureBox = part(f, "picBox")
                                              ' Capturing fills the picture box asynchronously,
                                              ' hence the wait below.
                                              click(f, "panelCaptureImage")
                                              waitFor(Function() picture.Image IsNot Nothing)
                                              ' The image label shows 1\100 after the first
                                              ' capture.
                                              Assert.Equal("1\100", part(f, "lblImageInfo").Text)
                                              click(f, "panelZoom")
                                              Assert.Equal("x2", part(f, "lblZoomState").Text)
                                              click(f, "panelVideo")
                                              ' Video turns streaming on; the second click turns
                                              ' it off before the drop.
                                              Assert.Equal("On", part(f, "lblReportStreamingState").Text)
                                              click(f, "panelVideo")
                                              ' The captured picture is saved as a .tic file to
                                              ' drop back onto the box.
                                              Notify.TicCmdObj.getPicture(1).save(tic)
                                              Dim captured As Image = picture.Image
                                              Dim drop As New DataObject(DataFormats.FileDrop, New String() {tic})
                                              ' A file drop of the .tic is delivered as a drag
                                              ' event would deliver it.
                                              invoke(picture, "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                                              ' The dropped file replaced the captured image with
                                              ' a new one.
                                              Assert.NotSame(captured, picture.Image)
                                              f.Close()
                                          End Sub)
                                 click(g, "mItmToolsRemote")
                                 ' Assertions inside the answer throw there; an empty Failures
                                 ' shows they all passed.
                                 Assert.Empty(m.Failures)
                                 ' Only the remote control window opened as a modal window.
                                 Assert.Equal(1, m.Captions.Count)
                             End Using
                         End Sub)
        Finally
            File.Delete(tic)
        End Try
    End Sub

    <Fact>
    Public Sub StatusReportSavesTheCameraValuesAsCsvAndPrintsPageByPage()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "report-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            UiThread.run(Sub()
                             connectedWindow()
                             ' A known serial number to look for in the saved CSV.
                             Notify.TicCmdObj.setSerialNumber(4321)
                             Using settings As New frmCustomerSettings
                                 settings.Show()
                                 ' The combo's index is set from the colour enum value, so black
                                 ' is written to the camera.
                                 part(settings, "cmbTextColour").SelectedIndex = DisplaySettings.COLOUR.BLACK
                                 click(settings, "btnWrite")
                             End Using
                             Using report As New frmStatusReport, m As New Modals
                                 report.Show()
                                 Dim customer As DataView = part(report, "grdCustomerDisplaySettings").DataSource
                                 ' The customer grid's text colour row shows black in words.
                                 Assert.Equal(msg("TextColourBlack"), customer.Cast(Of DataRowView)().Single(Function(r) r(0).Equals(msg("StatusReportTextColour")))(1))
                                 m.answer(Sub(f) chooseFile(f, csv))
                                 click(report, "mnuFileSaveAs")
                                 ' The CSV holds a line with the serial number label and 4321.
                                 Assert.Contains(msg("StatusReportserialNum") & ",4321", File.ReadAllLines(csv))

                                 ' File > Print to the machine's printer (CUPS-PDF: each job a PDF in ~/PDF). A
                                 ' short page takes the status table over more than one page; 20 pages end it.
                                 Dim document As PrintDocument = part(report, "prntStatusReportDocument")
                                 ' PaperSize is in hundredths of an inch, so the page is 8.5 by 5
                                 ' inches.
                                 document.DefaultPageSettings.PaperSize = New PaperSize("short", 850, 500)
                                 Dim pages As Integer = 0
                                 AddHandler document.PrintPage, Sub(s, e)
                                                                     pages += 1
                                                                     ' HasMorePages is forced false at the 20th page, so
                                                                     ' a report that never ends still stops.
                                                                     e.HasMorePages = e.HasMorePages And pages < 20
                                                                 End Sub
                                 Dim jobs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
                                 ' Files already there are noted, so only a new job counts.
                                 Dim before() As String = Directory.CreateDirectory(jobs).GetFiles().Select(Function(j) j.FullName).ToArray()
                                 ' The print dialog is answered OK.
                                 m.answer(Sub(f) press(f, "OK"))
                                 click(report, "mnuFilePrint")
                                 ' Between 2 and 19 pages means the report ran over more than one
                                 ' page and ended by itself.
                                 Assert.InRange(pages, 2, 19)
                                 ' Waits for a new file whose text ends with the PDF end marker,
                                 ' so the job is complete.
                                 waitFor(Function() Directory.GetFiles(jobs).Except(before).Any(Function(j) File.ReadAllText(j).TrimEnd().EndsWith("%%EOF")))
                             End Using
                         End Sub)
        Finally
            File.Delete(csv)
        End Try
    End Sub

    <Fact>
    Public Sub DownloadSpeedMenuTakesTheCameraSpeedAndDownloadsRunAtIt()
        UiThread.run(Sub()
                         Dim g As gui = connectedWindow()
                         Notify.TicCmdObj.captureImage()
                         click(g, "mItmToolsImageDownloadBaudRate625k")
                         ' 300 is the bridge's baud entry patched to 625000.
                         Assert.Equal(300, Config.imageDownloadBaudRate)
                         Assert.True(part(g, "mItmToolsImageDownloadBaudRate625k").Checked)
                         ' 76800 temperature values, one per pixel of a 320 by 240 picture, come
                         ' down at the new speed.
                         Assert.Equal(76800, Notify.TicCmdObj.getPicture(1).Temperature.Count)
                         click(g, "mItmToolsImageDownloadBaudRate115k2")
                         ' The 115k2 entry stores its speed unchanged.
                         Assert.Equal(115200, Config.imageDownloadBaudRate)
                         Assert.True(part(g, "mItmToolsImageDownloadBaudRate115k2").Checked)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ProgrammingAFreshBridgeWithAModelsPidMakesItThatModel()
        ' A blank bridge has no model yet.
        withCamera("blank", Sub()
                                Assert.Equal("", Config.model)
                                Using usb As New frmEEPROM
                                    usb.Show()
                                    ' The second model in the list is chosen.
                                    part(usb, "cmbModel").SelectedIndex = 1
                                    click(usb, "btnProgram")
                                    ' Programming writes that model's PID to the bridge.
                                    Assert.Equal("0x0102", part(usb, "lblPID").Text)
                                    click(usb, "btnReset")
                                End Using
                                ' After the reset, the bridge reports itself as that model.
                                Assert.Equal("P7250", Config.model)
                            End Sub)
    End Sub

    <Fact>
    Public Sub WithoutCameraTheCameraFormsSayNoCameraIsConnected()
        withCamera("none", Sub()
                               ' Baseline of the popups already open.
                               Dim shown As Integer = popups("MsgBoxDeviceNotConnected")
                               Using settings As New frmCustomerSettings, usb As New frmEEPROM, clock As New frmSetDateTime
                                   settings.Show()
                                   ' Save is disabled without a camera.
                                   Assert.False(part(settings, "btnSave").Enabled)
                                   usb.Show()
                                   Assert.False(part(usb, "btnProgram").Enabled)
                                   click(clock, "writeCamera")
                               End Using
                               ' Three more not-connected popups across the three forms.
                               Assert.Equal(shown + 3, popups("MsgBoxDeviceNotConnected"))
                           End Sub)
    End Sub

    <Fact>
    Public Sub CameraLeavingAndComingBackShowsInTheStatusBar()
        ' Nothing runs with the default camera, so the window starts connected.
        withCamera(Nothing, Sub()
                                Dim g As gui = mainWindow()
                                Dim panel As StatusBarPanel = part(g, "statusBarConnectInfo")
                                Assert.Equal("Camera connected", panel.Text)
                                Environment.SetEnvironmentVariable("TIC_CAMERA", "none")
                                ' Calling the device timer's handler runs its connection check at
                                ' once, without waiting for a tick.
                                invoke(g.getNotifier, "deviceTimer_Tick", Nothing, EventArgs.Empty)
                                Assert.Equal("Camera disconnected", panel.Text)
                                ' Downloads are disabled while no camera is connected.
                                Assert.False(part(g, "btnDownloadImages").Enabled)
                                Environment.SetEnvironmentVariable("TIC_CAMERA", Nothing)
                                invoke(g.getNotifier, "deviceTimer_Tick", Nothing, EventArgs.Empty)
                                Assert.Equal("Camera connected", panel.Text)
                                ' Downloads are enabled again once the camera is back.
                                Assert.True(part(g, "btnDownloadImages").Enabled)
                            End Sub)
    End Sub

End Class
