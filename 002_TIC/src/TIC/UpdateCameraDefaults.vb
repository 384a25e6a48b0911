Namespace TIC
''' <summary>
''' Puts back what the model needs on top of the micro's own defaults, after those have been
''' restored (restoreHardCodedDefaults).
''' </summary>
Public Class UpdateCameraDefaults

    ''' <summary>
    ''' Mode 0 FID of the SC cameras, 4000 mV (the value the production exits check).
    ''' </summary>
    Public Const SC_MODE0_FID As Integer = 16383

    ''' <summary>
    ''' SC cameras (P7225, P7250) get their mode 0 FID; every model gets dynamic calibration on.
    ''' Nothing is saved here.
    ''' </summary>
    Public Sub defaults()
        If isSCmodel() Then
            Dim modes As New ModeParameters
            modes.refresh()
            Notify.TicCmdObj.setFIDAllModes(SC_MODE0_FID, modes.Vfid_mode1, modes.Vfid_mode2, modes.Vfid_mode3)
        End If
        Notify.TicCmdObj.setDynamicCalOn(True)
    End Sub

    Friend Shared Function isSCmodel() As Boolean
        Return Utilities.TicBuild.Config.model = ARGUS4_SC25 Or Utilities.TicBuild.Config.model = ARGUS4_SC50
    End Function

End Class
End Namespace
