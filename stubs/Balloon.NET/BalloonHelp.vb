' Stand-in for the third-party Balloon.NET component, which can't be had: BalloonHelp, the balloon
' the program shows at a control. A small working replacement built on WinForms' own balloon
' ToolTip (IsBalloon), with only the members the program uses.
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' A balloon with a caption and a text that points at a control. One balloon is open at a time:
''' showing another one closes it. It closes after Timeout milliseconds when EnableTimeout is set,
''' when the control's form is deactivated when CloseOnDeactivate is set, and when the control goes.
''' </summary>
Public Class BalloonHelp

    Private Shared openBalloon As BalloonHelp

    Private m_caption As String
    Private m_content As String
    Private m_icon As Icon
    Private m_showCloseButton As Boolean = True
    Private m_closeOnDeactivate As Boolean = True
    Private m_enableTimeout As Boolean = False
    Private m_timeout As Integer = 5000

    Private tip As ToolTip
    Private target As Control
    Private ownerForm As Form
    Private closeTimer As Timer

    Public Property Caption() As String
        Get
            Return m_caption
        End Get
        Set(ByVal value As String)
            m_caption = value
        End Set
    End Property

    Public Property Content() As String
        Get
            Return m_content
        End Get
        Set(ByVal value As String)
            m_content = value
        End Set
    End Property

    ''' <summary>
    ''' WinForms' balloon shows stock icons only, so any icon given shows as the information icon.
    ''' </summary>
    Public Property Icon() As Icon
        Get
            Return m_icon
        End Get
        Set(ByVal value As Icon)
            m_icon = value
        End Set
    End Property

    ''' <summary>
    ''' WinForms' balloon has no close button of its own; the setting is kept for the callers.
    ''' </summary>
    Public Property ShowCloseButton() As Boolean
        Get
            Return m_showCloseButton
        End Get
        Set(ByVal value As Boolean)
            m_showCloseButton = value
        End Set
    End Property

    Public Property CloseOnDeactivate() As Boolean
        Get
            Return m_closeOnDeactivate
        End Get
        Set(ByVal value As Boolean)
            m_closeOnDeactivate = value
        End Set
    End Property

    Public Property EnableTimeout() As Boolean
        Get
            Return m_enableTimeout
        End Get
        Set(ByVal value As Boolean)
            m_enableTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds the balloon stays open when EnableTimeout is set.
    ''' </summary>
    Public Property Timeout() As Integer
        Get
            Return m_timeout
        End Get
        Set(ByVal value As Integer)
            m_timeout = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the balloon with its stem at the middle of the control's lower edge.
    ''' </summary>
    Public Sub ShowBalloon(ByVal control As Control)
        closeOpenBalloon()

        target = control
        tip = New ToolTip()
        tip.IsBalloon = True
        tip.ShowAlways = True
        If m_caption IsNot Nothing Then tip.ToolTipTitle = m_caption
        If m_icon IsNot Nothing Then tip.ToolTipIcon = ToolTipIcon.Info
        openBalloon = Me

        AddHandler target.Disposed, AddressOf onCloseEvent
        If m_closeOnDeactivate Then
            ownerForm = target.FindForm()
            If ownerForm IsNot Nothing Then
                AddHandler ownerForm.Deactivate, AddressOf onCloseEvent
            End If
        End If
        If m_enableTimeout Then
            closeTimer = New Timer()
            closeTimer.Interval = Math.Max(1, m_timeout)
            AddHandler closeTimer.Tick, AddressOf onCloseEvent
            closeTimer.Start()
        End If

        ' A ToolTip shows nothing for an empty text, so a caption alone gets a blank line.
        Dim shown As String = m_content
        If String.IsNullOrEmpty(shown) Then shown = " "
        tip.Show(shown, target, target.Width \ 2, target.Height)
    End Sub

    ''' <summary>
    ''' Closes the balloon that is open, if any.
    ''' </summary>
    Friend Shared Sub closeOpenBalloon()
        If openBalloon IsNot Nothing Then
            openBalloon.close()
        End If
    End Sub

    Private Sub onCloseEvent(ByVal sender As Object, ByVal e As EventArgs)
        close()
    End Sub

    Private Sub close()
        If closeTimer IsNot Nothing Then
            closeTimer.Stop()
            closeTimer.Dispose()
            closeTimer = Nothing
        End If
        If ownerForm IsNot Nothing Then
            RemoveHandler ownerForm.Deactivate, AddressOf onCloseEvent
            ownerForm = Nothing
        End If
        If target IsNot Nothing Then
            RemoveHandler target.Disposed, AddressOf onCloseEvent
            If Not target.IsDisposed Then
                tip.Hide(target)
            End If
            target = Nothing
        End If
        If tip IsNot Nothing Then
            tip.Dispose()
            tip = Nothing
        End If
        If openBalloon Is Me Then
            openBalloon = Nothing
        End If
    End Sub

End Class
