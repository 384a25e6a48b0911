' Shows a thumbnail's image at display size in a reusable window, with that thumbnail's own
' context menu attached. initialisePic can be called again for a different thumbnail, replacing
' the previous menu each time. Closing the window only hides it, so the same instance and its
' picture stay ready for the next call.
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports FrameGrabber
Imports viewerObjects
Imports System.Resources


Namespace RALLEREX
Public Class ImageZoom
    Inherits System.Windows.Forms.Form

    Dim thumb As ImageThumbnail
    Dim thumbMenu As ThumbMenu
    Dim LocRM As Resources.ResourceManager = New Resources.ResourceManager("RALLEREX.LanguageStrings", GetType(gui).Assembly)

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Sub initialisePic(ByVal thumb As ImageThumbnail)

        Me.thumb = thumb ' needed for chain to edit form
        ' On a repeat call, the old menu is detached from the picture box before it is disposed,
        ' so the box never holds a disposed menu.
        If Not thumbMenu Is Nothing Then
            Me.picBox.ContextMenu = Nothing
            thumbMenu.Dispose()
        End If
        thumbMenu = New ThumbMenu(thumb, True)

        Dim imgZoom As TicImage = thumb.getImage()
        Me.picBox.Image = imgZoom.ImageforDisplay
        Me.picBox.ContextMenu = Me.thumbMenu


    End Sub

    Private Sub ImageZoom_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close and hiding keeps the instance alive for later initialisePic calls.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub ImageZoom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LocRM.GetString("ImageZoom")
    End Sub

End Class
End Namespace
