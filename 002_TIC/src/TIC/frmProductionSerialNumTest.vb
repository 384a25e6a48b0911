Namespace TIC
''' <summary>
''' Final test, first step: the operator types the serial number printed on the unit and it is
''' compared with the serial number the camera keeps (status report items 12 and 13).
''' </summary>
Public Class frmProductionSerialNumTest

    Private m_testVerdict As Boolean = False
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Verdict "

    ''' <summary>
    ''' True only when the typed serial number equals the camera's. False after Cancel or an error.
    ''' </summary>
    Public ReadOnly Property TestVerdict() As Boolean
        Get
            Return m_testVerdict
        End Get
    End Property

#End Region

#Region " Button handlers "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim unitSerial As Integer
        Dim cameraSerial As Integer
        Dim statusReport As ArrayList

        ' The camera holds the serial number as an unsigned word, and 0 is never given out.
        If Not Integer.TryParse(txtSerialNum.Text.Trim(), unitSerial) OrElse unitSerial < 1 OrElse unitSerial > 65535 Then
            MsgBox("Enter the serial number printed on the unit (1 to 65535).", MsgBoxStyle.Exclamation, "Serial Number")
            txtSerialNum.Focus()
            Return
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            statusReport = Notify.TicCmdObj.getStatusReport()
            cameraSerial = Utilities.Conversion.DataType.unsignedWordToInt(statusReport(12), statusReport(13))
            Cursor.Current = Cursors.Default

            m_testVerdict = (unitSerial = cameraSerial)
            If Not m_testVerdict Then
                MsgBox("The serial number on the unit (" & unitSerial & ") does not match the camera's (" & cameraSerial & ").", _
                       MsgBoxStyle.Exclamation, "Serial Number")
            End If
        Catch exp As ValmeRixException
            Cursor.Current = Cursors.Default
            m_testVerdict = False
            MsgBox(exp.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_testVerdict = False
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
