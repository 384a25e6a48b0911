' Asks how to go on with an upload, offering to retry a numbered block, restart, or cancel. The
' caller sets blockNumber before showing the form, and Load puts it into the retry button's
' caption. Each button stores a code in m_userButtonSelect and closes the form, so the caller
' reads userButtonSelect afterwards.
Namespace RALLEREX
Public Class frmRetryDspUpgrade
    Dim m_userButtonSelect As Byte
    Dim m_blockNumber As Byte

    Private Sub frmRetryDspUpgrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' blockNumber must be set before the form loads, or the caption shows 0.
        btnRetryBlock.Text = "Retry Block # " & m_blockNumber
    End Sub

    Private Sub btnRetryBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetryBlock.Click
        ' Codes are 1 retry block, 2 restart upload, 0 cancel; 0 is also the value if no button is
        ' clicked.
        m_userButtonSelect = 1
        Me.Close()

    End Sub

    Private Sub btnRestartUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestartUpload.Click
        m_userButtonSelect = 2
        Me.Close()
    End Sub

    Private Sub btnCancelUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelUpload.Click
        m_userButtonSelect = 0
        Me.Close()
    End Sub

   
    Public ReadOnly Property userButtonSelect() As Byte
        Get
            Return m_userButtonSelect
        End Get
    End Property

    Public WriteOnly Property blockNumber() As Byte
        Set(ByVal Value As Byte)
            Me.m_blockNumber = Value
        End Set
    End Property
End Class
End Namespace
