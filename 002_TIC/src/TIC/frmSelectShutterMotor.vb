' Lets the user pick a solenoid or piezo shutter motor and stores that choice in the camera's TIC1
' parameter table by changing one bit. Saving reads the table, edits the bit and writes the table
' back. It then reloads CalibrationParameters, sets the radio buttons to match what the camera
' reports, and records in shutterSelectionResult whether that matches the request. The form closes
' after every save attempt.
Namespace TIC
Public Class frmSelectShutterMotor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim runPow As Byte
        Dim outputList As New ArrayList
        Dim cp As New CalibrationParameters
        Dim flag As Integer
        ' The requested motor is saved in flag before the write, so it can be compared with the
        ' value read back afterwards.
        If Me.radbtnShutterMotorSolenoid.Checked = True Then
            flag = SHUTTER_MOTOR_SOLENOID
        Else
            flag = SHUTTER_MOTOR_PIEZO
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            outputList.Clear()
            Notify.TicCmdObj.getParameterTable(TicIICTypes.DSP.TIC1, outputList)
            ' After the group name is removed, index 3 is the byte that holds the motor bit.
            outputList.RemoveAt(0) ' remove group name

            runPow = outputList(3)
            If Me.radbtnShutterMotorSolenoid.Checked = True Then
                ' Bit &H10 selects the motor: cleared for solenoid, set for piezo; for example
                ' &H35 And &HEF gives &H25, and &H25 Or &H10 gives &H35. Other bits are kept.
                runPow = runPow And &HEF
            Else
                runPow = runPow Or &H10
            End If
            outputList(3) = runPow
            Notify.TicCmdObj.setParameterTable(TicIICTypes.DSP.TIC1, outputList)

            cp.refresh()
            If cp.ShutterMotor = SHUTTER_MOTOR_SOLENOID Then
                Me.radbtnShutterMotorSolenoid.Checked = True
            Else
                Me.radbtnShutterMotorPiezo.Checked = True
            End If

            If cp.ShutterMotor = flag Then
                m_shutterSelectionResult = True
                TicMessage.PopupMsgBox("Successfully applied to the Camera.", 1000)
            Else
                m_shutterSelectionResult = False
                TicMessage.PopupErrorMsgBox("Failed applied to the Camera.", 1000)
            End If
            Cursor.Current = Cursors.Default
        Catch exc As ValmeRixException
            Cursor.Current = Cursors.Default
            If exc.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exc.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
        cp = Nothing
        ' This also runs after a caught exception, which leaves shutterSelectionResult at its
        ' default False.
        Me.Close()
    End Sub

    Private m_shutterSelectionResult As Boolean
    Public ReadOnly Property shutterSelectionResult()
        Get
            Return m_shutterSelectionResult
        End Get
    End Property

    Friend LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Private Sub frmSelectShutterMotor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Solenoid is selected on every load; the current setting is not read from the camera.
        Me.radbtnShutterMotorSolenoid.Checked = True
    End Sub
End Class
End Namespace
