' Main window class of the viewer. The fields hold the form's state: thumbnail panel, language
' data, tray notifier, progress widgets, links to child forms, a shared working directory and two
' panel-update delegates. Beside them are the designer-declared controls and menu items. The
' constructor loads the language data first, then builds the designer controls, and leaves the
' form hidden. Dispose releases the designer's component container.
#Region " Imports "

Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports HandlerLibrary
Imports TicThreading

#End Region

Namespace TIC
    Partial Public Class gui
        Inherits System.Windows.Forms.Form

#Region " Fields "

        ' For language string resources
        Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
        Private canvasErrorTitle As String
        Private canvasErrorMsg As String
        ''' <summary>
        ''' Built by the field initializer, so it exists before the constructor body runs.
        ''' </summary>
        Private savedthumbs As New ThumbnailPanel ' thumbnail panel to view images
        ''' <summary>
        ''' Created here rather than in New, so the object already exists when New calls
        ''' language.load() as its first step.
        ''' </summary>
        Private language As Language = New Language

        ' references to other forms
        Private frmEngineering As frmEngineering = Nothing ' instance of engineering form for menu access
        Private frmViewLog As frmViewLog = Nothing
        Private trayNotifier As Notify = New Notify

        ' Progress reporting
        Private progressBar As ProgressBar = New ProgressBar()
        Private progInfo As Label = New Label()
        ''' <summary>
        ''' WithEvents lets Handles clauses in this class attach to the link's events, such as its
        ''' click.
        ''' </summary>
        Private WithEvents cancel As LinkLabel = New LinkLabel
        Private formatTimer As TicControlLibrary.TicTimer
        Friend sbcProgressBar As StatusBarChild
        Friend sbcProgInfo As StatusBarChild
        Friend sbcProgCancel As StatusBarChild
        ''' <summary>
        ''' The Integer counters start at 0 and the Boolean starts at False until code in the class
        ''' assigns them.
        ''' </summary>
        Private singleImageDownload As Boolean
        Private progressTotal As Integer
        Private progressCurrent As Integer

        'reference to the remote control form
        Private frmRemoteControl As frmRemoteControl
        ''' <summary>
        ''' Shared, so every gui instance sees the same value. It is Nothing until something in the
        ''' class assigns it.
        ''' </summary>
        Private Shared m_workingDir As String

        ''' <summary>
        ''' Both delegates are bound once per form. A MethodInvoker takes no arguments, so it can be
        ''' passed to Control.Invoke or BeginInvoke, which run the target on the form's creating
        ''' thread.
        ''' </summary>
        Private callUpdateDisplayPanel As MethodInvoker = New MethodInvoker(AddressOf UpdateDisplayPanel)
        Private callClearDisplayPanel As MethodInvoker = New MethodInvoker(AddressOf ClearDisplayPanel)

#End Region

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Container the designer fills with components such as the timer, tooltip and image lists.
        ''' Dispose releases everything in it.
        ''' </summary>
        Private components As System.ComponentModel.IContainer

        'Windows Form Designer - Do not use the code editor to modify. 
        Friend WithEvents mItmToolsStatus As System.Windows.Forms.MenuItem
        Friend WithEvents btnDownloadImages As System.Windows.Forms.Button
        Friend WithEvents mItmHelp As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsImageDownloadBaudRate115k2 As System.Windows.Forms.MenuItem
        Friend WithEvents btnDelImg As System.Windows.Forms.Button
        Friend WithEvents ImgNum As TicControlLibrary.NoCtxMnuUpDown
        Friend WithEvents btnLiveCam As System.Windows.Forms.Button
        Friend WithEvents mItmSettingsDatetime As System.Windows.Forms.MenuItem
        Friend WithEvents btnDelAll As System.Windows.Forms.Button
        Friend WithEvents EmptyContexMenuPreventRightClickMenu As System.Windows.Forms.ContextMenu
        Friend WithEvents mItmSettingsSplash As System.Windows.Forms.MenuItem
        Friend WithEvents mItmSettingsCustomise As System.Windows.Forms.MenuItem
        Friend WithEvents mItmSettings As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsImageDownloadBaudRate625k As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsLog As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsRemote As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsLogView As System.Windows.Forms.MenuItem
        Friend WithEvents btnShowImg As System.Windows.Forms.Button
        Friend WithEvents mItmToolsImageDownloadBaudRate As System.Windows.Forms.MenuItem
        Friend WithEvents mItmTools As System.Windows.Forms.MenuItem
        Friend WithEvents btnShowSplash As System.Windows.Forms.Button
        Friend WithEvents mItmViewerExit As System.Windows.Forms.MenuItem
        Friend WithEvents picLogoSC As System.Windows.Forms.PictureBox
        Friend WithEvents mItmViewer As System.Windows.Forms.MenuItem
        Friend WithEvents mItmToolsFormat As System.Windows.Forms.MenuItem
        Friend WithEvents mnuItemFinalTestLite As System.Windows.Forms.MenuItem
        Friend WithEvents mnuItemChangeVideoPlayer As System.Windows.Forms.MenuItem
        Friend WithEvents picLogoFactory As System.Windows.Forms.PictureBox
        Friend WithEvents btnClrThumbs As TicControlLibrary.TicButton
        Friend WithEvents grpImageMode As System.Windows.Forms.GroupBox
        Friend WithEvents picLogoHR320 As System.Windows.Forms.PictureBox
        Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
        Friend WithEvents btnClrSelectedThumb As TicControlLibrary.TicButton
        Friend WithEvents mItmUsbSettings As System.Windows.Forms.MenuItem
        Friend WithEvents lblCameraImg1 As System.Windows.Forms.Label
        Friend WithEvents backgroundblack As System.Windows.Forms.PictureBox
        Friend WithEvents mItmToolsLogEnabled As System.Windows.Forms.MenuItem
        Friend WithEvents mItmCameraSetup As System.Windows.Forms.MenuItem
        Friend WithEvents mnuItemFinalTest As System.Windows.Forms.MenuItem
        Friend WithEvents btnNextImg As System.Windows.Forms.Button
        Friend WithEvents picFrench As System.Windows.Forms.PictureBox
        Friend WithEvents btnLoadImgFolder As System.Windows.Forms.Button
        Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
        Friend WithEvents mnuItemSealedCamera As System.Windows.Forms.MenuItem
        Friend WithEvents btnLoadImgFile As System.Windows.Forms.Button
        Friend WithEvents lblFileImg As System.Windows.Forms.Label
        Friend WithEvents notifyIcon As System.Windows.Forms.NotifyIcon
        Friend WithEvents lblCameraImg2 As System.Windows.Forms.Label
        Friend WithEvents imgToolbarList As System.Windows.Forms.ImageList
        Friend WithEvents ticMainMenu As System.Windows.Forms.MainMenu
        Friend WithEvents mItmEngineering As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
        Friend WithEvents picEnglish As System.Windows.Forms.PictureBox
        Friend WithEvents mItmProduction As System.Windows.Forms.MenuItem
        Friend WithEvents mItmFactory As System.Windows.Forms.MenuItem
        Friend WithEvents optStandard As System.Windows.Forms.RadioButton
        Friend WithEvents imageList As System.Windows.Forms.ImageList
        Friend WithEvents statusBar As System.Windows.Forms.StatusBar
        Friend WithEvents statusBarConnectInfo As System.Windows.Forms.StatusBarPanel
        Friend WithEvents imgControlPanel As System.Windows.Forms.Panel
        Friend WithEvents backPanel As System.Windows.Forms.Panel
        Friend WithEvents btnPrevImg As System.Windows.Forms.Button
        Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
        Friend WithEvents statusBarProgress As System.Windows.Forms.StatusBarPanel
        Friend WithEvents optThermography As System.Windows.Forms.RadioButton
        Friend WithEvents picGerman As System.Windows.Forms.PictureBox
        Friend WithEvents statusBarProgInfo As System.Windows.Forms.StatusBarPanel
        Friend WithEvents mItmErrorLookUp As System.Windows.Forms.MenuItem
        Friend WithEvents statusBarCancel As System.Windows.Forms.StatusBarPanel
        Friend WithEvents statusBarComms As System.Windows.Forms.StatusBarPanel
        Friend WithEvents panelDisplay As System.Windows.Forms.Panel
        Friend WithEvents mnuItemNewSubassembly As System.Windows.Forms.MenuItem
        Friend WithEvents timerEvent As System.Windows.Forms.Timer
        Friend WithEvents mItmHelpAbout As System.Windows.Forms.MenuItem

#End Region

#Region " Properties "

        ''' <summary>
        ''' Read-only view of the shared m_workingDir. Callers get Nothing until that field is set.
        ''' </summary>
        Public Shared ReadOnly Property WorkingDir() As String
            Get
                Return m_workingDir
            End Get
        End Property

#End Region

#Region " Constructors / Destructors "

        Public Sub New()
            ' Runs before InitializeComponent, so whatever load prepares is ready before any
            ' control is created.
            language.load()
            ' Required for Windows Form Designer support
            InitializeComponent()
            ' The form stays hidden after construction until it is shown or Visible is set True.
            Me.Visible = False
            ' Without AllowDrop the panel raises no drag-and-drop events, so dropping onto it
            ' would do nothing.
            panelDisplay.AllowDrop = True
            ' Set after InitializeComponent, so it replaces any caption the designer assigned.
            Me.Text = "Argus® 4 HR320 Thermal Imaging Camera Viewer"

        End Sub

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            ' disposing is True only for an explicit Dispose call. On a finalizer pass (False) the
            ' managed components are left alone.
            If disposing Then
                ' The container is created by the designer code, so this check avoids a null call
                ' if it was never made.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            ' Always called, in both the explicit and finalizer paths, so the base Form can
            ' release its own handle and resources.
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class
End Namespace
