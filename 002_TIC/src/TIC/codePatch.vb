' Makes sure the DSP's mode 2 upper threshold is 1000. patchMode2UpperThreshold_1000DegC refreshes
' the current DSP parameters and rebuilds the full parameter payload with only that threshold
' replaced. It writes the payload back through Notify.TicCmdObj only when the stored value was
' different, and can save the settings afterwards.
Namespace TIC
Public Class codePatch

    Public Sub New()

    End Sub

    Public Sub patchMode2UpperThreshold_1000DegC(Optional ByVal performSaveSettings As Boolean = False)
        Dim dspParams As New DSPParameters
        Dim dspPayload As New ArrayList
        Dim dspCtrlByte As Integer = 0
        Dim updateDspSettings As Boolean = False

        dspParams.refresh()

        ' Packs the six enable flags into one bitmask: correction tables 1, dead pixel 2, range
        ' optimisation 4, spatial 8, temporal 16 and gamma 32, so with only correction tables and
        ' the temporal filter on, the byte is 1 + 16 = 17.
        dspCtrlByte += IIf(dspParams.Use_correction_tables, 1.0, 0)
        dspCtrlByte += IIf(dspParams.Enable_dead_pixel_correction, 2.0, 0)
        dspCtrlByte += IIf(dspParams.Enable_range_optimisation, 4.0, 0)
        dspCtrlByte += IIf(dspParams.SpatialFilterEnabled, 8.0, 0)
        dspCtrlByte += IIf(dspParams.TemporalFilterEnabled, 16.0, 0)
        dspCtrlByte += IIf(dspParams.GammaFilterEnabled, 32.0, 0)

        ' The payload is positional, so the order of these Add calls decides where each value
        ' lands, and every field except the mode 2 upper threshold is resent unchanged.
        dspPayload.Add(dspParams.Mode0_upper_threshold)
        dspPayload.Add(dspParams.Mode1_upper_threshold)

        If dspParams.Mode2_upper_threshold <> 1000 Then
            dspPayload.Add(1000)
            updateDspSettings = True
        Else
            dspPayload.Add(dspParams.Mode2_upper_threshold)
        End If

        ' Return thresholds go in reverse mode order, 2 then 1 then 0.
        dspPayload.Add(dspParams.Mode2_return_threshold)
        dspPayload.Add(dspParams.Mode1_return_threshold)
        dspPayload.Add(dspParams.Mode0_return_threshold)

        dspPayload.Add(dspParams.Histogram_Range_High)
        dspPayload.Add(dspParams.Histogram_Range_Low)
        dspPayload.Add(dspParams.Saturated_Pixel_A)
        dspPayload.Add(dspParams.Saturated_Pixel_B)
        dspPayload.Add(dspParams.ZoneSize_A)
        dspPayload.Add(dspParams.ZoneSize_B)
        dspPayload.Add(dspParams.Min_Dynamic_Range)
        dspPayload.Add(dspParams.Equalisation_Threshold)
        dspPayload.Add(dspParams.CentreArea_indication)
        dspPayload.Add(dspParams.SpotArea_indication)
        dspPayload.Add(dspCtrlByte)

        dspPayload.Add(dspParams.Spatial_filter_mode_setting)
        dspPayload.Add(dspParams.Temporal_filter_mode_setting)
        dspPayload.Add(dspParams.Gamma_filter_mode_setting)

        ' Nothing is sent or saved when the threshold was already 1000, so calling this again
        ' after a successful patch sends nothing.
        If updateDspSettings Then
            Notify.TicCmdObj.setDspParameters(dspPayload)
            If performSaveSettings Then
                Notify.TicCmdObj.saveCurrentSettings()
            End If
        End If
    End Sub
End Class
End Namespace
