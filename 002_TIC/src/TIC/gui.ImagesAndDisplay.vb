' Localises and drives the main window's camera and image-viewing controls: on load it fills menu
' and control text from LocRM, docks the shared thumbnail panel in panelDisplay, disables camera
' features and then asks trayNotifier to discover USB cameras. Camera actions (show an image, live
' view, splash, image count, format polling) all go through trayNotifier.TicCmdObj, and
' isConnected gates most of them. Images from files, folders or drag-and-drop land in savedthumbs,
' which clearCanvas disposes and replaces, so callers must re-fetch it through getThumbPanel.
' progressBar, progInfo and the cancel link sit in the status bar and are shared by downloads,
' folder loads and the flash-format timer.
Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Text
Imports registry
Imports USBClassLibrary
Imports TicControlLibrary
Imports Utilities
Imports Balloon.NET
Imports TIC.TicMessage
Imports TicThreading.ThreadStates

Namespace TIC
Partial Public Class gui
    Inherits System.Windows.Forms.Form

#Region "Initialisation"

    ''' <summary>
    ''' Order matters: the thumbnail panel and status-bar controls are set up, the log is created
    ''' and camera features are disabled before connect(True) starts USB discovery, so nothing
    ''' camera-related is clickable until a camera is handled.
    ''' </summary>
    Private Sub gui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Get initial form position and size of MDI parent form from registry
        FormToRegistry.GetFormSize(Me)

        'Populate Menu items within GUI with language resources
        mItmViewer.Text = "&" & LocRM.GetString("GUIMenuViewer")
        ' Menu captions come from LocRM resource keys; a missing key yields whatever
        ' ResourceManager returns for that lookup.
        mItmViewerExit.Text = LocRM.GetString("GUIMenuExit")

        mItmSettings.Text = LocRM.GetString("GUIMenuSettings")
        mItmTools.Text = LocRM.GetString("TOOLS")
        mItmSettingsDatetime.Text = LocRM.GetString("GUImItmSetDateTime")
        mItmSettingsCustomise.Text = LocRM.GetString("GUImItmDisplaySettings")

        mItmToolsStatus.Text = LocRM.GetString("frmStatusReport")
        mItmToolsRemote.Text = LocRM.GetString("GUImItmRemoteControl")
        mItmSettingsSplash.Text = LocRM.GetString("GUImItmSplash")
        mItmToolsFormat.Text = LocRM.GetString("GUIbtnFormatFlash")
        mItmToolsImageDownloadBaudRate.Text = LocRM.GetString("IMAGEDOWNLOADSPEED")
        mItmHelp.Text = LocRM.GetString("GUImenuHelp")
        mItmToolsLog.Text = LocRM.GetString("GUImItmLog")
        mItmToolsLogView.Text = LocRM.GetString("GUImItmViewLog")
        mItmToolsLogEnabled.Text = LocRM.GetString("GUImItmEnableLog")
        mItmHelpAbout.Text = LocRM.GetString("GUImItmAbout")

        'Populate Image Panel controls with language resources
        lblCameraImg1.Text = LocRM.GetString("GUIMenuCamera")
        ' Both camera image labels share the same resource string.
        lblCameraImg2.Text = LocRM.GetString("GUIMenuCamera")
        btnDownloadImages.Text = LocRM.GetString("GUIbtnGetAllImg")
        btnShowImg.Text = LocRM.GetString("GUIbtnShowImg")
        btnDelImg.Text = LocRM.GetString("DELETE_SELECTED")
        btnDelAll.Text = LocRM.GetString("DELETE_ALL")
        btnLiveCam.Text = LocRM.GetString("GUIbtnLiveCam")
        btnShowSplash.Text = LocRM.GetString("GUIbtnShowSplash")
        grpImageMode.Text = LocRM.GetString("GUIgrpImageMode")
        optStandard.Text = LocRM.GetString("GUIoptStandard")
        optThermography.Text = LocRM.GetString("GUIoptThermography")
        lblFileImg.Text = LocRM.GetString("GUIgrpFileImg")
        btnLoadImgFile.Text = LocRM.GetString("GUIbtnLoadImgFile")
        btnLoadImgFolder.Text = LocRM.GetString("GUIbtnLoadImgFolder")

        'Define text for messages
        canvasErrorTitle = LocRM.GetString("CANVAS_ERROR_TITLE")
        ' The canvas-limit error is built once here from two resource strings separated by a blank
        ' line, and reused by btnGetCurrentImg_Click.
        canvasErrorMsg = LocRM.GetString("CANVAS_ERR_MSG1") & vbCrLf & vbCrLf & LocRM.GetString("CANVAS_ERR_MSG2")

        trayNotifier.Visible = True        'Display icon in system tray

        ' All three logos are hidden first so that only the HR320 logo ends up visible below.
        picLogoSC.Visible = False
        picLogoHR320.Visible = False
        picLogoFactory.Visible = False

        panelDisplay.BackColor = Color.FromArgb(239, 81, 63)

        picLogoHR320.Visible = True

        ' savedthumbs becomes a child of panelDisplay; clearCanvas later replaces this child with
        ' a fresh ThumbnailPanel.
        panelDisplay.Controls.Add(savedthumbs)

        'Set up the Progress Bar within the status bar along with ToolTip Text
        iniProgressBar()

        ' The current directory at startup is remembered as the working directory.
        m_workingDir = Directory.GetCurrentDirectory()

        'Initialise log file   
        Log.createLog()
        ' Logging is created here but switched off a few lines later, with the menu check kept in
        ' step at False.
        updateLanguageFlag("current")

        'Display Tool Tips 
        iniTooltips()
        ' Passing False with the default makeThreadSafe disables every camera control, including
        ' the subassembly and USB settings items.
        EnableCameraFeatures(False)
        Log.Enabled = False

        mItmToolsLogEnabled.Checked = False
        ' Both custom init and splash paths default to the root of drive C.
        TicBuild.Config.customInitFilePath = "C:\"
        TicBuild.Config.customSplashScreenPath = "C:\"

        picEnglish.Visible = True
        picFrench.Visible = True
        picGerman.Visible = True

        ' The window is repainted before camera discovery starts, so it shows fully drawn while
        ' connect runs.
        Me.Refresh()            'Update window

        'Setup GUI to automatically recognise cameras attached to USB
        'Discover cameras attached to USB
        trayNotifier.connect(True)

        'Set image download speed indicator
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            ' The download speed indicator is only updated when discovery has already left the
            ' connection state at connected.
            indicateImageDownloadBaudrate()
        End If

    End Sub

    ''' <summary>
    ''' Returns whatever panel is current; after clearCanvas this is a new instance, so references
    ''' held from an earlier call point at a disposed control.
    ''' </summary>
    Public ReadOnly Property getThumbPanel() As ThumbnailPanel
        Get
            Return savedthumbs
        End Get
    End Property

    Public ReadOnly Property getNotifier() As Notify
        Get
            Return trayNotifier
        End Get
    End Property

    Public Sub setVisible()
        Me.Visible = True
    End Sub

    Public Sub setSplash(ByVal splash As frmAbout)
        splash.mainGuiReady()
    End Sub

    ''' <summary>
    ''' BeginInvoke queues the delegate on the UI thread and returns at once, so the update may not
    ''' have run when this method returns.
    ''' </summary>
    Public Sub UpdateDisplay()
        Me.BeginInvoke(callUpdateDisplayPanel)
    End Sub

    Public Sub UpdateDisplayPanel()
    End Sub

    Public Sub ClearDisplay()
        ' This posts ClearDisplayPanel to the UI thread.
        Me.BeginInvoke(New MethodInvoker(AddressOf ClearDisplayPanel))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread because clearCanvas touches controls; worker threads should go through
    ''' ClearDisplay.
    ''' </summary>
    Public Sub ClearDisplayPanel()
        clearCanvas()
    End Sub

    Public Function getDisplayPanel() As Panel
        Return panelDisplay
    End Function

    ''' <summary>
    ''' Tooltip text reuses the same resource keys as some button captions, such as GUIbtnGetAllImg
    ''' and DELETE_SELECTED.
    ''' </summary>
    Private Sub iniTooltips()
        ToolTip.SetToolTip(Me.btnDelImg, LocRM.GetString("DELETE_SELECTED"))
        ToolTip.SetToolTip(Me.btnLoadImgFile, LocRM.GetString("ToolTipLoadImageFile"))
        ToolTip.SetToolTip(Me.btnLoadImgFolder, LocRM.GetString("ToolTipLoadImageGroup"))
        ToolTip.SetToolTip(Me.btnShowImg, LocRM.GetString("ToolTipViewImage"))
        ToolTip.SetToolTip(Me.btnLiveCam, LocRM.GetString("ToolTipLiveCam"))
        ToolTip.SetToolTip(Me.btnNextImg, LocRM.GetString("ToolTipNextImage"))
        ToolTip.SetToolTip(Me.btnPrevImg, LocRM.GetString("ToolTipPrevImage"))
        ToolTip.SetToolTip(Me.btnDelAll, LocRM.GetString("ToolTipDeleteAllImages"))
        ToolTip.SetToolTip(Me.btnDownloadImages, LocRM.GetString("GUIbtnGetAllImg"))
        ToolTip.SetToolTip(Me.btnShowSplash, LocRM.GetString("ToolTipSplash"))
    End Sub

    ''' <summary>
    ''' Toggles every menu item and button that needs a camera. With makeThreadSafe False, the
    ''' subassembly and USB settings items are forced enabled whatever enable is, so
    ''' EnableCameraFeatures(False, False) disables the camera buttons but leaves those two usable.
    ''' </summary>
    Public Sub EnableCameraFeatures(ByVal enable As Boolean, Optional ByVal makeThreadSafe As Boolean = True)

        Me.mItmSettingsDatetime.Enabled = enable
        mItmSettingsCustomise.Enabled = enable
        mItmToolsStatus.Enabled = enable
        mItmToolsRemote.Enabled = enable
        mItmSettingsSplash.Enabled = enable
        mItmProduction.Enabled = enable
        mItmEngineering.Enabled = enable
        mItmToolsImageDownloadBaudRate.Enabled = enable        'Used to indicate image download speed
        mItmToolsLogView.Enabled = enable

        btnLiveCam.Enabled = enable
        btnShowSplash.Enabled = enable
        btnPrevImg.Enabled = enable
        ImgNum.Enabled = enable
        btnNextImg.Enabled = enable
        btnShowImg.Enabled = enable
        btnDelImg.Enabled = enable
        btnDownloadImages.Enabled = enable
        btnDelAll.Enabled = enable
        mItmToolsFormat.Enabled = enable
        mnuItemFinalTest.Enabled = enable
        mnuItemSealedCamera.Enabled = enable
        mnuItemFinalTestLite.Enabled = enable

        'Remote control menu item does not call a thread to obtain resolutions
        ' in conjunction with USB processing in the USB wrapper DLL.  
        'GUI Cursor refrains from turning into a circle icon

        If makeThreadSafe Then
            ' With makeThreadSafe True, the subassembly and USB settings items follow enable like
            ' the rest.
            mnuItemNewSubassembly.Enabled = enable
            mItmUsbSettings.Enabled = enable
            btnLiveCam.Enabled = enable
            btnShowSplash.Enabled = enable
            btnPrevImg.Enabled = enable
            ImgNum.Enabled = enable
            btnNextImg.Enabled = enable
            btnShowImg.Enabled = enable
            btnDelImg.Enabled = enable
            btnDownloadImages.Enabled = enable
            btnDelAll.Enabled = enable
        Else
            ' These two stay enabled on this path even when enable is False.
            mnuItemNewSubassembly.Enabled = True
            mItmUsbSettings.Enabled = True
        End If

        ' Only when enabling: the camera is asked for its image count and the selector becomes
        ' 1..count. With a count of 0 the value stays 0. If the query fails, the value is reset to
        ' the selector minimum.
        If enable = True Then
            Try
                ' The image count comes straight from the camera; for example, a count of 12 lets
                ' the selector go up to 12.
                ImgNum.Maximum = trayNotifier.TicCmdObj.getnumPics()
                If ImgNum.Value = 0 And ImgNum.Maximum > 0 Then
                    ImgNum.Value = 1
                End If
            Catch ex As Exception
                ImgNum.Value = ImgNum.Minimum
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the image control panel.
    ''' </summary>
    Private Sub mItmImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.imgControlPanel.Visible = True
    End Sub

#End Region

#Region "File Selection"

    ''' <summary>
    ''' Each call adds one file's images to the current thumbnail panel and makes sure the panel is
    ''' docked and visible; drag-and-drop calls this once per file.
    ''' </summary>
    Public Sub loadTICImage(ByVal fileName As String)

        savedthumbs.createFromFile(fileName)

        panelDisplay.Controls.Add(savedthumbs)

        savedthumbs.Visible = True
    End Sub

    ''' <summary>
    ''' Loads every TIC file in a folder into the thumbnail panel with a wait cursor and status-bar
    ''' progress; the Finally block restores the cursor and hides the bar on every path, including
    ''' exceptions.
    ''' </summary>
    Private Sub loadImagesFromFolder(ByVal filepath As String)

        ' The flag starts True and is checked after createFromFolder; if it is False at that
        ' point, a format-version note is shown in the tray.
        Dim version2Compatibility As Boolean = True
        Dim status As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            progressBar.Value = 0
            ' The bar's maximum equals the number of TIC files counted in the folder, so ten files
            ' give a maximum of 10.
            progressBar.Maximum = savedthumbs.getNumTICFilesinFolder(filepath)      'Calculate ProgressBar Max based on number of files in folder
            progressBar.Visible = True

            ' A zero status means the search message is shown; any non-zero status only restores
            ' the cursor.
            status = savedthumbs.createFromFolder(filepath, version2Compatibility)
            If status <> 0 Then
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default

                MsgBox(LocRM.GetString("MsgBoxImageFileSearch"), MsgBoxStyle.Exclamation)
            End If

            ' The version note is a timed tray balloon lasting 5000 ms, not a blocking dialog.
            If version2Compatibility = False Then
                ' this error is no big deal
                trayNotifier.showMessage(LocRM.GetString("ImageFormat"), LocRM.GetString("ImageFormatVersionError"), 5000)

            End If

        Catch ex As Exception
            ' Any exception from counting or loading ends up in this single generic load-error
            ' dialog.
            MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        Finally
            Me.Cursor = Cursors.Default
            progressBar.Visible = False
        End Try
    End Sub

#End Region

#Region "Thumbnails and images download"

    ''' <summary>
    ''' Downloads the thumbnail for the image number in ImgNum. It refuses when no USB wrapper
    ''' exists, when the canvas already holds CANVAS_IMG_LIMIT images, when the camera holds no
    ''' images, or when the selected number exceeds the camera's count.
    ''' </summary>
    Private Sub btnGetCurrentImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pic As Integer

        ' The progress range is the maximum image transfer size, so the bar tracks one image's
        ' data rather than a count of images.
        progressBar.Maximum = txMaxImgSize
        ' Recorded so that onCancel tells savedthumbs.cancel that a single-image download is
        ' running.
        singleImageDownload = True

        ' Checked directly rather than via isConnected, with the same message.
        If getNotifier.USBWrapperObj Is Nothing Then
            MsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), MsgBoxStyle.Exclamation, _
                LocRM.GetString("MsgBoxStandardErrorHeader"))
            Exit Sub
        End If
        Try
            progressBar.Value = PROGRESS_ZERO

            Me.Cursor = Cursors.WaitCursor

            ' A fresh count from the camera, checked against the selector below.
            pic = getNotifier.TicCmdObj.getnumPics()

            'Check if the number of images downloaded is less the CANVAS_IMG_LIMIT allow only that number
            'otherwise the system becomes unstable

            If getThumbPanel.imageCount <> CANVAS_IMG_LIMIT Then

                'Reset Progress Bar
                progressBar.Value = PROGRESS_ZERO

                ' An empty camera ends here with a message and no download.
                If pic = 0 Then
                    Me.Cursor = Cursors.Default

                    MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation _
                    , LocRM.GetString("ImageDownload"))
                    Exit Sub
                End If

                ' For example, with 5 images stored and ImgNum at 7, the request is rejected with
                ' the no-image-at-location message.
                If ImgNum.Value > pic Then
                    Me.Cursor = Cursors.Default

                    MsgBox(LocRM.GetString("NoImgAtLocation"), MsgBoxStyle.Exclamation _
                    , LocRM.GetString("ImageDownload"))
                    Exit Sub
                End If

                'Obtain a thumbnail
                savedthumbs.getSingleThumbnail(ImgNum.Value, False)

            Else
                ' Only an image count exactly equal to CANVAS_IMG_LIMIT reaches this branch.
                MsgBox(canvasErrorMsg, MsgBoxStyle.Critical, canvasErrorTitle)
                Me.Cursor = Cursors.Default
            End If

        Catch ex2 As ValmeRixException

            Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex2.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("CatchException"))
        End Try
    End Sub

    Private Sub btnLoadTicFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Image versions 1 and 2 each show the same 5-second tray message; any other value shows
    ''' nothing.
    ''' </summary>
    Private Sub imageVersionMsg(ByVal imgVersion As Integer, ByVal button As TicButton)

        Select Case imgVersion
            Case 1
                trayNotifier.showMessage(LocRM.GetString("ImageFormat"), LocRM.GetString("ImageFormatVersionError"), 5000)

            Case 2
                trayNotifier.showMessage(LocRM.GetString("ImageFormat"), LocRM.GetString("ImageFormatVersionError"), 5000)
        End Select

    End Sub

    ''' <summary>
    ''' Dispose and GC.Collect release the old panel's images before a new one is built; the refresh
    ''' with an empty progInfo happens between the two steps.
    ''' </summary>
    Public Sub clearCanvas()

        'Need to dispose of the savedthumbs control to free up memory otherwise the memory is eaten away
        Cursor.Current = Cursors.WaitCursor

        ' After this, any reference to the old panel refers to a disposed control.
        savedthumbs.Dispose()
        GC.Collect()

        progInfo.Text = ""
        Me.Refresh()

        ' Clearing removes every child of panelDisplay, not only the thumbnail panel.
        panelDisplay.Controls.Clear()
        ' A fresh empty panel is created and docked so that later loads and getThumbPanel have a
        ' live target.
        savedthumbs = New ThumbnailPanel()

        panelDisplay.Controls.Add(savedthumbs)

    End Sub

#End Region

#Region "UI Events"

    ''' <summary>
    ''' Steps the camera's own display back one image and moves the selector to match.
    ''' </summary>
    Private Sub btnPrevImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevImg.Click
        Dim iLeft As Integer

        ' The target is computed before the connection check; for example, ImgNum at 3 gives 2,
        ' and ImgNum at 1 gives 0, which is rejected below.
        iLeft = Convert.ToInt32(ImgNum.Value) - 1

        If isConnected() = False Then
            Exit Sub
        End If

        If iLeft < 1 Then
            MsgBox(LocRM.GetString("GUIImageLeftArrowErrMsg"), MsgBoxStyle.Exclamation, LocRM.GetString("GUIImageLeftArrowTitle"))
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The camera is told first, and the selector only changes if this call does not throw
            ' a ValmeRixException.
            trayNotifier.TicCmdObj.showImageOnCam(iLeft)
            ImgNum.Value = iLeft
            PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Cursor.Current = Cursors.Default

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Steps the camera's own display forward one image; the camera's boolean reply decides whether
    ''' the selector advances or the max-reached message is shown.
    ''' </summary>
    Private Sub btnNextImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextImg.Click

        Dim iRight As Integer


        ' For example, ImgNum at 4 targets image 5.
        iRight = Convert.ToInt32(ImgNum.Value) + 1

        If isConnected() = False Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            'Check if the maximum number of images are on the camera.
            'If they are then the maximum count will not increase even if more images are added
            'Therefore capture the maximum number of images and compare

            If ImgNum.Text = ImgNum.Maximum Then
                ' When the selector sits at its maximum, the maximum is re-read from the camera so
                ' that images added since the last count become reachable; a non-zero count also
                ' sets the minimum to 1.
                ImgNum.Maximum = trayNotifier.TicCmdObj.getnumPics()
                If ImgNum.Maximum > 0 Then
                    ImgNum.Minimum = 1
                End If
            End If

            ' False from the camera means no image exists at that position, so the selector keeps
            ' its old value.
            If trayNotifier.TicCmdObj.showImageOnCam(iRight) = True Then
                ImgNum.Value = iRight
                PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Else
                Cursor.Current = Cursors.Default
                MsgBox(LocRM.GetString("MsgBoxMaxImgReached"), MsgBoxStyle.Exclamation, LocRM.GetString("GUIImageRightArrowTitle"))
            End If
            Cursor.Current = Cursors.Default

        Catch ex As ValmeRixException
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, "Caught Exception")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the notifier through the GuiFactory instance rather than this form's field, shows the
    ''' not-connected dialog and returns False when no USB wrapper exists.
    ''' </summary>
    Private Function isConnected() As Boolean
        ' A null USBWrapperObj is the only test for being connected.
        If GuiFactory.getInstance().getNotifier.USBWrapperObj Is Nothing Then
            MsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), MsgBoxStyle.Exclamation _
            , LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the engineering form modally while the main window is minimised and hidden; a new form
    ''' instance is created on every click.
    ''' </summary>
    Private Sub mItmEngineering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEngineering.Click

        frmEngineering = New frmEngineering
        PopupMsgBox("Minimising Main Window", 1000)
        ' Minimising before hiding means that Show later brings the window back minimised until
        ' the Normal state is set.
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
        frmEngineering.ShowDialog()
        ' Re-syncs the log menu check with Log.Enabled once the dialog closes.
        mItmToolsLogEnabled.Checked = Log.Enabled
        PopupMsgBox("Restoring Main Window", 1000)
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub panelDisplay_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

#End Region

#Region "Camera Display Settings"


    ''' <summary>
    ''' Reads the camera's display settings and tells the camera to show its splash, passing the
    ''' CustomSplash flag through unchanged.
    ''' </summary>
    Private Sub btnSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSplash.Click

        Dim displaySettings As New DisplaySettings

        If isConnected() = False Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The DisplaySettings created at declaration is replaced by the camera's reply here.
            displaySettings = trayNotifier.TicCmdObj.getDisplaySettings(True)

            'Reverse the Splash screen on the camera
            If displaySettings.CustomSplash = True Then
                ' True goes to showSplashOnCam when CustomSplash is set, False otherwise.
                trayNotifier.TicCmdObj.showSplashOnCam(True)
            Else
                trayNotifier.TicCmdObj.showSplashOnCam(False)
            End If
            Cursor.Current = Cursors.Default
            PopupMsgBox(LocRM.GetString("Performed"), 1000)

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region "Show Image On Camera "
    ''' <summary>
    ''' Switches the camera to live video after the connection check; only ValmeRixException is
    ''' caught and reported.
    ''' </summary>
    Private Sub btnLiveCam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLiveCam.Click
        If isConnected() = False Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The wait cursor covers only this call; the short confirmation popup follows once the
            ' cursor is restored.
            trayNotifier.TicCmdObj.showVideoOnCam()
            Cursor.Current = Cursors.Default
            PopupMsgBox(LocRM.GetString("Performed"), 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub
#End Region

#Region "Show Log"
    ''' <summary>
    ''' Flips both the menu check and Log.Enabled, keeping the two equal.
    ''' </summary>
    Private Sub chLogEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mItmToolsLogEnabled.Checked = True Then

            mItmToolsLogEnabled.Checked = False
            Log.Enabled = False
        Else
            mItmToolsLogEnabled.Checked = True
            Log.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps a single log viewer: it is created and titled on first use and shown again afterwards.
    ''' </summary>
    Private Sub showLog()
        Me.Refresh()
        ' Only a null field triggers creation; an existing instance is reused as it is.
        If frmViewLog Is Nothing Then
            frmViewLog = New frmViewLog

            frmViewLog.Text = LocRM.GetString("frmViewLog")

        End If

        ' Setting TopMost and then clearing it brings the viewer to the front without pinning it
        ' above other windows.
        frmViewLog.TopMost = True
        frmViewLog.Show()
        frmViewLog.TopMost = False
    End Sub

#End Region

#Region "Progress Bar"

    ''' <summary>
    ''' Places the progress text, progress bar and cancel link in status-bar slots 2, 3 and 4, then
    ''' sizes and hides the bar and the link until an operation shows them.
    ''' </summary>
    Private Sub iniProgressBar()
        ' StatusBarChild takes the control, the host status bar and two placement values.
        sbcProgInfo = New StatusBarChild(progInfo, Me.statusBar, 2, 2)    'position on status bar and size
        sbcProgressBar = New StatusBarChild(Me.progressBar, Me.statusBar, 3, 2)
        sbcProgCancel = New StatusBarChild(cancel, Me.statusBar, 4, 2)

        'Colour of the progress information in the noted status bar element
        progInfo.ForeColor = Color.Black
        ' Step 1 with minimum 0 lets callers advance the bar one unit per item or byte.
        progressBar.Size = New Size(176, 16)    ' Set to boxes length
        progressBar.Step = 1
        progressBar.Visible = False
        progressBar.Minimum = 0
        cancel.Text = LocRM.GetString("CancelDownload")
        cancel.Visible = False
        cancel.Size = New Size(125, 16) 'Set the size  to crose the boxes length
    End Sub

    ''' <summary>
    ''' Returns the shared status-bar progress controls so other classes can drive progress;
    ''' getProgInfoBar and getCancelLink return the matching label and cancel link.
    ''' </summary>
    Public Function getProgressBar() As ProgressBar
        Return progressBar
    End Function

    Public Function getProgInfoBar() As Label
        Return progInfo
    End Function

    Public Function getCancelLink() As LinkLabel
        Return cancel
    End Function

#End Region

#Region "Helper"
    ''' <summary>
    ''' Opens the error definitions form; if construction or Show throws, a message naming the
    ''' error-definitions PDF in the working directory is shown instead.
    ''' </summary>
    Private Sub mItmErrorLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmErrorLookUp.Click
        Me.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Try
            ' A new non-modal form is created on each click.
            Dim frmErrors As New frmErrorDefinitions
            frmErrors.Show()

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Could not open " & WorkingDir & "\" & "Software_Error_Definitions.pdf" & vbCrLf _
            & "Check Adobe Acrobat Reader is installed.", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
#End Region

#Region "APPLICATION CLOSING"

    ''' <summary>
    ''' Runs once the form has closed and releases the tray notifier.
    ''' </summary>
    Private Sub gui_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The tray icon is hidden before disposal.
        trayNotifier.Visible = False
        trayNotifier.Dispose()
    End Sub

#End Region

#Region "tool bar"
    ''' <summary>
    ''' Returns the image list that holds the toolbar images.
    ''' </summary>
    Public Function getToolbarImageList() As ImageList
        Return imgToolbarList
    End Function
#End Region

#Region " Cursor "
    ''' <summary>
    ''' Sets the form-level cursor, which stays until it is set again; Cursor.Current, used
    ''' elsewhere, only lasts until the next message-loop update.
    ''' </summary>
    Public Sub setCursor(ByVal newCursor As Cursor)
        Me.Cursor = newCursor
    End Sub
#End Region

#Region " Cancel Button "
    ''' <summary>
    ''' Handles the status-bar cancel link by asking for confirmation before stopping the running
    ''' download.
    ''' </summary>
    Private Sub onCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancel.Click
        ' DefaultButton2 makes No the default, so pressing Enter does not cancel.
        If MsgBoxResult.Yes = MsgBox(LocRM.GetString("CancelDownload"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, LocRM.GetString("ApplicationName")) Then
            ' Passes the single-image flag set by btnGetCurrentImg_Click so the thumbnail panel
            ' knows which kind of download to stop.
            savedthumbs.cancel(singleImageDownload)
            PopupMsgBox(LocRM.GetString("CancelPending"), 1000)
        End If
    End Sub
#End Region

#Region "Remote Control Menu"

    Public Function getRemoteControl() As frmRemoteControl
        getRemoteControl = frmRemoteControl
    End Function
#End Region

#Region "Drag &Drop"
    ''' <summary>
    ''' Accepts only file drops, using Copy; any other data leaves the effect at None, so the drop
    ''' is refused.
    ''' </summary>
    Private Sub panelDisplay_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelDisplay.DragEnter

        ' FileDrop data is the list of paths from the shell.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            e.Effect = DragDropEffects.Copy

        End If
    End Sub

    ''' <summary>
    ''' Loads each dropped file through loadTICImage, one at a time, under a wait cursor.
    ''' </summary>
    Private Sub panelDisplay_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelDisplay.DragDrop

        Dim index As Integer = 0
        Dim file As String

        ' The format is checked again because DragDrop can run without the DragEnter check having
        ' passed.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Me.Cursor = Cursors.WaitCursor

            ' The loop has no explicit end. It stops when the index runs past the dropped file
            ' list and the lookup throws. A file that fails to load is reported and the remaining
            ' files are still loaded.
            Do
                Try
                    file = e.Data.GetData(DataFormats.FileDrop)(index)
                Catch ex As Exception
                    Exit Do
                End Try
                Try
                    ' Each file is appended to the current thumbnail panel; earlier images are not
                    ' cleared.
                    loadTICImage(file)
                Catch ex As Exception
                    MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End Try
                index = index + 1

            Loop

            Me.Cursor = Cursors.Default

        End If
    End Sub
#End Region

#Region "Balloon Help"

    ''' <summary>
    ''' Frees the unmanaged icon handle that Bitmap.GetHicon creates.
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Shows a 4-second balloon over the given control with no close button, using the second image
    ''' of imageList as its icon.
    ''' </summary>
    Public Sub showBalloonMessage(ByVal title As String, ByVal message As String, ByVal control As Control)
        Dim balloon As New BalloonHelp

        balloon.ShowCloseButton = False
        balloon.CloseOnDeactivate = False
        balloon.Caption = title
        balloon.Content = message
        balloon.EnableTimeout = True
        balloon.Timeout = 4000

        ' GetHicon allocates a native icon handle that the caller must free.
        Dim hIcon As IntPtr = CType(imageList.Images(1), Bitmap).GetHicon
        ' Icon.FromHandle does not own the handle, so the clone gives the balloon its own icon and
        ' the handle can be destroyed on the next line.
        balloon.Icon = CType(Icon.FromHandle(hIcon).Clone(), Icon)
        ' Without this call, each balloon would leave one GDI icon handle unreleased.
        DestroyIcon(hIcon)
        balloon.ShowBalloon(control)
    End Sub
#End Region

#Region " Format Flash "


    ''' <summary>
    ''' Ends a flash format: it stops the polling timer, clears the progress text, hides the bar and
    ''' re-enables camera features, which also refreshes the image count; only success shows the
    ''' completion popup.
    ''' </summary>
    Private Sub formatFinished(ByVal formatError As Boolean)

        ' Stopping first keeps further ticks from calling this method again.
        timerEvent.Stop()

        ' On success the progress maximum is also reset before the popup.
        If formatError = False Then
            progressBar.Maximum = 120500
            progInfo.Text = ""
            PopupMsgBox(LocRM.GetString("Flash Format Complete"), 3000)
        Else
            progInfo.Text = ""
        End If

        'Hide the progress bar indicator
        progressBar.Visible = False

        'Enable all GUI features associated with the camera
        EnableCameraFeatures(True)

        'Change cursor back to arrow
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Advances the format progress bar by 500 on each tick for the first 120000 ms, then checks
    ''' whether the camera's DSP is ready.
    ''' </summary>
    Private Sub timerEvent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerEvent.Tick
        'Use a maximum time within a timer to update the progress bar during format

        '** Timer thread executes this code **
        '======================================


        If formatTimer.getElaspedTimeinMilliSec <= 120000 Then
            ' Progress grows by ticks, not by elapsed time; for example, 10 ticks add 5000 to the
            ' value.
            progressBar.Value += 500
        Else

            ' After 120 s the camera is polled on every tick. Either outcome ends the format,
            ' because formatFinished stops the timer. Only a ValmeRixException counts as a failed
            ' format; any other exception leaves the timer running.
            If formatTimer.getElaspedTimeinMilliSec > 120000 Then

                Try
                    ' Returning normally counts as a finished format; a ValmeRixException counts
                    ' as a failed one.
                    trayNotifier.TicCmdObj.isDSPReady()
                    formatFinished(False)

                Catch ex As ValmeRixException
                    formatFinished(True)
                End Try
            End If

        End If


    End Sub

#End Region

    ''' <summary>
    ''' Opens the subassembly production setup modally with the main window minimised but not
    ''' hidden, then clears blockGUIRestart when the dialog closes.
    ''' </summary>
    Private Sub mnuItemNewSubassembly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemNewSubassembly.Click

        Dim frmProd As frmProductionSetupSubAssembly
        frmProd = New frmProductionSetupSubAssembly
        PopupMsgBox("Minimising Main Window", 1000)
        ' Unlike the engineering path, the window stays in the taskbar while the dialog is open.
        Me.WindowState = FormWindowState.Minimized
        frmProd.ShowDialog()
        ' Cleared only after ShowDialog returns, so the flag stays as the dialog left it for as
        ' long as the dialog is open.
        Utilities.TicBuild.Config.blockGUIRestart = False
        PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal

    End Sub

End Class
End Namespace
