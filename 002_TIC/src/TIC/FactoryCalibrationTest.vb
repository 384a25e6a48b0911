Imports TIC.TicCommands
Imports Utilities

Namespace TIC
''' cal_mode = 512; // controls whether to measure (measureScene) or configure (configManual). 1 = offset calibration, 2 = measurement

''' * factCalCenter = 64; // calibration mode. 1 = with aperture grid, 2 = without aperture grid
''' 
'''  factSceneNo = 0;  // does the calibration scene measurements. The scene no. is this figure divided by two, rounded up e.g. 1,2 -> 1; 3,4 -> 2, 5,6 -> 3, 7,8 -> 4 and controls whether hot or cold scene is applied. Cold is odd numbered test vectors and hot is even.
'''  factOpMode = 2;  // calibration operational mode. 2 = offset calibration

Public Class FactoryCalibrationTest

    Enum Calibration_Scene
        Scene1 = 1
        Scene2 = 2
        Scene3 = 3
        Scene4 = 4
        Scene5 = 5
        Scene6 = 6
        Scene7 = 7
        Scene8 = 8
    End Enum

    Enum Test_Type
        engineering
        production
    End Enum

    Private type As Test_Type

    ''' <summary>
    ''' Calibration mode is entered as soon as an instance is created, so every instance must end
    ''' with one of the exit calls.
    ''' </summary>
    Public Sub New(ByVal type As Test_Type)
        Me.type = type

        'Enter the calibration mode
        Notify.TicCmdObj.enterCalibration()

    End Sub

    ''' <summary>
    ''' Processes scene sequence
    '''   
    '''factCalCenter = mode; // calibration mode. mode = 1 , with aperture grid, mode = 2, without ape grid
    ''' factSceneNo = 1: cold  2, hot;   3 cold; 4 hot   //
    ''' cal_mode = 1;    offset calibration
    ''' </summary>
    Public Function processSceneSeq(ByVal mode As Integer) As CAL_STATUS

        'cold 
        MsgBox("Apply Cold Scene", MsgBoxStyle.Information, "Factory Calibration - Mode " & mode)

        Cursor.Current = Cursors.WaitCursor
        ' The cold scene number is mode * 2 + 1 and the hot one is mode * 2 + 2. For example, mode
        ' 1 sends 3 then 4, and mode 2 sends 5 then 6.
        Dim result As CAL_STATUS = Notify.TicCmdObj.processCalibScene(mode * 2 + 1)

        Cursor.Current = Cursors.Default
        'hot
        If (result = CAL_STATUS.DSP_OK) Then
            MsgBox("Apply Hot Scene", MsgBoxStyle.Information, "Factory Calibration - Mode " & mode)
            Cursor.Current = Cursors.WaitCursor
            result = Notify.TicCmdObj.processCalibScene(mode * 2 + 2)
            Cursor.Current = Cursors.Default
        End If
        Return result
    End Function

    Public Function exitCalibrationQuery(ByRef calStatus As CAL_STATUS, ByVal mode As Integer) As Boolean

        ' AndAlso means only engineering tests show the save prompt; production always saves.
        ' Cancelling exits without saving and leaves calStatus untouched.
        If (type = Test_Type.engineering AndAlso MsgBoxResult.Ok <> MsgBox("Factory Calibration Complete." & Chr(13) & Chr(10) & "Save Data?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Factory Calibration")) Then

            Notify.TicCmdObj.exitCalibration()
            Return False
        End If

        Cursor.Current = Cursors.WaitCursor
        Notify.TicCmdObj.saveCalibrationData(mode)
        calStatus = Notify.TicCmdObj.exitCalibration()
        Cursor.Current = Cursors.Default

        Return True
    End Function

    Public Sub exitCalibration()
        Try
            Notify.TicCmdObj.simpleExitCal()
        Catch ex As ValmeRixException
            ' The caller may have left the wait cursor showing, so it is reset before the error
            ' box appears.
            Cursor.Current = Cursors.Default
            Log.write("Failed to exit calibration")
            MsgBox("Failed to exit calibration." & Chr(13) & Chr(10) & "Calibration Cancelled.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

End Class
End Namespace
