Namespace TIC
''' <summary>
''' The values production starts a camera from (starting values test): sensor biases and
''' temperature control, and the DSP image processing parameters. Nothing is saved here.
''' </summary>
Public Class UpdateProductionDefaults

    Private Const START_VFID_MODE0 As Integer = 9011
    Private Const START_VSKIMMING_MODE0 As Integer = 6926
    ''' <summary>
    ''' The Ulis 30 degree reference, and the Peltier bias from the same voltage.
    ''' </summary>
    Private Const START_ULIS_REF_MILLIVOLTS As Integer = 1800
    Private Const PELTIER_TOO_HOT_TEMP As Integer = 45
    Private Const HEATSINK_TOO_HOT_TEMP As Integer = 60
    Private Const HUMIDITY_WARNING_THRESHOLD As Integer = 60
    Private Const HUMIDITY_RESET_THRESHOLD As Integer = 50

    ''' <summary>
    ''' Mode 0 biases (the SC cameras' FID is UpdateCameraDefaults.SC_MODE0_FID), the Peltier
    ''' controller and the humidity thresholds. The camera is put in mode 0 first.
    ''' </summary>
    Public Sub updateSetStartingValuesDefault()
        Dim ulisMilliVolts As Integer = START_ULIS_REF_MILLIVOLTS
        Dim fid As Integer = START_VFID_MODE0
        If UpdateCameraDefaults.isSCmodel() Then
            fid = UpdateCameraDefaults.SC_MODE0_FID
        End If
        Notify.TicCmdObj.setCameraMode(0)
        Notify.TicCmdObj.setBiasLevels(fid, START_VSKIMMING_MODE0, New Utilities.Conversion.Peltier().calcCounts(ulisMilliVolts))
        Notify.TicCmdObj.setPeltierController(True, PELTIER_TOO_HOT_TEMP, HEATSINK_TOO_HOT_TEMP, New Utilities.Conversion.UlisRefPoint().calcCounts(ulisMilliVolts))
        Notify.TicCmdObj.setHumidityThreshold(HUMIDITY_WARNING_THRESHOLD, HUMIDITY_RESET_THRESHOLD)
    End Sub

    ''' <summary>
    ''' The DSP parameter block of command 14, in its order (see DSPParameters); the mode 2 upper
    ''' threshold is 1000 degrees C.
    ''' </summary>
    Public Sub updateDSPparameters()
        Dim block As New ArrayList(New Integer() {150, 500, 1000, 450, 130, 0, _
            95, 5, 20, 20, 4, 4, 8, 30, 4, 2, &H3F, 1, 1, 1})
        Notify.TicCmdObj.setDspParameters(block)
    End Sub

End Class
End Namespace
