Namespace TIC
''' <summary>
''' The state of the camera link, one for the whole program. UsbValmeRix.open and close move it
''' between disconnected and connected; Notify sets problem and connected_no_response.
''' </summary>
Public Class ConnectionState

    Enum State
        disconnected
        connected
        connected_no_response
        problem
    End Enum

    Public Shared CurrentState As State = State.disconnected

End Class
End Namespace
