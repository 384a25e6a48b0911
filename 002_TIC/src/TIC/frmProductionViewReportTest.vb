Namespace TIC
''' <summary>
''' View report test: the operator opens the camera's status report, checks it and gives the
''' verdict. PASS is offered once the report has been viewed.
''' </summary>
Public Class frmProductionViewReportTest

    Private m_viewReportVerdict As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Verdict "

    ''' <summary>
    ''' The operator's verdict: True after PASS, False after FAIL.
    ''' </summary>
    Public ReadOnly Property viewReportVerdict() As Boolean
        Get
            Return m_viewReportVerdict
        End Get
    End Property

#End Region

#Region " Button handlers "

    Private Sub btnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReport.Click
        Dim frmStatReport As New frmStatusReport

        frmStatReport.ShowDialog()
        btnPass.Enabled = True
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_viewReportVerdict = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_viewReportVerdict = False
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
