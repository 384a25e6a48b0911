' Builds the engineering form's tab layout and releases its designer components on disposal. The
' constructor runs designer initialization, then rebuilds the tab control's pages in a fixed
' order. It disables the tabs, with a warning, when no camera command object exists, and attaches
' tooltips and context menus. Fields hold per-form state, such as a localized-string resource
' manager and a row marker starting at -1.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Utilities.EmailSender
Imports TIC.TicCommands

Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    Dim rtc As New Utilities.Time.Rtc
    Dim wasDisconnected As Boolean = False
    Dim userEnabledHistogram As Boolean = False
    Dim loadIPaddress As Boolean = True
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Protected lastTabPixelCorrection As Boolean = False
    Dim previousRow As Integer = -1
    Dim ToolTip As New System.Windows.Forms.ToolTip
    Dim firstLoad As Boolean = True
#Region " Windows Form Designer generated code "

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Clearing first drops any pages the designer placed, so only the nine pages added below
        ' appear, in this order.
        engineeringTab.Controls.Clear()
        engineeringTab.Controls.Add(tabCalibration)
        engineeringTab.Controls.Add(tabTimeDate)
        engineeringTab.Controls.Add(tabDisplaySettings)
        engineeringTab.Controls.Add(tabDSP)
        engineeringTab.Controls.Add(tabPixel)
        engineeringTab.Controls.Add(tabMode)
        engineeringTab.Controls.Add(tabNetwork)
        engineeringTab.Controls.Add(tabSystem)
        engineeringTab.Controls.Add(tabTemp)
        cmbModeChange.SelectedItem = 0
        ' With the tab control disabled, none of its pages or their child controls accept input.
        If Notify.TicCmdObj Is Nothing Then
            MsgBox("Camera not connected." & vbCrLf & "Functionality Disabled.", MsgBoxStyle.Exclamation, "Caught Exception")
            engineeringTab.Enabled = False
        End If
        ToolTip.SetToolTip(killPixDataGrid, "Select to restore Pixel")
        ToolTip.SetToolTip(pnlMoveCursor, "Use the Arrows to move the on Camera Cursor")
        killPixDataGrid.ContextMenu = pixelContextMenu
        ' The tab control shares whatever context menu the form holds after designer
        ' initialization.
        engineeringTab.ContextMenu = Me.ContextMenu

    End Sub
    'Overrides dispose so that the component list is cleaned.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
