'++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
' Allows capability to set Camera to Current Date and Time in Desktop Clock.               '
'++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
Namespace TIC
Public Class frmSetDateTime

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Replaced by a fresh PC time reading on every write.
    ''' </summary>
    Private rtc As New Utilities.Time.Rtc

    Friend LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    ''' <summary>
    ''' Writes only while connected; otherwise shows the not-connected error for 4 seconds.
    ''' </summary>
    Private Sub writeCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles writeCamera.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            writeDateTime()
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If

    End Sub

    Private Sub writeDateTime()

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Write the Current Date and Time to the Camera as the Current PC Date and Time:
            rtc = Utilities.Time.PC.readCurrentTime
            ' A False return and a ValmeRixException are reported separately; other exceptions are
            ' not caught here.
            If Notify.TicCmdObj.setRTC(rtc) = True Then
                TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            Else
                TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
            End If

            Cursor.Current = Cursors.Default
        Catch exc As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(exc.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub frmSetDateTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Overrides the designer's button text with the localized string.
        Me.writeCamera.Text = LocRM.GetString("writeCamera")
    End Sub
End Class
End Namespace
