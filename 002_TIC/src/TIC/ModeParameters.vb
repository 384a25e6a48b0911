Imports Utilities.Conversion.DataType

Namespace TIC
''' <summary>
''' The camera's current mode and the sensor settings of each mode, read from parameter table
''' TicIICTypes.DSP.TIC2 and the build status (command 1).
''' </summary>
''' <remarks>
''' Table TIC2 (31 entries after the table number; words are high byte first):
''' 0-1 Vfid and 2-3 Vskimming of mode 0, then 4-7 mode 1, 8-11 mode 2, 12-15 mode 3 (counts,
''' set by commands 20 for the current mode, 72 and 73 for all modes);
''' 16 long integration, bit m for mode m (commands 38 and 71);
''' 17 auto sensitivity on (command 40); 18 the flags byte of command 40 (bit 0 DSP polling off,
''' bit 1 DSP auto-reset off), also build status byte 12;
''' 19-20 Peltier set point (counts, command 20);
''' 21-28 dynamic calibration time-outs of modes 0 to 3 (command 70);
''' 29-30 DSP reset time (command 67).
''' The current mode is build status byte 9, low two bits (command 37).
''' </remarks>
Public Class ModeParameters

    Public Property CurrentMode As Integer
    Public Property Vfid_mode0 As Integer
    Public Property Vskimming_mode0 As Integer
    Public Property Vfid_mode1 As Integer
    Public Property Vskimming_mode1 As Integer
    Public Property Vfid_mode2 As Integer
    Public Property Vskimming_mode2 As Integer
    Public Property Vfid_mode3 As Integer
    Public Property Vskimming_mode3 As Integer
    Public Property Long_integration_mode_0 As Boolean
    Public Property Long_integration_mode_1 As Boolean
    Public Property Long_integration_mode_2 As Boolean
    Public Property Long_integration_mode_3 As Boolean
    Public Property Sensitivity_mode_auto As Boolean
    Public Property Peltier_set_point As Integer

    Public Sub refresh()
        Dim table As ArrayList = TicIICTypes.readTable(TicIICTypes.DSP.TIC2)
        Vfid_mode0 = unsignedWordToInt(table(0), table(1))
        Vskimming_mode0 = unsignedWordToInt(table(2), table(3))
        Vfid_mode1 = unsignedWordToInt(table(4), table(5))
        Vskimming_mode1 = unsignedWordToInt(table(6), table(7))
        Vfid_mode2 = unsignedWordToInt(table(8), table(9))
        Vskimming_mode2 = unsignedWordToInt(table(10), table(11))
        Vfid_mode3 = unsignedWordToInt(table(12), table(13))
        Vskimming_mode3 = unsignedWordToInt(table(14), table(15))
        Dim integration As Integer = CInt(table(16))
        Long_integration_mode_0 = getBitFromByte(integration, 0)
        Long_integration_mode_1 = getBitFromByte(integration, 1)
        Long_integration_mode_2 = getBitFromByte(integration, 2)
        Long_integration_mode_3 = getBitFromByte(integration, 3)
        Sensitivity_mode_auto = CInt(table(17)) <> 0
        Peltier_set_point = unsignedWordToInt(table(19), table(20))

        CurrentMode = Notify.TicCmdObj.getBuildStatus().currentMode
    End Sub

End Class
End Namespace
