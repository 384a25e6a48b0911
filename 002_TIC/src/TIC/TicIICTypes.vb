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
    ''' Reads a table; the reply's entry 0 is the table number ("group name"), so entry i of the
    ''' table is item i + 1 of the list returned.
    ''' </summary>
    Friend Shared Function readTable(ByVal table As DSP) As ArrayList
        Dim list As New ArrayList
        Notify.TicCmdObj.getParameterTable(table, list)
        Return list
    End Function

    ''' <summary>
    ''' The 16-bit value (high byte first) at table entries i and i + 1 of a list read by
    ''' readTable.
    ''' </summary>
    Friend Shared Function word(ByVal list As ArrayList, ByVal i As Integer) As Integer
        Return CInt(list(i + 1)) * 256 + CInt(list(i + 2))
    End Function

End Class
End Namespace
