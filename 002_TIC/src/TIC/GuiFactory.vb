Namespace TIC
''' <summary>
''' Gives the program's one main window. The first call (from Sub Main, on the UI thread)
''' creates it; every later call, from any thread, returns that same window.
''' </summary>
Public Class GuiFactory

    Private Shared m_gui As gui
    Private Shared guiLock As New Object

    Public Shared Function getInstance() As gui
        SyncLock guiLock
            If m_gui Is Nothing Then
                m_gui = New gui
            End If
            Return m_gui
        End SyncLock
    End Function

End Class
End Namespace
