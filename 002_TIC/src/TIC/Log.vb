Imports System.IO

Namespace TIC
''' <summary>
''' The debug log: plain text lines in log.txt in the working directory (gui.WorkingDir), which
''' the log viewer (frmViewLog) shows. Lines are written only while Enabled.
''' </summary>
Public Class Log

    Private Const LOG_FILE As String = "log.txt"
    Private Shared m_enabled As Boolean = False
    Private Shared fileLock As New Object

    Public Shared Property Enabled() As Boolean
        Get
            Return m_enabled
        End Get
        Set(ByVal Value As Boolean)
            m_enabled = Value
        End Set
    End Property

    Private Shared ReadOnly Property logPath() As String
        Get
            Return Path.Combine(gui.WorkingDir, LOG_FILE)
        End Get
    End Property

    ''' <summary>
    ''' Starts an empty log file.
    ''' </summary>
    Public Shared Sub createLog()
        SyncLock fileLock
            File.WriteAllText(logPath, "")
        End SyncLock
    End Sub

    Public Shared Sub clear()
        createLog()
    End Sub

    Public Shared Sub write(ByVal text As String)
        append(DateTime.Now.ToString("HH:mm:ss.fff") & "  " & text)
    End Sub

    ''' <summary>
    ''' Marks the start of a camera command in the log.
    ''' </summary>
    Public Shared Sub writeHeader(ByVal text As String)
        write("---- " & text & " ----")
    End Sub

    Private Shared Sub append(ByVal line As String)
        If Not m_enabled Then
            Exit Sub
        End If
        SyncLock fileLock
            File.AppendAllText(logPath, line & Environment.NewLine)
        End SyncLock
    End Sub

End Class
End Namespace
