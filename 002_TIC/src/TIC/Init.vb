Namespace TIC
''' <summary>
''' Names the forms use without qualifying them.
''' </summary>
Module Init

    ''' <summary>
    ''' The command object of the connected camera (Nothing while none is connected).
    ''' </summary>
    Public ReadOnly Property TicCmdObj() As TicCommands
        Get
            Return Notify.TicCmdObj
        End Get
    End Property

    ''' <summary>
    ''' How long (ms) a popup message stays up.
    ''' </summary>
    Public Const POPUP_MSG_TIME As Integer = 3000

End Module

''' <summary>
''' The messages of the camera connection.
''' </summary>
Public Class frmConnect
    Public Const CAMERA_DISCONNECTED As String = "Camera disconnected"
End Class
End Namespace
