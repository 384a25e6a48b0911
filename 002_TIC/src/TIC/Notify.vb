Imports System.Runtime.InteropServices

Namespace TIC
''' <summary>
''' The tray notifier of the main window. It finds the camera on USB and opens the link to it
''' (UsbValmeRix, UsbIOWrapper, TicCommands), keeps ConnectionState and the main window's camera
''' features in step with it, and notices the camera arriving and leaving by asking the bridge
''' library for its device count every second, with a tray balloon for each.
''' </summary>
Public Class Notify

#Region "Instance Variables and Properties"
    ''' <summary>
    ''' The command object of the open link, shared by the whole program; Nothing before the
    ''' first connection.
    ''' </summary>
    Public Shared TicCmdObj As TicCommands

    Private m_connection As UsbConnection
    Private m_wrapper As UsbIOWrapper
    Private trayIcon As New NotifyIcon
    Private WithEvents deviceTimer As New System.Windows.Forms.Timer
    Private devicesSeen As Integer = -1

    Private Const POLL_INTERVAL_MS As Integer = 1000
    Private Const BALLOON_MS As Integer = 3000

    Public ReadOnly Property USBConnectionObj() As UsbConnection
        Get
            Return m_connection
        End Get
    End Property

    Public ReadOnly Property USBWrapperObj() As UsbIOWrapper
        Get
            Return m_wrapper
        End Get
    End Property

    ''' <summary>
    ''' Shows or hides the tray icon.
    ''' </summary>
    Public Property Visible() As Boolean
        Get
            Return trayIcon.Visible
        End Get
        Set(ByVal Value As Boolean)
            If Value And trayIcon.Icon Is Nothing Then
                trayIcon.Icon = GuiFactory.getInstance.Icon
                trayIcon.Text = Application.ProductName
            End If
            trayIcon.Visible = Value
        End Set
    End Property
#End Region

    <DllImport("SiUSBXp.dll", ExactSpelling:=True)> _
    Private Shared Function SI_GetNumDevices(ByRef numDevices As Integer) As Integer
    End Function

    Public Sub New()
        deviceTimer.Interval = POLL_INTERVAL_MS
    End Sub

#Region "Connection"
    ''' <summary>
    ''' True: finds and opens the camera, if one is attached, and from then on follows it arriving
    ''' and leaving. False: closes the link and stops following.
    ''' </summary>
    Public Sub connect(ByVal flag As Boolean)
        If flag Then
            devicesSeen = deviceCount()
            If devicesSeen > 0 Then
                open()
            Else
                closeLink()
            End If
            deviceTimer.Start()
        Else
            deviceTimer.Stop()
            closeLink()
        End If
    End Sub

    Private Function deviceCount() As Integer
        Dim n As Integer = 0
        If SI_GetNumDevices(n) <> 0 Then
            n = 0
        End If
        Return n
    End Function

    ''' <summary>
    ''' Opens the link and asks the camera for its build status: a camera that answers is
    ''' connected, one that does not is connected_no_response, a failed open is a problem. The
    ''' model comes from the bridge's VID/PID (Eeprom.isUSBState); a connected camera is asked for
    ''' its image download speed.
    ''' </summary>
    Private Sub open()
        Dim conn As New UsbValmeRix
        Try
            closeLink()
            conn.open()
            conn.setBaud(BAUDRATE_115k2)
            m_connection = conn
            m_wrapper = New UsbIOWrapper(conn)
            TicCmdObj = New TicCommands(m_wrapper)
            Try
                TicCmdObj.getBuildStatus()
            Catch ex As ValmeRixException
                ConnectionState.CurrentState = ConnectionState.State.connected_no_response
            End Try
            Eeprom.isUSBState()
        Catch ex As ValmeRixException
            Log.write("Camera could not be opened: " & ex.ToString)
            ConnectionState.CurrentState = ConnectionState.State.problem
        End Try

        Dim connected As Boolean = (ConnectionState.CurrentState = ConnectionState.State.connected)
        If connected Then
            getImageDownloadBaudRate()
        End If
        If Not Utilities.TicBuild.Config.blockGUIRestart Then
            GuiFactory.getInstance.EnableCameraFeatures(connected)
        End If
        If connected Then
            showConnection("Camera connected")
        Else
            showConnection("The camera does not answer")
        End If
    End Sub

    ''' <summary>
    ''' Closes the link if one is open; the state is disconnected afterwards even if the device
    ''' has already gone and its close fails.
    ''' </summary>
    Private Sub closeLink()
        If m_connection IsNot Nothing Then
            Try
                m_connection.close()
            Catch ex As ValmeRixException
                Log.write("Camera link closed: " & ex.ToString)
            End Try
        End If
        m_connection = Nothing
        m_wrapper = Nothing
        ConnectionState.CurrentState = ConnectionState.State.disconnected
        If Not Utilities.TicBuild.Config.blockGUIRestart Then
            GuiFactory.getInstance.EnableCameraFeatures(False)
        End If
    End Sub

    Private Sub deviceTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles deviceTimer.Tick
        Dim n As Integer = deviceCount()
        If n = devicesSeen Then
            Exit Sub
        End If
        devicesSeen = n
        If n > 0 Then
            open()
        Else
            closeLink()
            showConnection(frmConnect.CAMERA_DISCONNECTED)
        End If
    End Sub

    ''' <summary>
    ''' Asks the camera for its fastest image download speed through the main window, which sets
    ''' Config.imageDownloadBaudRate and shows it in its menu.
    ''' </summary>
    Public Function getImageDownloadBaudRate() As Integer
        GuiFactory.getInstance.queryImageDownloadBaudRate()
        Return Utilities.TicBuild.Config.imageDownloadBaudRate
    End Function
#End Region

#Region "Tray"
    ''' <summary>
    ''' Tells of a change of the link: a tray balloon, and the same words in the connection panel
    ''' of the main window's status bar.
    ''' </summary>
    Private Sub showConnection(ByVal message As String)
        showMessage("Camera", message, BALLOON_MS)
        GuiFactory.getInstance.statusBarConnectInfo.Text = message
    End Sub

    ''' <summary>
    ''' Shows a balloon at the tray icon for timeoutMs milliseconds.
    ''' </summary>
    Public Sub showMessage(ByVal title As String, ByVal message As String, ByVal timeoutMs As Integer)
        If trayIcon.Visible Then
            trayIcon.ShowBalloonTip(timeoutMs, title, message, ToolTipIcon.Info)
        End If
    End Sub

    Public Sub Dispose()
        deviceTimer.Stop()
        deviceTimer.Dispose()
        trayIcon.Dispose()
    End Sub
#End Region

End Class
End Namespace
