Namespace TIC
''' <summary>
''' Numbers of the camera's parameter tables, read with command 4 and written with command 5
''' (TicCommands.getParameterTable / setParameterTable). The layout of each table is written once,
''' in the comments of the class that reads it.
''' </summary>
Public Class TicIICTypes

    Enum DSP
        ''' <summary>Calibration: see CalibrationParameters.</summary>
        TIC1 = 0
        ''' <summary>Modes and sensor biases: see ModeParameters.</summary>
        TIC2 = 1
        ''' <summary>Image processing and network: see DSPParameters.</summary>
        TIC3 = 2
        ''' <summary>Temperature control: see TemperatureParameters.</summary>
        TIC4 = 3
    End Enum

    ''' <summary>
    ''' Reads a table without the reply's first byte, the table number ("group name"), so item i of
    ''' the list returned is entry i of the table.
    ''' </summary>
    Friend Shared Function readTable(ByVal table As DSP) As ArrayList
        Dim list As New ArrayList
        Notify.TicCmdObj.getParameterTable(table, list)
        list.RemoveAt(0)
        Return list
    End Function

End Class
End Namespace
