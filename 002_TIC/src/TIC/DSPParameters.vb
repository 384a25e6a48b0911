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
        Mode0_upper_threshold = TicIICTypes.word(table, 0)
        Mode1_upper_threshold = TicIICTypes.word(table, 2)
        Mode2_upper_threshold = TicIICTypes.word(table, 4)
        Mode2_return_threshold = TicIICTypes.word(table, 6)
        Mode1_return_threshold = TicIICTypes.word(table, 8)
        Mode0_return_threshold = TicIICTypes.word(table, 10)
        Histogram_Range_High = CInt(table(13))
        Histogram_Range_Low = CInt(table(14))
        Saturated_Pixel_A = CInt(table(15))
        Saturated_Pixel_B = CInt(table(16))
        ZoneSize_A = CInt(table(17))
        ZoneSize_B = CInt(table(18))
        Min_Dynamic_Range = CInt(table(19))
        Equalisation_Threshold = CInt(table(20))
        CentreArea_indication = CInt(table(21))
        SpotArea_indication = CInt(table(22))
        Dim flags As Integer = CInt(table(23))
        Use_correction_tables = (flags And 1) <> 0
        Enable_dead_pixel_correction = (flags And 2) <> 0
        Enable_range_optimisation = (flags And 4) <> 0
        SpatialFilterEnabled = (flags And 8) <> 0
        TemporalFilterEnabled = (flags And 16) <> 0
        GammaFilterEnabled = (flags And 32) <> 0
        Spatial_filter_mode_setting = CInt(table(24))
        Temporal_filter_mode_setting = CInt(table(25))
        Gamma_filter_mode_setting = CInt(table(26))
        ColourTempParameterWord0 = TicIICTypes.word(table, 26)
        ColourTempParameterWord1 = TicIICTypes.word(table, 28)
        ColourTempParameterWord2 = TicIICTypes.word(table, 30)
        ColourTempParameterWord3 = TicIICTypes.word(table, 32)
        Mac_address_byte0_MSB = CInt(table(35))
        Mac_address_byte1 = CInt(table(36))
        Mac_address_byte2 = CInt(table(37))
        Mac_address_byte3 = CInt(table(38))
        Mac_address_byte4 = CInt(table(39))
        Mac_address_byte5_LSB = CInt(table(40))
        IP_address_byte0_MSB = CInt(table(41))
        IP_address_byte1 = CInt(table(42))
        IP_address_byte2 = CInt(table(43))
        IP_address_byte3_LSB = CInt(table(44))
        MPEG4StreamingVideo = CInt(table(45)) <> 0
    End Sub

End Class
End Namespace
