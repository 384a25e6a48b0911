Namespace TIC
''' <summary>
''' Sensor set-up for one mode: puts the camera in the mode chosen by selectCalibrationMode, shows
''' the calibration histogram on the camera's display and takes the operator's verdict on it. The
''' histogram is removed again before the form closes.
''' </summary>
Public Class frmProductionSetHistogramTest

    ''' <summary>
    ''' The camera mode (0, 1 or 2) to set up; the caller sets it before ShowDialog.
    ''' </summary>
    Public selectCalibrationMode As Integer = 0
    Private m_testResult As Boolean = False
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Result "

    ''' <summary>
    ''' True only after PASS with the histogram shown and removed without a camera error.
    ''' </summary>
    Public ReadOnly Property TestResult() As Boolean
        Get
            Return m_testResult
        End Get
    End Property

#End Region

#Region " Frm Load "

    Private Sub frmProductionSetHistogramTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Sensor Setup - Mode " & selectCalibrationMode

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The mode calibration that follows checks that the camera is in this mode.
            Notify.TicCmdObj.setCameraMode(selectCalibrationMode)
            Notify.TicCmdObj.histogram(True, True)
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Histogram Displayed", 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            ' Without the histogram there is nothing to pass.
            btnPass.Enabled = False
        End Try
    End Sub

#End Region

#Region " Button handlers "

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_testResult = removeHistogram()
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        removeHistogram()
        m_testResult = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes the histogram off the camera's display; False after a camera error.
    ''' </summary>
    Private Function removeHistogram() As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.histogram(False, True)
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Histogram Removed", 1000)
            Return True
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return False
        End Try
    End Function

#End Region

End Class
End Namespace
