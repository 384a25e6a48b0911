Imports Balloon.NET

Namespace TicControlLibrary
    ''' <summary>
    ''' A button that can show a balloon of help at itself, e.g. why its action could not proceed.
    ''' </summary>
    Public Class TicButton
        Inherits Button

        ' Milliseconds the balloon stays open.
        Private Const BALLOON_TIMEOUT As Integer = 5000

        Private m_balloonTitle As String
        Private m_balloonContent As String

        Public Property BalloonTitle() As String
            Get
                Return m_balloonTitle
            End Get
            Set(ByVal value As String)
                m_balloonTitle = value
            End Set
        End Property

        Public Property BalloonContent() As String
            Get
                Return m_balloonContent
            End Get
            Set(ByVal value As String)
                m_balloonContent = value
            End Set
        End Property

        ''' <summary>
        ''' Shows BalloonTitle and BalloonContent as a balloon at the button. It closes by itself,
        ''' or when the form loses the focus.
        ''' </summary>
        Public Sub showBalloonHelp()
            Dim balloon As New BalloonHelp

            balloon.Caption = m_balloonTitle
            balloon.Content = m_balloonContent
            balloon.ShowCloseButton = False
            balloon.CloseOnDeactivate = True
            balloon.EnableTimeout = True
            balloon.Timeout = BALLOON_TIMEOUT
            balloon.ShowBalloon(Me)
        End Sub

    End Class
End Namespace
