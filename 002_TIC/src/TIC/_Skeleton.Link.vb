' TEMPORARY declaration skeleton (owner: link); replaced by the real classes before merge.
Namespace TIC
Public Class UsbIOWrapper
    Public Function dspUpLoadResult() As Integer
        Throw New NotImplementedException()
    End Function
    Public Sub addRS232Footer(ByRef dataList As ArrayList)
        Throw New NotImplementedException()
    End Sub
    Public Sub addRS232Header(length As Integer, ByRef dataList As ArrayList)
        Throw New NotImplementedException()
    End Sub
    Public Sub flushReadBuffer()
        Throw New NotImplementedException()
    End Sub
    Public Sub flushWriteBuffer()
        Throw New NotImplementedException()
    End Sub
    Public Sub readData(ByRef payload As ArrayList, length As Integer, flag As Boolean, retries As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub writeDataSegment(payload As ArrayList, ByRef bytesWritten As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub writeRead(writePayload As ArrayList, ByRef readPayload As ArrayList, readLength As Integer, flag As Boolean, retries As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub New(connection As UsbConnection)
    End Sub
End Class
Public Class Notify
    Public Function getImageDownloadBaudRate() As Integer
        Throw New NotImplementedException()
    End Function
    Public USBConnectionObj As UsbConnection
    Public USBWrapperObj As UsbIOWrapper
    Public Visible As Boolean
    Public Shared TicCmdObj As TicCommands
    Public Sub connect(flag As Boolean)
        Throw New NotImplementedException()
    End Sub
    Public Sub showMessage(title As String, message As String, timeoutMs As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub Dispose()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class DSPParameters
    Public CentreArea_indication As Integer
    Public ColourTempParameterWord0 As Integer
    Public ColourTempParameterWord1 As Integer
    Public ColourTempParameterWord2 As Integer
    Public ColourTempParameterWord3 As Integer
    Public Enable_dead_pixel_correction As Boolean
    Public Enable_range_optimisation As Boolean
    Public Equalisation_Threshold As Integer
    Public Gamma_filter_mode_setting As Integer
    Public GammaFilterEnabled As Boolean
    Public Histogram_Range_High As Integer
    Public Histogram_Range_Low As Integer
    Public IP_address_byte0_MSB As Integer
    Public IP_address_byte1 As Integer
    Public IP_address_byte2 As Integer
    Public IP_address_byte3_LSB As Integer
    Public Mac_address_byte0_MSB As Integer
    Public Mac_address_byte1 As Integer
    Public Mac_address_byte2 As Integer
    Public Mac_address_byte3 As Integer
    Public Mac_address_byte4 As Integer
    Public Mac_address_byte5_LSB As Integer
    Public Min_Dynamic_Range As Integer
    Public Mode0_return_threshold As Integer
    Public Mode0_upper_threshold As Integer
    Public Mode1_return_threshold As Integer
    Public Mode1_upper_threshold As Integer
    Public Mode2_return_threshold As Integer
    Public Mode2_upper_threshold As Integer
    Public MPEG4StreamingVideo As Boolean
    Public Saturated_Pixel_A As Integer
    Public Saturated_Pixel_B As Integer
    Public Spatial_filter_mode_setting As Integer
    Public SpatialFilterEnabled As Boolean
    Public SpotArea_indication As Integer
    Public Temporal_filter_mode_setting As Integer
    Public TemporalFilterEnabled As Boolean
    Public Use_correction_tables As Boolean
    Public ZoneSize_A As Integer
    Public ZoneSize_B As Integer
    Public Sub refresh()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class ModeParameters
    Public CurrentMode As Integer
    Public Long_integration_mode_0 As Boolean
    Public Long_integration_mode_1 As Boolean
    Public Long_integration_mode_2 As Boolean
    Public Long_integration_mode_3 As Boolean
    Public Peltier_set_point As Integer
    Public Sensitivity_mode_auto As Boolean
    Public Vfid_mode0 As Integer
    Public Vfid_mode1 As Integer
    Public Vfid_mode2 As Integer
    Public Vfid_mode3 As Integer
    Public Vskimming_mode0 As Integer
    Public Vskimming_mode1 As Integer
    Public Vskimming_mode2 As Integer
    Public Vskimming_mode3 As Integer
    Public Sub refresh()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class CalibrationParameters
    Public Dynamic_rate_four As Integer
    Public Dynamic_rate_one As Integer
    Public Dynamic_rate_three As Integer
    Public Dynamic_rate_two As Integer
    Public ShutterMotor As Integer
    Public Sub refresh()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class TemperatureParameters
    Public AmbientTemp As Integer
    Public Calibration_Temp As Integer
    Public Heatsink_too_hot_temp As Integer
    Public HeatsinkTemp As Integer
    Public HumidityResetThreshold As Integer
    Public HumidityWarningThreshold As Integer
    Public isDisplayThermometer As Boolean
    Public isDisplayWarning As Boolean
    Public isPowerDown As Boolean
    Public LensTemp As Integer
    Public Peltier_on As Boolean
    Public Peltier_too_hot_temp As Integer
    Public SensorTemp As Integer
    Public SpotTemp As Integer
    Public Target_temp_first_point As Integer
    Public Target_temp_second_point As Integer
    Public Ulis_30deg_ref_val As Integer
    Public Sub refresh()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class ParameterStore
    Public CalibrationParameters As CalibrationParameters
    Public DisplaySettings As DisplaySettings
    Public DSPParameters As DSPParameters
    Public ModeParameters As ModeParameters
    Public TemperatureParameters As TemperatureParameters
End Class
Public Class PixelCorrection
    Public Function getDeadPixelDataSet() As System.Data.DataTable
        Throw New NotImplementedException()
    End Function
    Public Function getKilledPixelDataSet() As System.Data.DataTable
        Throw New NotImplementedException()
    End Function
    Public Sub New(cmd As TicCommands)
    End Sub
End Class
Public Class UpdateCameraDefaults
    Public Sub defaults()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class UpdateProductionDefaults
    Public Sub updateDSPparameters()
        Throw New NotImplementedException()
    End Sub
    Public Sub updateSetStartingValuesDefault()
        Throw New NotImplementedException()
    End Sub
End Class
Public Class TicIICTypes
    Enum DSP
        TIC1
    End Enum
End Class
End Namespace
