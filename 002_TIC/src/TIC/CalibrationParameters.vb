Namespace TIC
''' <summary>
''' The calibration settings of the camera, read from parameter table TicIICTypes.DSP.TIC1.
''' </summary>
''' <remarks>
''' Table TIC1 (8 entries after the table number):
''' 0 cold target temperature (°C) and 1 hot target temperature, set by command 42;
''' 2 calibrated modes, bit m set when command 3 saved the calibration data of mode m;
''' 3 system options, bit 4 = shutter motor (0 solenoid, 1 piezo), other bits kept as written;
''' 4 to 7 dynamic calibration rates one to four, set by command 17.
''' </remarks>
Public Class CalibrationParameters

    Public Property Dynamic_rate_one As Integer
    Public Property Dynamic_rate_two As Integer
    Public Property Dynamic_rate_three As Integer
    Public Property Dynamic_rate_four As Integer
    ''' <summary>
    ''' 0 solenoid, 1 piezo.
    ''' </summary>
    Public Property ShutterMotor As Integer

    Public Sub refresh()
        Dim table As ArrayList = TicIICTypes.readTable(TicIICTypes.DSP.TIC1)
        ShutterMotor = CInt(IIf((CInt(table(3)) And &H10) = &H10, SHUTTER_MOTOR_PIEZO, SHUTTER_MOTOR_SOLENOID))
        Dynamic_rate_one = CInt(table(4))
        Dynamic_rate_two = CInt(table(5))
        Dynamic_rate_three = CInt(table(6))
        Dynamic_rate_four = CInt(table(7))
    End Sub

End Class
End Namespace
