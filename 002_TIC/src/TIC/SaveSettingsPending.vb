Namespace TIC
''' <summary>
''' True while the camera holds settings that were changed but not yet saved (set by the
''' TicCommands setters, cleared when the engineering form saves).
''' </summary>
Public Class SaveSettingsPending

    Private Shared m_state As Boolean = False

    Public Shared Property State() As Boolean
        Get
            Return m_state
        End Get
        Set(ByVal Value As Boolean)
            m_state = Value
        End Set
    End Property

End Class
End Namespace
