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

    Private Shared m_state As State = State.disconnected

    Public Shared Property CurrentState() As State
        Get
            Return m_state
        End Get
        Set(ByVal Value As State)
            m_state = Value
        End Set
    End Property

End Class
End Namespace
