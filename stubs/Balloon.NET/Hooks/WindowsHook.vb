' Stand-in for the third-party Balloon.NET component, which can't be had: Hooks.WindowsHook, the
' input hook that goes with its balloons. A small working replacement: instead of a Windows hook it
' is a WinForms message filter on the thread that creates it, and a mouse click or key press there
' closes the open balloon (BalloonHelp). Only the members the program uses.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Hooks
    ''' <summary>
    ''' Watches the mouse and keyboard input of its thread while it lives and closes the open balloon
    ''' on a click or key press.
    ''' </summary>
    Public Class WindowsHook
        Inherits Component
        Implements IMessageFilter

        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_SYSKEYDOWN As Integer = &H104
        Private Const WM_LBUTTONDOWN As Integer = &H201
        Private Const WM_RBUTTONDOWN As Integer = &H204
        Private Const WM_MBUTTONDOWN As Integer = &H207
        Private Const WM_NCLBUTTONDOWN As Integer = &HA1

        Private m_threadID As Integer
        Private installed As Boolean

        Public Sub New()
            Application.AddMessageFilter(Me)
            installed = True
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Kept for the designer, which sets 0: a message filter sees only the input of the thread
        ''' that created it.
        ''' </summary>
        Public Property ThreadID() As Integer
            Get
                Return m_threadID
            End Get
            Set(ByVal value As Integer)
                m_threadID = value
            End Set
        End Property

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Select Case m.Msg
                Case WM_KEYDOWN, WM_SYSKEYDOWN, WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_MBUTTONDOWN, WM_NCLBUTTONDOWN
                    BalloonHelp.closeOpenBalloon()
            End Select
            ' The input goes on to its window as usual.
            Return False
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If installed Then
                Application.RemoveMessageFilter(Me)
                installed = False
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
