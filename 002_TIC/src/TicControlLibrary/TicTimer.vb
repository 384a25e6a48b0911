Namespace TicControlLibrary
    ''' <summary>
    ''' A stopwatch for time-outs and waits: start() starts it (again) and getElaspedTimeinMilliSec
    ''' gives the milliseconds since then (0 before the first start).
    ''' </summary>
    Public Class TicTimer

        Private watch As New Stopwatch

        Public Sub start()
            watch.Reset()
            watch.Start()
        End Sub

        Public Function getElaspedTimeinMilliSec() As Long
            Return watch.ElapsedMilliseconds
        End Function

    End Class
End Namespace
