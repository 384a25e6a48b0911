' Error dialog with Retry and Continue Anyway buttons; each click sets its own flag and closes the
' form, and the caller checks the Retry and Continueanyway properties afterwards.
Namespace RALLEREX
Public Class frmSCfidSettingError
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both flags start False, so closing the form without either button leaves both False.
    ''' </summary>
    Dim m_btnRetry As Boolean
    Dim m_btnContinueanyway As Boolean


    Private Sub btnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetry.Click
        m_btnRetry = True
        Me.Close()
    End Sub

    Private Sub btnContinueAnyway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueAnyway.Click
        m_btnContinueanyway = True
        Me.Close()
    End Sub
    Public ReadOnly Property Retry()
        Get
            Return m_btnRetry
        End Get
    End Property

    Public ReadOnly Property Continueanyway()
        Get
            Return m_btnContinueanyway
        End Get
    End Property
End Class
End Namespace
