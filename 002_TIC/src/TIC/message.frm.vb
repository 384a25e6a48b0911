' Shows a message with a countdown in seconds and closes itself when the count runs out. The
' caller must set userMessage and userSeconds before the form loads, since Load copies them into
' the labels and starts a one-second timer. Each tick then decrements the stored count and
' relabels it until a tick finds it at zero and closes the form.
Namespace TIC
Public Class frmUserMessageSecondsTimeout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Private Sub timerErase_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerErase.Tick
        ' Zero is checked before decrementing, so the Byte never goes below 0. With userSeconds =
        ' 3 the label shows 3, 2, 1, 0, and the fourth tick closes the form.
        If (m_seconds = 0) Then
            timerErase.Enabled = False
            timerErase.Stop()
            Me.Close()
        Else
            m_seconds -= CType(1, Byte)
            If (m_seconds >= 10) Then
                lblSecsCount.Text = m_seconds.ToString & " Secs"
            Else
                lblSecsCount.Text = m_seconds.ToString & " Sec"
            End If
            Me.Refresh()
        End If
    End Sub


    Private m_message As String
    Private m_seconds As Byte


    Private Sub frmDSPProgramMemoryEraseMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMsg.Text = m_message

        If (m_seconds < 10) Then
            lblSecsCount.Text = m_seconds.ToString & " Sec"
        Else
            lblSecsCount.Text = m_seconds.ToString & " Secs"
        End If

        timerErase.Interval = 1000
        timerErase.Enabled = True
        timerErase.Start()
    End Sub

    Public WriteOnly Property userMessage() As String
        Set(ByVal Value As String)
            m_message = Value
        End Set
    End Property

    Public WriteOnly Property userSeconds() As Byte
        Set(ByVal Value As Byte)
            m_seconds = Value
        End Set
    End Property

End Class
End Namespace
