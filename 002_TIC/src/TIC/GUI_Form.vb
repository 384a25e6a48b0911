#Region " Imports "

Imports TicControlLibrary
Imports TicThreading
Imports System.IO.Ports
Imports TIC.Init
Imports TIC.Live_Viewer
Imports TIC.LangSettings


#End Region


Namespace TIC
    Partial Public Class gui
        Inherits System.Windows.Forms.Form

#Region " Components "

        ''' <summary>
        ''' Progress bar scale of one image download: four packets of 38436 bytes.
        ''' </summary>
        Private Const txMaxImgSize As Integer = 4 * 38436
        ''' <summary>
        ''' Lays out the viewer window: a left column of camera and file-image buttons, a splitter,
        ''' a black display area and a five-panel status bar. It also handles clearing thumbnails
        ''' and forwarding drops. Each control added under panelDisplay, and each of its
        ''' descendants, is wired to panelDisplay's drag handlers, so a drop anywhere over the
        ''' thumbnails reaches one pair of handlers.
        ''' </summary>
        Private Const PROGRESS_ZERO As Integer = 0
        ''' <summary>
        ''' The most thumbnails the viewer holds (MAXIMUM_IMAGES).
        ''' </summary>
        Private Const CANVAS_IMG_LIMIT As Integer = MAXIMUM_IMAGES

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Me.ticMainMenu = New System.Windows.Forms.MainMenu
            Me.mItmViewer = New System.Windows.Forms.MenuItem
            Me.mItmViewerExit = New System.Windows.Forms.MenuItem
            Me.mItmSettings = New System.Windows.Forms.MenuItem
            Me.mItmSettingsDatetime = New System.Windows.Forms.MenuItem
            Me.mItmSettingsCustomise = New System.Windows.Forms.MenuItem
            Me.mItmSettingsSplash = New System.Windows.Forms.MenuItem
            Me.mItmTools = New System.Windows.Forms.MenuItem
            Me.mItmToolsStatus = New System.Windows.Forms.MenuItem
            Me.mItmToolsRemote = New System.Windows.Forms.MenuItem
            Me.mItmToolsFormat = New System.Windows.Forms.MenuItem
            Me.mItmToolsImageDownloadBaudRate = New System.Windows.Forms.MenuItem
            Me.mItmToolsImageDownloadBaudRate115k2 = New System.Windows.Forms.MenuItem
            Me.mItmToolsImageDownloadBaudRate625k = New System.Windows.Forms.MenuItem
            Me.mItmToolsLog = New System.Windows.Forms.MenuItem
            Me.mItmToolsLogView = New System.Windows.Forms.MenuItem
            Me.mItmToolsLogEnabled = New System.Windows.Forms.MenuItem
            Me.mItmEngineering = New System.Windows.Forms.MenuItem
            Me.mItmProduction = New System.Windows.Forms.MenuItem
            Me.mItmCameraSetup = New System.Windows.Forms.MenuItem
            Me.mnuItemNewSubassembly = New System.Windows.Forms.MenuItem
            Me.mnuItemSealedCamera = New System.Windows.Forms.MenuItem
            Me.mnuItemFinalTest = New System.Windows.Forms.MenuItem
            Me.mnuItemFinalTestLite = New System.Windows.Forms.MenuItem
            Me.MenuItem1 = New System.Windows.Forms.MenuItem
            Me.mItmFactory = New System.Windows.Forms.MenuItem
            Me.mnuItemChangeVideoPlayer = New System.Windows.Forms.MenuItem
            Me.MenuItem43 = New System.Windows.Forms.MenuItem
            Me.mItmUsbSettings = New System.Windows.Forms.MenuItem
            Me.mItmHelp = New System.Windows.Forms.MenuItem
            Me.mItmErrorLookUp = New System.Windows.Forms.MenuItem
            Me.mItmHelpAbout = New System.Windows.Forms.MenuItem
            Me.EmptyContexMenuPreventRightClickMenu = New System.Windows.Forms.ContextMenu
            Me.imgControlPanel = New System.Windows.Forms.Panel
            Me.lblCameraImg1 = New System.Windows.Forms.Label
            Me.btnDownloadImages = New System.Windows.Forms.Button
            Me.btnShowImg = New System.Windows.Forms.Button
            Me.btnPrevImg = New System.Windows.Forms.Button
            Me.ImgNum = New TicControlLibrary.NoCtxMnuUpDown
            Me.btnNextImg = New System.Windows.Forms.Button
            Me.btnDelImg = New System.Windows.Forms.Button
            Me.btnDelAll = New System.Windows.Forms.Button
            Me.lblCameraImg2 = New System.Windows.Forms.Label
            Me.btnLiveCam = New System.Windows.Forms.Button
            Me.btnShowSplash = New System.Windows.Forms.Button
            Me.grpImageMode = New System.Windows.Forms.GroupBox
            Me.optStandard = New System.Windows.Forms.RadioButton
            Me.optThermography = New System.Windows.Forms.RadioButton
            Me.lblFileImg = New System.Windows.Forms.Label
            Me.btnLoadImgFile = New System.Windows.Forms.Button
            Me.btnLoadImgFolder = New System.Windows.Forms.Button
            Me.btnClrThumbs = New TicControlLibrary.TicButton
            Me.btnClrSelectedThumb = New TicControlLibrary.TicButton
            Me.picLogoSC = New System.Windows.Forms.PictureBox
            Me.picLogoHR320 = New System.Windows.Forms.PictureBox
            Me.picLogoFactory = New System.Windows.Forms.PictureBox
            Me.picGerman = New System.Windows.Forms.PictureBox
            Me.picEnglish = New System.Windows.Forms.PictureBox
            Me.picFrench = New System.Windows.Forms.PictureBox
            Me.Splitter1 = New System.Windows.Forms.Splitter
            Me.backPanel = New System.Windows.Forms.Panel
            Me.backgroundblack = New System.Windows.Forms.PictureBox
            Me.panelDisplay = New System.Windows.Forms.Panel
            Me.statusBar = New System.Windows.Forms.StatusBar
            Me.statusBarConnectInfo = New System.Windows.Forms.StatusBarPanel
            Me.statusBarComms = New System.Windows.Forms.StatusBarPanel
            Me.statusBarProgInfo = New System.Windows.Forms.StatusBarPanel
            Me.statusBarProgress = New System.Windows.Forms.StatusBarPanel
            Me.statusBarCancel = New System.Windows.Forms.StatusBarPanel
            Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
            Me.notifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
            Me.imgToolbarList = New System.Windows.Forms.ImageList(Me.components)
            Me.imageList = New System.Windows.Forms.ImageList(Me.components)
            Me.timerEvent = New System.Windows.Forms.Timer(Me.components)
            Me.imgControlPanel.SuspendLayout()
            Me.grpImageMode.SuspendLayout()
            CType(Me.ImgNum, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.backPanel.SuspendLayout()
            CType(Me.statusBarConnectInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.statusBarComms, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.statusBarProgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.statusBarProgress, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.statusBarCancel, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'ticMainMenu
            '
            Me.ticMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmViewer, Me.mItmSettings, Me.mItmTools, Me.mItmEngineering, Me.mItmProduction, Me.mItmHelp})
            '
            'mItmViewer
            '
            Me.mItmViewer.Index = 0
            Me.mItmViewer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmViewerExit})
            Me.mItmViewer.Text = "&Viewer"
            '
            'mItmViewerExit
            '
            Me.mItmViewerExit.Index = 0
            Me.mItmViewerExit.Text = "Exit"
            '
            'mItmSettings
            '
            Me.mItmSettings.Index = 1
            Me.mItmSettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmSettingsDatetime, Me.mItmSettingsCustomise, Me.mItmSettingsSplash})
            Me.mItmSettings.Text = "Settings"
            '
            'mItmSettingsDatetime
            '
            Me.mItmSettingsDatetime.Index = 0
            Me.mItmSettingsDatetime.Text = "Date / Time"
            '
            'mItmSettingsCustomise
            '
            Me.mItmSettingsCustomise.Index = 1
            Me.mItmSettingsCustomise.Text = "Customise"
            '
            'mItmSettingsSplash
            '
            Me.mItmSettingsSplash.Index = 2
            Me.mItmSettingsSplash.Text = "Splash"
            '
            'mItmTools
            '
            Me.mItmTools.Index = 2
            Me.mItmTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmToolsStatus, Me.mItmToolsRemote, Me.mItmToolsFormat, Me.mItmToolsImageDownloadBaudRate, Me.mItmToolsLog})
            Me.mItmTools.Text = "Tools"
            '
            'mItmToolsStatus
            '
            Me.mItmToolsStatus.Index = 0
            Me.mItmToolsStatus.Text = "Status Report"
            '
            'mItmToolsRemote
            '
            Me.mItmToolsRemote.Index = 1
            Me.mItmToolsRemote.Text = "Remote Control"
            '
            'mItmToolsFormat
            '
            Me.mItmToolsFormat.Index = 2
            Me.mItmToolsFormat.Text = "Format"
            '
            'mItmToolsImageDownloadBaudRate
            '
            Me.mItmToolsImageDownloadBaudRate.Index = 3
            Me.mItmToolsImageDownloadBaudRate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmToolsImageDownloadBaudRate115k2, Me.mItmToolsImageDownloadBaudRate625k})
            Me.mItmToolsImageDownloadBaudRate.Text = "Image Download Speed"
            '
            'mItmToolsImageDownloadBaudRate115k2
            '
            Me.mItmToolsImageDownloadBaudRate115k2.Index = 0
            Me.mItmToolsImageDownloadBaudRate115k2.RadioCheck = True
            Me.mItmToolsImageDownloadBaudRate115k2.Text = "115k2"
            '
            'mItmToolsImageDownloadBaudRate625k
            '
            Me.mItmToolsImageDownloadBaudRate625k.Index = 1
            Me.mItmToolsImageDownloadBaudRate625k.RadioCheck = True
            Me.mItmToolsImageDownloadBaudRate625k.Text = "625k"
            '
            'mItmToolsLog
            '
            Me.mItmToolsLog.Index = 4
            Me.mItmToolsLog.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmToolsLogView, Me.mItmToolsLogEnabled})
            Me.mItmToolsLog.Text = "Log"
            '
            'mItmToolsLogView
            '
            Me.mItmToolsLogView.Index = 0
            Me.mItmToolsLogView.Text = "View"
            '
            'mItmToolsLogEnabled
            '
            Me.mItmToolsLogEnabled.Index = 1
            Me.mItmToolsLogEnabled.Text = "Enabled"
            '
            'mItmEngineering
            '
            Me.mItmEngineering.Index = 3
            Me.mItmEngineering.Text = "Engineering"
            '
            'mItmProduction
            '
            Me.mItmProduction.Index = 4
            Me.mItmProduction.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmCameraSetup, Me.mnuItemFinalTest, Me.mnuItemFinalTestLite, Me.MenuItem1, Me.mItmFactory})
            Me.mItmProduction.Text = "Production"
            '
            'mItmCameraSetup
            '
            Me.mItmCameraSetup.Index = 0
            Me.mItmCameraSetup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemNewSubassembly, Me.mnuItemSealedCamera})
            Me.mItmCameraSetup.Text = "Camera Set-up"
            '
            'mnuItemNewSubassembly
            '
            Me.mnuItemNewSubassembly.Index = 0
            Me.mnuItemNewSubassembly.Text = "Camera First Set-up"
            '
            'mnuItemSealedCamera
            '
            Me.mnuItemSealedCamera.Index = 1
            Me.mnuItemSealedCamera.Text = "Camera Final Set-up"
            '
            'mnuItemFinalTest
            '
            Me.mnuItemFinalTest.Index = 1
            Me.mnuItemFinalTest.Text = "Camera Final Test"
            '
            'mnuItemFinalTestLite
            '
            Me.mnuItemFinalTestLite.Index = 2
            Me.mnuItemFinalTestLite.Text = "Final Test Lite"
            '
            'MenuItem1
            '
            Me.MenuItem1.Index = 3
            Me.MenuItem1.Text = "-"
            '
            'mItmFactory
            '
            Me.mItmFactory.Index = 4
            Me.mItmFactory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemChangeVideoPlayer, Me.MenuItem43, Me.mItmUsbSettings})
            Me.mItmFactory.Text = "Factory"
            '
            'mnuItemChangeVideoPlayer
            '
            Me.mnuItemChangeVideoPlayer.Index = 0
            Me.mnuItemChangeVideoPlayer.Text = "Change Video Player"
            '
            'MenuItem43
            '
            Me.MenuItem43.Index = 1
            Me.MenuItem43.Text = "-"
            '
            'mItmUsbSettings
            '
            Me.mItmUsbSettings.Index = 2
            Me.mItmUsbSettings.Text = "USB Settings"
            '
            'mItmHelp
            '
            Me.mItmHelp.Index = 5
            Me.mItmHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmErrorLookUp, Me.mItmHelpAbout})
            Me.mItmHelp.Text = "Help"
            '
            'mItmErrorLookUp
            '
            Me.mItmErrorLookUp.Index = 0
            Me.mItmErrorLookUp.Text = "Error Look-up"
            '
            'mItmHelpAbout
            '
            Me.mItmHelpAbout.Index = 1
            Me.mItmHelpAbout.Text = "About"
            '
            'imgControlPanel
            '
            Me.imgControlPanel.AutoScroll = True
            Me.imgControlPanel.BackColor = System.Drawing.Color.GhostWhite
            Me.imgControlPanel.Controls.Add(Me.lblCameraImg1)
            Me.imgControlPanel.Controls.Add(Me.btnDownloadImages)
            Me.imgControlPanel.Controls.Add(Me.btnShowImg)
            Me.imgControlPanel.Controls.Add(Me.btnPrevImg)
            Me.imgControlPanel.Controls.Add(Me.ImgNum)
            Me.imgControlPanel.Controls.Add(Me.btnNextImg)
            Me.imgControlPanel.Controls.Add(Me.btnDelImg)
            Me.imgControlPanel.Controls.Add(Me.btnDelAll)
            Me.imgControlPanel.Controls.Add(Me.lblCameraImg2)
            Me.imgControlPanel.Controls.Add(Me.btnLiveCam)
            Me.imgControlPanel.Controls.Add(Me.btnShowSplash)
            Me.imgControlPanel.Controls.Add(Me.grpImageMode)
            Me.imgControlPanel.Controls.Add(Me.lblFileImg)
            Me.imgControlPanel.Controls.Add(Me.btnLoadImgFile)
            Me.imgControlPanel.Controls.Add(Me.btnLoadImgFolder)
            Me.imgControlPanel.Controls.Add(Me.btnClrThumbs)
            Me.imgControlPanel.Controls.Add(Me.btnClrSelectedThumb)
            Me.imgControlPanel.Controls.Add(Me.picLogoSC)
            Me.imgControlPanel.Controls.Add(Me.picLogoHR320)
            Me.imgControlPanel.Controls.Add(Me.picLogoFactory)
            Me.imgControlPanel.Controls.Add(Me.picGerman)
            Me.imgControlPanel.Controls.Add(Me.picEnglish)
            Me.imgControlPanel.Controls.Add(Me.picFrench)
            Me.imgControlPanel.Dock = System.Windows.Forms.DockStyle.Left
            Me.imgControlPanel.Location = New System.Drawing.Point(0, 0)
            Me.imgControlPanel.Name = "imgControlPanel"
            Me.imgControlPanel.Size = New System.Drawing.Size(216, 706)
            Me.imgControlPanel.TabIndex = 0
            '
            'lblCameraImg1
            '
            Me.lblCameraImg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblCameraImg1.Location = New System.Drawing.Point(16, 8)
            Me.lblCameraImg1.Name = "lblCameraImg1"
            Me.lblCameraImg1.Size = New System.Drawing.Size(184, 20)
            Me.lblCameraImg1.TabIndex = 0
            Me.lblCameraImg1.Text = "Camera"
            '
            'btnDownloadImages
            '
            Me.btnDownloadImages.Location = New System.Drawing.Point(16, 32)
            Me.btnDownloadImages.Name = "btnDownloadImages"
            Me.btnDownloadImages.Size = New System.Drawing.Size(184, 28)
            Me.btnDownloadImages.TabIndex = 1
            Me.btnDownloadImages.Text = "Download Images"
            '
            'btnShowImg
            '
            Me.btnShowImg.Location = New System.Drawing.Point(16, 64)
            Me.btnShowImg.Name = "btnShowImg"
            Me.btnShowImg.Size = New System.Drawing.Size(184, 28)
            Me.btnShowImg.TabIndex = 2
            Me.btnShowImg.Text = "Show Image"
            '
            'btnPrevImg
            '
            Me.btnPrevImg.Location = New System.Drawing.Point(16, 96)
            Me.btnPrevImg.Name = "btnPrevImg"
            Me.btnPrevImg.Size = New System.Drawing.Size(40, 28)
            Me.btnPrevImg.TabIndex = 3
            Me.btnPrevImg.Text = "<"
            '
            'ImgNum
            '
            Me.ImgNum.Location = New System.Drawing.Point(64, 100)
            Me.ImgNum.Name = "ImgNum"
            Me.ImgNum.Size = New System.Drawing.Size(88, 20)
            Me.ImgNum.TabIndex = 4
            Me.ImgNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'btnNextImg
            '
            Me.btnNextImg.Location = New System.Drawing.Point(160, 96)
            Me.btnNextImg.Name = "btnNextImg"
            Me.btnNextImg.Size = New System.Drawing.Size(40, 28)
            Me.btnNextImg.TabIndex = 5
            Me.btnNextImg.Text = ">"
            '
            'btnDelImg
            '
            Me.btnDelImg.Location = New System.Drawing.Point(16, 128)
            Me.btnDelImg.Name = "btnDelImg"
            Me.btnDelImg.Size = New System.Drawing.Size(184, 28)
            Me.btnDelImg.TabIndex = 6
            Me.btnDelImg.Text = "Delete Selected"
            '
            'btnDelAll
            '
            Me.btnDelAll.Location = New System.Drawing.Point(16, 160)
            Me.btnDelAll.Name = "btnDelAll"
            Me.btnDelAll.Size = New System.Drawing.Size(184, 28)
            Me.btnDelAll.TabIndex = 7
            Me.btnDelAll.Text = "Delete All"
            '
            'lblCameraImg2
            '
            Me.lblCameraImg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblCameraImg2.Location = New System.Drawing.Point(16, 200)
            Me.lblCameraImg2.Name = "lblCameraImg2"
            Me.lblCameraImg2.Size = New System.Drawing.Size(184, 20)
            Me.lblCameraImg2.TabIndex = 8
            Me.lblCameraImg2.Text = "Camera"
            '
            'btnLiveCam
            '
            Me.btnLiveCam.Location = New System.Drawing.Point(16, 224)
            Me.btnLiveCam.Name = "btnLiveCam"
            Me.btnLiveCam.Size = New System.Drawing.Size(184, 28)
            Me.btnLiveCam.TabIndex = 9
            Me.btnLiveCam.Text = "Live Camera"
            '
            'btnShowSplash
            '
            Me.btnShowSplash.Location = New System.Drawing.Point(16, 256)
            Me.btnShowSplash.Name = "btnShowSplash"
            Me.btnShowSplash.Size = New System.Drawing.Size(184, 28)
            Me.btnShowSplash.TabIndex = 10
            Me.btnShowSplash.Text = "Show Splash"
            '
            'grpImageMode
            '
            Me.grpImageMode.Controls.Add(Me.optStandard)
            Me.grpImageMode.Controls.Add(Me.optThermography)
            Me.grpImageMode.Location = New System.Drawing.Point(16, 292)
            Me.grpImageMode.Name = "grpImageMode"
            Me.grpImageMode.Size = New System.Drawing.Size(184, 72)
            Me.grpImageMode.TabIndex = 11
            Me.grpImageMode.TabStop = False
            Me.grpImageMode.Text = "Image Mode"
            '
            'optStandard
            '
            Me.optStandard.Checked = True
            Me.optStandard.Location = New System.Drawing.Point(12, 20)
            Me.optStandard.Name = "optStandard"
            Me.optStandard.Size = New System.Drawing.Size(160, 20)
            Me.optStandard.TabIndex = 0
            Me.optStandard.TabStop = True
            Me.optStandard.Text = "Standard"
            '
            'optThermography
            '
            Me.optThermography.Location = New System.Drawing.Point(12, 44)
            Me.optThermography.Name = "optThermography"
            Me.optThermography.Size = New System.Drawing.Size(160, 20)
            Me.optThermography.TabIndex = 1
            Me.optThermography.Text = "Thermography"
            '
            'lblFileImg
            '
            Me.lblFileImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFileImg.Location = New System.Drawing.Point(16, 380)
            Me.lblFileImg.Name = "lblFileImg"
            Me.lblFileImg.Size = New System.Drawing.Size(184, 20)
            Me.lblFileImg.TabIndex = 12
            Me.lblFileImg.Text = "File Images"
            '
            'btnLoadImgFile
            '
            Me.btnLoadImgFile.Location = New System.Drawing.Point(16, 404)
            Me.btnLoadImgFile.Name = "btnLoadImgFile"
            Me.btnLoadImgFile.Size = New System.Drawing.Size(184, 28)
            Me.btnLoadImgFile.TabIndex = 13
            Me.btnLoadImgFile.Text = "Load Image File"
            '
            'btnLoadImgFolder
            '
            Me.btnLoadImgFolder.Location = New System.Drawing.Point(16, 436)
            Me.btnLoadImgFolder.Name = "btnLoadImgFolder"
            Me.btnLoadImgFolder.Size = New System.Drawing.Size(184, 28)
            Me.btnLoadImgFolder.TabIndex = 14
            Me.btnLoadImgFolder.Text = "Load Image Folder"
            '
            'btnClrThumbs
            '
            Me.btnClrThumbs.Location = New System.Drawing.Point(16, 476)
            Me.btnClrThumbs.Name = "btnClrThumbs"
            Me.btnClrThumbs.Size = New System.Drawing.Size(184, 28)
            Me.btnClrThumbs.TabIndex = 15
            Me.btnClrThumbs.Text = "Clear All Thumbnails"
            '
            'btnClrSelectedThumb
            '
            Me.btnClrSelectedThumb.Location = New System.Drawing.Point(16, 508)
            Me.btnClrSelectedThumb.Name = "btnClrSelectedThumb"
            Me.btnClrSelectedThumb.Size = New System.Drawing.Size(184, 28)
            Me.btnClrSelectedThumb.TabIndex = 16
            Me.btnClrSelectedThumb.Text = "Clear Selected Thumbnails"
            '
            'picLogoSC
            '
            Me.picLogoSC.Image = New System.Drawing.Bitmap(184, 96)
            Me.picLogoSC.Location = New System.Drawing.Point(16, 552)
            Me.picLogoSC.Name = "picLogoSC"
            Me.picLogoSC.Size = New System.Drawing.Size(184, 96)
            Me.picLogoSC.TabIndex = 17
            Me.picLogoSC.TabStop = False
            Me.picLogoSC.Visible = False
            '
            'picLogoHR320
            '
            Me.picLogoHR320.Image = New System.Drawing.Bitmap(184, 96)
            Me.picLogoHR320.Location = New System.Drawing.Point(16, 552)
            Me.picLogoHR320.Name = "picLogoHR320"
            Me.picLogoHR320.Size = New System.Drawing.Size(184, 96)
            Me.picLogoHR320.TabIndex = 18
            Me.picLogoHR320.TabStop = False
            '
            'picLogoFactory
            '
            Me.picLogoFactory.Image = New System.Drawing.Bitmap(184, 96)
            Me.picLogoFactory.Location = New System.Drawing.Point(16, 552)
            Me.picLogoFactory.Name = "picLogoFactory"
            Me.picLogoFactory.Size = New System.Drawing.Size(184, 96)
            Me.picLogoFactory.TabIndex = 19
            Me.picLogoFactory.TabStop = False
            Me.picLogoFactory.Visible = False
            '
            'picGerman
            '
            Me.picGerman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.picGerman.Cursor = System.Windows.Forms.Cursors.Hand
            Me.picGerman.Image = New System.Drawing.Bitmap(48, 24)
            Me.picGerman.Location = New System.Drawing.Point(32, 668)
            Me.picGerman.Name = "picGerman"
            Me.picGerman.Size = New System.Drawing.Size(32, 16)
            Me.picGerman.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            Me.picGerman.TabIndex = 20
            Me.picGerman.TabStop = False
            Me.ToolTip.SetToolTip(Me.picGerman, "Deutsch")
            '
            'picEnglish
            '
            Me.picEnglish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.picEnglish.Cursor = System.Windows.Forms.Cursors.Hand
            Me.picEnglish.Image = New System.Drawing.Bitmap(48, 24)
            Me.picEnglish.Location = New System.Drawing.Point(85, 664)
            Me.picEnglish.Name = "picEnglish"
            Me.picEnglish.Size = New System.Drawing.Size(48, 24)
            Me.picEnglish.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            Me.picEnglish.TabIndex = 21
            Me.picEnglish.TabStop = False
            Me.ToolTip.SetToolTip(Me.picEnglish, "English")
            '
            'picFrench
            '
            Me.picFrench.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.picFrench.Cursor = System.Windows.Forms.Cursors.Hand
            Me.picFrench.Image = New System.Drawing.Bitmap(48, 24)
            Me.picFrench.Location = New System.Drawing.Point(152, 668)
            Me.picFrench.Name = "picFrench"
            Me.picFrench.Size = New System.Drawing.Size(32, 16)
            Me.picFrench.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            Me.picFrench.TabIndex = 22
            Me.picFrench.TabStop = False
            Me.ToolTip.SetToolTip(Me.picFrench, "Français")
            '
            'Splitter1
            '
            Me.Splitter1.Location = New System.Drawing.Point(216, 0)
            Me.Splitter1.Name = "Splitter1"
            Me.Splitter1.Size = New System.Drawing.Size(4, 706)
            Me.Splitter1.TabIndex = 1
            Me.Splitter1.TabStop = False
            '
            'backPanel
            '
            Me.backPanel.BackColor = System.Drawing.Color.Black
            Me.backPanel.Controls.Add(Me.panelDisplay)
            Me.backPanel.Controls.Add(Me.backgroundblack)
            Me.backPanel.Dock = System.Windows.Forms.DockStyle.Fill
            Me.backPanel.Location = New System.Drawing.Point(220, 0)
            Me.backPanel.Name = "backPanel"
            Me.backPanel.Size = New System.Drawing.Size(1012, 706)
            Me.backPanel.TabIndex = 2
            '
            'backgroundblack
            '
            Me.backgroundblack.BackColor = System.Drawing.Color.Black
            Me.backgroundblack.Dock = System.Windows.Forms.DockStyle.Top
            Me.backgroundblack.Location = New System.Drawing.Point(0, 0)
            Me.backgroundblack.Name = "backgroundblack"
            Me.backgroundblack.Size = New System.Drawing.Size(1012, 4)
            Me.backgroundblack.TabIndex = 0
            Me.backgroundblack.TabStop = False
            '
            'panelDisplay
            '
            Me.panelDisplay.AutoScroll = True
            Me.panelDisplay.Dock = System.Windows.Forms.DockStyle.Fill
            Me.panelDisplay.Location = New System.Drawing.Point(0, 4)
            Me.panelDisplay.Name = "panelDisplay"
            Me.panelDisplay.Size = New System.Drawing.Size(1012, 702)
            Me.panelDisplay.TabIndex = 1
            '
            'statusBar
            '
            Me.statusBar.Location = New System.Drawing.Point(0, 706)
            Me.statusBar.Name = "statusBar"
            Me.statusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statusBarConnectInfo, Me.statusBarComms, Me.statusBarProgInfo, Me.statusBarProgress, Me.statusBarCancel})
            Me.statusBar.ShowPanels = True
            Me.statusBar.Size = New System.Drawing.Size(1232, 22)
            Me.statusBar.TabIndex = 3
            '
            'statusBarConnectInfo
            '
            Me.statusBarConnectInfo.Name = "statusBarConnectInfo"
            Me.statusBarConnectInfo.Width = 220
            '
            'statusBarComms
            '
            Me.statusBarComms.Name = "statusBarComms"
            Me.statusBarComms.Width = 160
            '
            'statusBarProgInfo
            '
            Me.statusBarProgInfo.Name = "statusBarProgInfo"
            Me.statusBarProgInfo.Width = 220
            '
            'statusBarProgress
            '
            Me.statusBarProgress.Name = "statusBarProgress"
            Me.statusBarProgress.Width = 180
            '
            'statusBarCancel
            '
            Me.statusBarCancel.Name = "statusBarCancel"
            Me.statusBarCancel.Width = 130
            '
            'notifyIcon
            '
            Me.notifyIcon.Text = "Viewer"
            '
            'imgToolbarList
            '
            Me.imgToolbarList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            Me.imgToolbarList.ImageSize = New System.Drawing.Size(16, 16)
            Me.imgToolbarList.Images.Add(New System.Drawing.Bitmap(16, 16))
            Me.imgToolbarList.Images.Add(New System.Drawing.Bitmap(16, 16))
            '
            'imageList
            '
            Me.imageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            Me.imageList.ImageSize = New System.Drawing.Size(16, 16)
            Me.imageList.Images.Add(New System.Drawing.Bitmap(16, 16))
            Me.imageList.Images.Add(New System.Drawing.Bitmap(16, 16))
            '
            'timerEvent
            '
            Me.timerEvent.Interval = 500
            '
            'gui
            '
            Me.ClientSize = New System.Drawing.Size(1232, 728)
            Me.ContextMenu = Me.EmptyContexMenuPreventRightClickMenu
            Me.Controls.Add(Me.backPanel)
            Me.Controls.Add(Me.Splitter1)
            Me.Controls.Add(Me.imgControlPanel)
            Me.Controls.Add(Me.statusBar)
            Me.Menu = Me.ticMainMenu
            Me.MinimumSize = New System.Drawing.Size(640, 480)
            Me.Name = "gui"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Viewer"
            Me.imgControlPanel.ResumeLayout(False)
            Me.grpImageMode.ResumeLayout(False)
            CType(Me.ImgNum, System.ComponentModel.ISupportInitialize).EndInit()
            Me.backPanel.ResumeLayout(False)
            CType(Me.statusBarConnectInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.statusBarComms, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.statusBarProgInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.statusBarProgress, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.statusBarCancel, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

#Region " Thumbnail buttons and drops "

        ''' <summary>
        ''' Clears every thumbnail, then puts an empty thumbnail panel in place of the old one.
        ''' </summary>
        Private Sub btnClrThumbs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrThumbs.Click
            savedthumbs.clear()
            clearCanvas()
        End Sub

        ''' <summary>
        ''' Removes the selected thumbnails and closes the gaps they leave.
        ''' </summary>
        Private Sub btnClrSelectedThumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrSelectedThumb.Click
            savedthumbs.deleteSelection(True)
        End Sub

        ''' <summary>
        ''' A drop goes to the control under the pointer. The thumbnail panel and its thumbnails
        ''' cover panelDisplay, so they take drops too and hand them to panelDisplay's handlers.
        ''' </summary>
        Private Sub panelDisplay_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles panelDisplay.ControlAdded
            passDropsToDisplay(e.Control)
        End Sub

        ''' <summary>
        ''' Walks the control tree depth first. Each handler is removed before it is added, so a
        ''' control that is wired twice still has one handler per event, and a drop is not handled
        ''' twice. Hooking ControlAdded as well means controls added later inside a thumbnail are
        ''' wired as they arrive.
        ''' </summary>
        Private Sub passDropsToDisplay(ByVal dropTarget As Control)
            dropTarget.AllowDrop = True
            RemoveHandler dropTarget.DragEnter, AddressOf panelDisplay_DragEnter
            AddHandler dropTarget.DragEnter, AddressOf panelDisplay_DragEnter
            RemoveHandler dropTarget.DragDrop, AddressOf panelDisplay_DragDrop
            AddHandler dropTarget.DragDrop, AddressOf panelDisplay_DragDrop
            RemoveHandler dropTarget.ControlAdded, AddressOf panelDisplay_ControlAdded
            AddHandler dropTarget.ControlAdded, AddressOf panelDisplay_ControlAdded
            ' Children that are already present when the control is added raise no ControlAdded
            ' event here, so the recursion wires them.
            For Each child As Control In dropTarget.Controls
                passDropsToDisplay(child)
            Next
        End Sub

#End Region


    End Class ' gui
End Namespace
