Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports TIC

''' <summary>
''' The thread that owns the program's windows in these tests: the main window (GuiFactory) is
''' shown there once, as Sub Main shows it, and every test body that touches a window runs there.
''' It runs no message loop, so the camera notifier's poll timer started there never ticks while
''' other tests drive the camera stand-in.
''' </summary>
Public Module UiThread

    ''' <summary>
    ''' Work items run one at a time, in the order added, on the single thread started below, which
    ''' blocks on this queue while it is empty.
    ''' </summary>
    Private ReadOnly work As New BlockingCollection(Of Action)
    ''' <summary>
    ''' It is initialised with the module, so the owner thread starts the first time any UiThread
    ''' member is used.
    ''' </summary>
    Private ReadOnly owner As Thread = startOwner()

    Private Function startOwner() As Thread
        Dim t As New Thread(Sub()
                                For Each item As Action In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        ' A background thread does not keep the test process alive after the last test, and STA is
        ' the apartment Windows Forms drag-and-drop and OLE data objects need.
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Queues body on the owner thread and blocks the caller until it ends, then rethrows any
    ''' exception with its original stack so xUnit reports the real failure. Calling run from a body
    ''' already on the owner thread would wait forever, because the queued item cannot start until
    ''' the current one returns.
    ''' </summary>
    Public Sub run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim(False)
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             ' Set in Finally so the waiting caller is released whether body
                             ' passes or throws.
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' The main window as Sub Main leaves it: built by GuiFactory and shown.
    ''' </summary>
    Public Function mainWindow() As gui
        Dim g As gui = GuiFactory.getInstance()
        ' The window is shown only when not yet visible, so every test can call this.
        If Not g.Visible Then g.setVisible()
        Return g
    End Function

End Module

''' <summary>
''' Tests in one xUnit collection never run in parallel, so they do not race over the main window,
''' the log file, the settings or ConnectionState.
''' </summary>
<Collection("UiThread")>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own temp folder, created
    ''' in the constructor and deleted with all its files in Dispose.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "viewer-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Writes a .tic file with TicImage.save from camera data: the given capture time, a picture
    ''' that is level 200 in its first pixel and a ramp after it, temperatures 0-63.
    ''' </summary>
    Private Function writeTic(ByVal name As String, ByVal capture As DateTime) As String
        Dim file As String = Path.Combine(folder, name & ".tic")
        cameraImage(capture).save(file)
        Return file
    End Function

    Private Shared Function cameraImage(ByVal capture As DateTime) As TicImage
        Dim payload As New ArrayList
        ' The 36 zero bytes form the header. The date goes BCD-coded into bytes 17-19 as years
        ' since 2000, month and day, and the time into bytes 21-23, leaving byte 20 at zero;
        ' 2011-03-12 10:20:30 gives &H11 &H03 &H12 and &H10 &H20 &H30.
        For i As Integer = 0 To 35
            payload.Add(CByte(0))
        Next
        payload(17) = bcd(capture.Year - 2000) : payload(18) = bcd(capture.Month) : payload(19) = bcd(capture.Day)
        payload(21) = bcd(capture.Hour) : payload(22) = bcd(capture.Minute) : payload(23) = bcd(capture.Second)
        ' 320 x 240 = 76800 pixels follow, two bytes each: p Mod 64 first, then the level, which
        ' is p Mod 256 except for 200 at pixel 0, the pixel firstPixel reads back.
        For p As Integer = 0 To 320 * 240 - 1
            payload.Add(CByte(p Mod 64))
            payload.Add(CByte(If(p = 0, 200, p Mod 256)))
        Next
        Return New TicImage(payload)
    End Function

    Private Shared Function bcd(ByVal value As Integer) As Byte
        ' The tens digit goes in the high nibble and the units in the low, so 25 gives 2 * 16 + 5
        ' = &H25; only 0-99 fit this way.
        Return CByte((value \ 10) * 16 + value Mod 10)
    End Function

    Private Shared Function firstPixel(ByVal thumb As ImageThumbnail) As Integer
        ' Compared as ARGB integers so that Color's own equality, which also weighs whether a
        ' colour is named, plays no part.
        Return CType(CType(part(thumb, "picImage"), PictureBox).Image, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    Private Shared Function thumbs(ByVal g As gui) As ImageThumbnail()
        ' Cast throws if the panel holds any other kind of control, and the result keeps the
        ' panel's control order, which the name-order asserts rely on.
        Return g.getThumbPanel.Controls.Cast(Of ImageThumbnail)().ToArray()
    End Function

    <Fact>
    Public Sub OpeningATicFileShowsItAsAThumbnail()
        Dim file As String = writeTic("one", New DateTime(2011, 3, 12, 10, 20, 30))
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         ' The main window may still hold thumbnails from an earlier test, so it
                         ' is cleared before counting.
                         g.clearCanvas()
                         g.getThumbPanel.createFromFile(file)
                         Assert.Equal(1, g.getThumbPanel.imageCount)
                         Assert.Same(part(g, "panelDisplay"), g.getThumbPanel.Parent)
                         ' With the default palette, level 200 at pixel 0 shows as grey 200, 200,
                         ' 200.
                         Assert.Equal(Color.FromArgb(200, 200, 200).ToArgb(), firstPixel(thumbs(g)(0)))
                     End Sub)
    End Sub

    <Fact>
    Public Sub AFolderOpensSortedByCaptureDate()
        ' Write order, name order and date order all differ here: dates 2011-05-01, 2010-01-01 and
        ' 2011-01-01 give b, c, a only when sorting by capture date.
        writeTic("a", New DateTime(2011, 5, 1, 9, 0, 0))
        writeTic("b", New DateTime(2010, 1, 1, 9, 0, 0))
        writeTic("c", New DateTime(2011, 1, 1, 9, 0, 0))
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         g.clearCanvas()
                         invoke(g, "loadImagesFromFolder", folder)
                         Assert.Equal({"b", "c", "a"}, thumbs(g).Select(Function(t) t.getImage.Name).ToArray())
                     End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreAddedAsThumbnails()
        Dim files As String() = {writeTic("one", New DateTime(2011, 3, 12)), writeTic("two", New DateTime(2011, 3, 13))}
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         g.clearCanvas()
                         ' A FileDrop data object holding both paths, with Copy allowed and
                         ' chosen, and the keys and mouse position left at zero.
                         Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                         ' Dropped onto the thumbnail panel, which covers the display panel.
                         invoke(g.getThumbPanel, "OnDragDrop", drop)
                         Assert.Equal({"one", "two"}, thumbs(g).Select(Function(t) t.getImage.Name).ToArray())
                     End Sub)
    End Sub

    <Fact>
    Public Sub ThumbnailMenuZoomsRecoloursAndDeletes()
        Dim files As String() = {writeTic("one", New DateTime(2011, 3, 12)), writeTic("two", New DateTime(2011, 3, 13))}
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         g.clearCanvas()
                         g.getThumbPanel.createFromFile(files(0))
                         g.getThumbPanel.createFromFile(files(1))
                         Dim first As ImageThumbnail = thumbs(g)(0), second As ImageThumbnail = thumbs(g)(1)

                         ' PerformClick raises the item's Click as choosing it from the
                         ' thumbnail's context menu would.
                         CType(part(first.ContextMenu, "mItmZoom"), MenuItem).PerformClick()
                         ' Single fails if no zoom form or more than one is open, so this one is
                         ' closed before later tests look again.
                         Dim zoom As RALLEREX.ImageZoom = Application.OpenForms.OfType(Of RALLEREX.ImageZoom)().Single()
                         Assert.True(zoom.Visible)
                         Assert.NotNull(CType(part(zoom, "picBox"), PictureBox).Image)
                         zoom.Close()

                         ' What the palette item opens: black-hot on this thumbnail, then on all.
                         Using box As New frmColourBox(first)
                             box.Show()
                             ' Black-hot inverts the level, 255 - 200 = 55 at the first pixel,
                             ' while the second thumbnail keeps 200 because only the thumbnail the
                             ' box was opened for changes.
                             CType(part(box, "cmbColourThemes"), ComboBox).SelectedIndex = ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT
                             Assert.Equal(Color.FromArgb(55, 55, 55).ToArgb(), firstPixel(first))
                             Assert.Equal(Color.FromArgb(200, 200, 200).ToArgb(), firstPixel(second))
                             ' Ticking apply-to-all recolours the other thumbnails with the
                             ' current theme at once, without the theme being chosen again.
                             CType(part(box, "optApplyToAllThumb"), RadioButton).Checked = True
                             Assert.Equal(Color.FromArgb(55, 55, 55).ToArgb(), firstPixel(second))
                             CType(part(box, "cmbColourThemes"), ComboBox).SelectedIndex = ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                             Dim coloured As Color = Color.FromArgb(firstPixel(second))
                             ' Full-colour white-hot must give a pixel whose red, green and blue
                             ' are not all equal, which no grey can be.
                             Assert.False(coloured.R = coloured.G And coloured.G = coloured.B, "still grey: " & coloured.ToString())
                         End Using

                         CType(part(first.ContextMenu, "mItmDelete"), MenuItem).PerformClick()
                         Assert.Equal({second}, thumbs(g))
                         ' Once the first is deleted, the remaining thumbnail moves to the first
                         ' slot at (60, 20).
                         Assert.Equal(New Point(60, 20), second.Location)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ASavedThumbnailReopensAndExportsWithItsText()
        Dim file As String = writeTic("one", New DateTime(2011, 3, 12, 10, 20, 30))
        Dim saved As String = Path.Combine(folder, "saved.tic"), exported As String = Path.Combine(folder, "exported.bmp")
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         g.clearCanvas()
                         g.getThumbPanel.createFromFile(file)
                         Dim thumb As ImageThumbnail = thumbs(g)(0)
                         thumb.getImage.Palette = ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                         ' setImage with the same image follows the palette change so the
                         ' thumbnail shows the new colours before its pixel is compared.
                         thumb.setImage(thumb.getImage)

                         ' What the save and export items do with the file the dialog names.
                         thumb.getImage.save(saved)
                         ' Palette, temperature bytes, the displayed first pixel and capture time
                         ' must all survive a save and reload.
                         Dim reopened As New TicImage(saved)
                         Assert.Equal(ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT, reopened.Palette)
                         Assert.Equal(thumb.getImage.Temperature.Cast(Of Byte)(), reopened.Temperature.Cast(Of Byte)())
                         Assert.Equal(firstPixel(thumb), CType(reopened.ImageforDisplay, Bitmap).GetPixel(0, 0).ToArgb())
                         Assert.Equal(captureTime(thumb.getImage.Header), captureTime(reopened.Header))

                         ' Saved as BMP so the pixels read back exactly as drawn.
                         thumb.getImage.getImageforExport(thumb.Description).Save(exported, Imaging.ImageFormat.Bmp)
                         Using picture As New Bitmap(exported)
                             ' The export is 360 x 320, with the image's first pixel landing at
                             ' (20, 15).
                             Assert.Equal(New Size(360, 320), picture.Size)
                             Assert.Equal(firstPixel(thumb), picture.GetPixel(20, 15).ToArgb())
                             ' (10, 300) gives the background colour, and a pixel in x 20-199 from
                             ' y 260 must differ from it, showing the description was drawn.
                             Dim paper As Integer = picture.GetPixel(10, 300).ToArgb()
                             Assert.True(Enumerable.Range(20, 180).Any(Function(x) Enumerable.Range(260, 70).Any(Function(y) picture.GetPixel(x, y).ToArgb() <> paper)))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub ClearButtonsRemoveTheSelectedThenAllThumbnails()
        Dim files As String() = {writeTic("one", New DateTime(2011, 3, 12)), writeTic("two", New DateTime(2011, 3, 13)), writeTic("three", New DateTime(2011, 3, 14))}
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         g.clearCanvas()
                         For Each file As String In files
                             g.getThumbPanel.createFromFile(file)
                         Next
                         Dim middle As ImageThumbnail = thumbs(g)(1)
                         middle.Selected = True
                         CType(part(g, "btnClrSelectedThumb"), Button).PerformClick()
                         Assert.Equal({"one", "three"}, thumbs(g).Select(Function(t) t.getImage.Name).ToArray())

                         CType(part(g, "btnClrThumbs"), Button).PerformClick()
                         Assert.Equal(0, g.getThumbPanel.imageCount)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LogIsEnabledWrittenViewedAndCleared()
        UiThread.run(Sub()
                         Dim g As gui = mainWindow()
                         ' View Log is offered while a camera is connected.
                         If ConnectionState.CurrentState <> ConnectionState.State.connected Then g.getNotifier.connect(True)
                         Dim enabled As MenuItem = CType(part(g, "mItmToolsLogEnabled"), MenuItem)
                         ' The log setting is program-wide, so its value is put back in Finally,
                         ' both in Log and on the menu item.
                         Dim wasEnabled As Boolean = Log.Enabled
                         Try
                             ' Each click toggles the item, so a checked item is turned off first
                             ' and the next click always turns logging on from the same state.
                             If enabled.Checked Then enabled.PerformClick()
                             enabled.PerformClick()
                             Assert.True(Log.Enabled)
                             Log.write("viewer test line")

                             CType(part(g, "mItmToolsLogView"), MenuItem).PerformClick()
                             Dim viewer As frmViewLog = Application.OpenForms.OfType(Of frmViewLog)().Single()
                             Dim text As RichTextBox = CType(part(viewer, "txtLog"), RichTextBox)
                             Assert.Contains("viewer test line", text.Text)
                             ' Clearing from the viewer empties both the text box and log.txt in
                             ' the working folder.
                             CType(part(viewer, "mItmClear"), MenuItem).PerformClick()
                             Assert.Equal("", text.Text)
                             Assert.Equal("", File.ReadAllText(Path.Combine(gui.WorkingDir, "log.txt")))
                             ' This click turns logging off, so a write made now must leave
                             ' log.txt empty.
                             enabled.PerformClick()
                             Log.write("not logged while disabled")
                             Assert.Equal("", File.ReadAllText(Path.Combine(gui.WorkingDir, "log.txt")))
                             viewer.Close()
                         Finally
                             Log.Enabled = wasEnabled
                             enabled.Checked = wasEnabled
                         End Try
                     End Sub)
    End Sub

    ''' <summary>
    ''' Runs a body that starts main windows of its own (each one's Load and Closing read and
    ''' write the program's settings), then puts the settings back as they were.
    ''' </summary>
    Private Shared Sub withSettingsKept(ByVal body As Action)
        ' VB's GetSetting, GetAllSettings and SaveSetting read and write the per-user settings
        ' stored under the application name TIC.
        Dim language As String = GetSetting("TIC", "Settings", "Language", "")
        Dim window As String(,) = GetAllSettings("TIC", "gui")
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            body()
        Finally
            ' A language that was never set is put back as ENGLISH rather than left absent.
            SaveSetting("TIC", "Settings", "Language", If(language = "", "ENGLISH", language))
            ' GetAllSettings gives Nothing when the section held no values, so any section the
            ' body created is removed.
            If window Is Nothing Then
                DeleteSetting("TIC", "gui")
            Else
                For i As Integer = 0 To window.GetUpperBound(0)
                    SaveSetting("TIC", "gui", window(i, 0), window(i, 1))
                Next
            End If
            ' Restored so that later work on the owner thread reads resources in the culture it
            ' started with.
            Thread.CurrentThread.CurrentUICulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub TheChosenLanguageShowsOnTheNextStart()
        UiThread.run(Sub() withSettingsKept(
            Sub()
                ' Each pass saves a language as the dialog does, then starts a new main window
                ' whose Load reads it; the Exit item's text shows which strings were loaded.
                For Each choice As Language.supportedLanguages In {Language.supportedLanguages.FRENCH, Language.supportedLanguages.GERMAN}
                    ' What a flag click saves after OK; the next start is a new main window.
                    Dim language As New Language
                    language.chosenLanguage = choice
                    language.save()
                    Dim nextStart As New gui
                    nextStart.Show()
                    Assert.Equal(If(choice = Language.supportedLanguages.FRENCH, "Quitter", "Beenden"), CType(part(nextStart, "mItmViewerExit"), MenuItem).Text)
                    nextStart.Close()
                Next
            End Sub))
    End Sub

    <Fact>
    Public Sub TheWindowSizeIsRestoredOnTheNextStart()
        UiThread.run(Sub() withSettingsKept(
            Sub()
                Dim first As New gui
                first.Show()
                ' The size is set after Show, so closing writes it and the next window's start
                ' reads it back.
                first.Size = New Size(900, 650)
                first.Close()
                Dim nextStart As New gui
                nextStart.Show()
                Assert.Equal(New Size(900, 650), nextStart.Size)
                nextStart.Close()
            End Sub))
    End Sub

    Private Shared Function captureTime(ByVal header As TicImageHeader) As Integer()
        ' The order is year, month, day, hour, minute, second, matching the expected arrays.
        Return {header.DateYears, header.DateMonths, header.DateDays, header.TimeHours, header.TimeMin, header.TimeSecs}
    End Function

    ''' <summary>
    ''' Without a camera the PC's culture decides the date order: North American cultures get day
    ''' and month swapped, as the camera's US date format does.
    ''' </summary>
    <Fact>
    Public Sub HeaderReadsItsDateAndTimeFromBcdBytes()
        Dim bytes As New ArrayList(Enumerable.Repeat(CByte(0), 36).ToArray())
        ' BCD &H11, &H03, &H25 are year 11, month 3, day 25, and &H23, &H59, &H58 are 23:59:58.
        bytes(17) = CByte(&H11) : bytes(18) = CByte(&H3) : bytes(19) = CByte(&H25)
        bytes(21) = CByte(&H23) : bytes(22) = CByte(&H59) : bytes(23) = CByte(&H58)
        Dim state As ConnectionState.State = ConnectionState.CurrentState
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' Forcing disconnected makes the header take its date order from the thread culture.
            ' Both the connection state and the culture are shared, so they are put back in
            ' Finally.
            ConnectionState.CurrentState = ConnectionState.State.disconnected
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
            Assert.Equal({2011, 3, 25, 23, 59, 58}, captureTime(New TicImageHeader(bytes)))
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ' Under en-US the same bytes come out with day and month swapped: 25 lands in the
            ' month field and 3 in the day field.
            Assert.Equal({2011, 25, 3, 23, 59, 58}, captureTime(New TicImageHeader(bytes)))
        Finally
            ConnectionState.CurrentState = state
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
