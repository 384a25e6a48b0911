' TEMPORARY declaration skeleton (owner: gui); replaced by the real classes before merge.
Namespace TIC
Partial Public Class gui
    Private Const txMaxImgSize As Integer = 153744
    Private Const PROGRESS_ZERO As Integer = 0
    Private Const CANVAS_IMG_LIMIT As Integer = 100
    Private Sub InitializeComponent()
    End Sub
End Class
Public Class ImageThumbnail
    Inherits UserControl
    Public Function getImage() As TicImage
        Throw New NotImplementedException()
    End Function
    Public Selected As Boolean
    Public Sub clear()
        Throw New NotImplementedException()
    End Sub
    Public Sub New(image As TicImage, inForm As Boolean)
    End Sub
    Public Sub setImage(image As TicImage)
        Throw New NotImplementedException()
    End Sub
End Class
Public Class ThumbMenu
    Inherits ContextMenu
    Public Sub New(thumb As ImageThumbnail, inForm As Boolean)
    End Sub
End Class
End Namespace
