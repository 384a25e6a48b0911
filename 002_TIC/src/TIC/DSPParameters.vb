Imports Utilities.Conversion.DataType

Namespace TIC
''' <summary>
''' The DSP's image processing settings and the camera's network settings, read from parameter
''' table TicIICTypes.DSP.TIC3.
''' </summary>
''' <remarks>
''' Table TIC3 (45 entries after the table number; words are high byte first):
''' 0-25 the block of command 14 (setDspParameters) in its order: words Mode0, Mode1, Mode2
''' upper threshold and Mode2, Mode1, Mode0 return threshold (0-11); then one byte each:
''' 12 histogram range high, 13 histogram range low, 14 saturated pixel A, 15 saturated pixel B,
''' 16 zone size A, 17 zone size B, 18 minimum dynamic range, 19 equalisation threshold,
''' 20 centre area indication, 21 spot area indication, 22 enable flags (bit 0 correction
''' tables, bit 1 dead pixel correction, bit 2 range optimisation, bit 3 spatial filter, bit 4
''' temporal filter, bit 5 gamma filter; also set by commands 26, 30, 31 and 32 to 34),
''' 23 spatial, 24 temporal, 25 gamma filter mode (commands 32 to 34);
''' 26-33 colour temperature words 0 to 3 (command 82);
''' 34-39 MAC address, most significant byte first, 40-43 IP address, most significant byte
''' first, 44 MPEG4 streaming on (command 68; 44 also command 69).
''' </remarks>
Public Class DSPParameters

    Public Property Mode0_upper_threshold As Integer
    Public Property Mode1_upper_threshold As Integer
    Public Property Mode2_upper_threshold As Integer
    Public Property Mode2_return_threshold As Integer
    Public Property Mode1_return_threshold As Integer
    Public Property Mode0_return_threshold As Integer
    Public Property Histogram_Range_High As Integer
    Public Property Histogram_Range_Low As Integer
    Public Property Saturated_Pixel_A As Integer
    Public Property Saturated_Pixel_B As Integer
    Public Property ZoneSize_A As Integer
    Public Property ZoneSize_B As Integer
    Public Property Min_Dynamic_Range As Integer
    Public Property Equalisation_Threshold As Integer
    Public Property CentreArea_indication As Integer
    Public Property SpotArea_indication As Integer
    Public Property Use_correction_tables As Boolean
    Public Property Enable_dead_pixel_correction As Boolean
    Public Property Enable_range_optimisation As Boolean
    Public Property SpatialFilterEnabled As Boolean
    Public Property TemporalFilterEnabled As Boolean
    Public Property GammaFilterEnabled As Boolean
    Public Property Spatial_filter_mode_setting As Integer
    Public Property Temporal_filter_mode_setting As Integer
    Public Property Gamma_filter_mode_setting As Integer
    Public Property ColourTempParameterWord0 As Integer
    Public Property ColourTempParameterWord1 As Integer
    Public Property ColourTempParameterWord2 As Integer
    Public Property ColourTempParameterWord3 As Integer
    Public Property Mac_address_byte0_MSB As Integer
    Public Property Mac_address_byte1 As Integer
    Public Property Mac_address_byte2 As Integer
    Public Property Mac_address_byte3 As Integer
    Public Property Mac_address_byte4 As Integer
    Public Property Mac_address_byte5_LSB As Integer
    Public Property IP_address_byte0_MSB As Integer
    Public Property IP_address_byte1 As Integer
    Public Property IP_address_byte2 As Integer
    Public Property IP_address_byte3_LSB As Integer
    Public Property MPEG4StreamingVideo As Boolean

    Public Sub refresh()
        Dim table As ArrayList = TicIICTypes.readTable(TicIICTypes.DSP.TIC3)
        Mode0_upper_threshold = unsignedWordToInt(table(0), table(1))
        Mode1_upper_threshold = unsignedWordToInt(table(2), table(3))
        Mode2_upper_threshold = unsignedWordToInt(table(4), table(5))
        Mode2_return_threshold = unsignedWordToInt(table(6), table(7))
        Mode1_return_threshold = unsignedWordToInt(table(8), table(9))
        Mode0_return_threshold = unsignedWordToInt(table(10), table(11))
        Histogram_Range_High = CInt(table(12))
        Histogram_Range_Low = CInt(table(13))
        Saturated_Pixel_A = CInt(table(14))
        Saturated_Pixel_B = CInt(table(15))
        ZoneSize_A = CInt(table(16))
        ZoneSize_B = CInt(table(17))
        Min_Dynamic_Range = CInt(table(18))
        Equalisation_Threshold = CInt(table(19))
        CentreArea_indication = CInt(table(20))
        SpotArea_indication = CInt(table(21))
        Dim flags As Integer = CInt(table(22))
        Use_correction_tables = getBitFromByte(flags, 0)
        Enable_dead_pixel_correction = getBitFromByte(flags, 1)
        Enable_range_optimisation = getBitFromByte(flags, 2)
        SpatialFilterEnabled = getBitFromByte(flags, 3)
        TemporalFilterEnabled = getBitFromByte(flags, 4)
        GammaFilterEnabled = getBitFromByte(flags, 5)
        Spatial_filter_mode_setting = CInt(table(23))
        Temporal_filter_mode_setting = CInt(table(24))
        Gamma_filter_mode_setting = CInt(table(25))
        ColourTempParameterWord0 = unsignedWordToInt(table(26), table(27))
        ColourTempParameterWord1 = unsignedWordToInt(table(28), table(29))
        ColourTempParameterWord2 = unsignedWordToInt(table(30), table(31))
        ColourTempParameterWord3 = unsignedWordToInt(table(32), table(33))
        Mac_address_byte0_MSB = CInt(table(34))
        Mac_address_byte1 = CInt(table(35))
        Mac_address_byte2 = CInt(table(36))
        Mac_address_byte3 = CInt(table(37))
        Mac_address_byte4 = CInt(table(38))
        Mac_address_byte5_LSB = CInt(table(39))
        IP_address_byte0_MSB = CInt(table(40))
        IP_address_byte1 = CInt(table(41))
        IP_address_byte2 = CInt(table(42))
        IP_address_byte3_LSB = CInt(table(43))
        MPEG4StreamingVideo = CInt(table(44)) <> 0
    End Sub

End Class
End Namespace
