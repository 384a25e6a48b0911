Namespace TIC
''' <summary>
''' Focus test: while the camera shows its image zoomed in (the caller zooms before and after),
''' the operator focuses the lens and gives the verdict.
''' </summary>
Public Class frmProductionMeasureFocusTest

    Private m_testResult As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Result "

    ''' <summary>
    ''' The operator's verdict: True after PASS, False after FAIL.
    ''' </summary>
    Public ReadOnly Property TestResult() As Boolean
        Get
            Return m_testResult
        End Get
    End Property

#End Region

#Region " Button handlers "

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_testResult = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_testResult = False
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
