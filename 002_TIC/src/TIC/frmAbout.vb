' Shows the about box either borderless as a splash screen or as a fixed dialog, and fills the
' embedded about control with title, issue reference, release date and version text. The load
' handler starts a timer, and mainGuiReady uses it to keep a splash on screen for at least three
' seconds.
Imports TicControlLibrary

Namespace TIC
Public Class frmAbout


    'Replacement for static const within TIC namespace for version.cs file
    Public ReadOnly Property issueReference() As String
        Get
            Return HR320_CUSTOMER_SAP_ISSUE
        End Get
    End Property

    Private Const HR320_CUSTOMER_SAP_ISSUE As String = "DAS764009AG-8"
    Private Const HR320_GUI_RELEASE_DATE As String = "11th January 2011"


    Private isSplash As Boolean
    Private timer As New TicTimer
    Private m_MainProgramReady As Boolean = False
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' isSplash is stored here because frmAbout_Load reads it later to choose the border style and
    ''' whether the licence link shows.
    ''' </summary>
    Public Sub New(ByVal isSplash As Boolean)
        ToolTip = New System.Windows.Forms.ToolTip
        Me.isSplash = isSplash
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        aboutControl.Title = "HR320 Viewer"
        aboutControl.issueReference = HR320_CUSTOMER_SAP_ISSUE
        aboutControl.releaseDate = HR320_GUI_RELEASE_DATE
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        aboutControl.buildVersion = Version.getGUIVersion.ToString
        aboutControl.ImageVersion = "v" & 0.ToString & "." & 2.ToString()

        If isSplash = True Then
            ' No borders - we want to look like a splash-screen
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            aboutControl.ShowLnkLicense = False
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            aboutControl.ShowLnkLicense = True
        End If

        timer.start()

    End Sub

    'Closes 3 seconds after instruction set start
    Public Sub mainGuiReady()
        ' Paints the form now, because the sleep below blocks the calling thread.
        Me.Refresh()
        ' Sleeps only for what remains of the 3000 ms since load. At 1200 ms elapsed it sleeps
        ' 1800 ms, and at 3000 ms or more it closes at once.
        If timer.getElaspedTimeinMilliSec < 3000 Then
            Threading.Thread.Sleep(3000 - timer.getElaspedTimeinMilliSec)
        End If
        Me.Close()
    End Sub

    Private Sub panelVellatix_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Process.Start("www.vendor.example")
    End Sub

End Class
End Namespace
