Namespace TIC
''' <summary>
''' The camera's killed and dead pixels as tables for the engineering form's grids.
''' </summary>
''' <remarks>
''' Command 25 answers three bytes per killed pixel: row, column high byte, column low byte.
''' Command 36 [column high, column low] answers the rows of that column's dead pixels, one byte
''' each.
''' </remarks>
Public Class PixelCorrection

    Private cmd As TicCommands

    Public Sub New(ByVal cmd As TicCommands)
        Me.cmd = cmd
    End Sub

    ''' <summary>
    ''' "Kill Pixel Table": Pixel (1, 2, ...), Row, Column of each pixel killed by hand.
    ''' </summary>
    Public Function getKilledPixelDataSet() As DataTable
        Dim table As DataTable = newTable("Kill Pixel Table")
        Dim data As ArrayList = cmd.getKilledPixels()
        For i As Integer = 0 To data.Count \ 3 - 1
            table.Rows.Add(i + 1, CInt(data(3 * i)), Utilities.Conversion.DataType.unsignedWordToInt(data(3 * i + 1), data(3 * i + 2)))
        Next
        Return table
    End Function

    ''' <summary>
    ''' "Dead Pixel Table": Pixel, Row, Column of each dead pixel, asking the camera column by
    ''' column.
    ''' </summary>
    Public Function getDeadPixelDataSet() As DataTable
        Dim table As DataTable = newTable("Dead Pixel Table")
        For column As Integer = 0 To IMAGE_WIDTH - 1
            For Each row As Object In cmd.getDeadPixelData(column)
                table.Rows.Add(table.Rows.Count + 1, CInt(row), column)
            Next
        Next
        Return table
    End Function

    Private Function newTable(ByVal name As String) As DataTable
        Dim table As New DataTable(name)
        table.Columns.Add("Pixel", GetType(Integer))
        table.Columns.Add("Row", GetType(Integer))
        table.Columns.Add("Column", GetType(Integer))
        Return table
    End Function

End Class
End Namespace
