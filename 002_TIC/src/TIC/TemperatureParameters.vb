Imports Utilities.Conversion.DataType

Namespace TIC
''' <summary>
''' The camera's temperatures (command 11) and temperature control settings, read from parameter
''' tables TicIICTypes.DSP.TIC4 and TIC1.
''' </summary>
''' <remarks>
''' Command 11 reply (10 bytes): 0-1 ambient (signed word, °C); 2 sensor, 3 lens, 4 heatsink
''' (°C + 50); 5-6 spot (signed word); 7 calibration temperature (+ 50); 8 internal (+ 50);
''' 9 humidity (%).
''' Table TIC4 (8 entries after the table number), set by command 12 (0 to 4) and 54 (5, 6):
''' 0 Peltier on; 1 Peltier too-hot temperature + 50; 2 heatsink too-hot temperature;
''' 3-4 Ulis 30 degree reference (counts, high byte first); 5 humidity warning threshold;
''' 6 humidity reset threshold; 7 status, read only: bit 0 powered down (heatsink too hot),
''' bit 1 warning shown (humidity at the warning threshold), bit 2 thermometer shown (sensor
''' too hot).
''' The target temperatures are entries 0 and 1 of table TIC1 (see CalibrationParameters).
''' </remarks>
Public Class TemperatureParameters

    Public Property AmbientTemp As Integer
    Public Property SensorTemp As Integer
    Public Property LensTemp As Integer
    Public Property HeatsinkTemp As Integer
    Public Property SpotTemp As Integer
    Public Property Calibration_Temp As Integer
    Public Property Peltier_on As Boolean
    Public Property Peltier_too_hot_temp As Integer
    Public Property Heatsink_too_hot_temp As Integer
    Public Property Ulis_30deg_ref_val As Integer
    Public Property HumidityWarningThreshold As Integer
    Public Property HumidityResetThreshold As Integer
    Public Property isPowerDown As Boolean
    Public Property isDisplayWarning As Boolean
    Public Property isDisplayThermometer As Boolean
    Public Property Target_temp_first_point As Integer
    Public Property Target_temp_second_point As Integer

    Public Sub refresh()
        Dim temps As ArrayList = Notify.TicCmdObj.getAllTemperatures()
        AmbientTemp = signedWordToInt(CByte(temps(0)), CByte(temps(1)))
        SensorTemp = Utilities.Conversion.Temperature.tempOffsetToInt(CByte(temps(2)))
        LensTemp = Utilities.Conversion.Temperature.tempOffsetToInt(CByte(temps(3)))
        HeatsinkTemp = Utilities.Conversion.Temperature.tempOffsetToInt(CByte(temps(4)))
        SpotTemp = signedWordToInt(CByte(temps(5)), CByte(temps(6)))
        Calibration_Temp = Utilities.Conversion.Temperature.tempOffsetToInt(CByte(temps(7)))

        Dim table As ArrayList = TicIICTypes.readTable(TicIICTypes.DSP.TIC4)
        Peltier_on = CInt(table(0)) <> 0
        Peltier_too_hot_temp = Utilities.Conversion.Temperature.tempOffsetToInt(CByte(table(1)))
        Heatsink_too_hot_temp = CInt(table(2))
        Ulis_30deg_ref_val = unsignedWordToInt(table(3), table(4))
        HumidityWarningThreshold = CInt(table(5))
        HumidityResetThreshold = CInt(table(6))
        Dim status As Integer = CInt(table(7))
        isPowerDown = getBitFromByte(status, 0)
        isDisplayWarning = getBitFromByte(status, 1)
        isDisplayThermometer = getBitFromByte(status, 2)

        table = TicIICTypes.readTable(TicIICTypes.DSP.TIC1)
        Target_temp_first_point = CInt(table(0))
        Target_temp_second_point = CInt(table(1))
    End Sub

End Class
End Namespace
