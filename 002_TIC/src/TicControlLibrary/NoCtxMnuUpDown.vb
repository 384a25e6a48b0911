Namespace TicControlLibrary
    ''' <summary>
    ''' A NumericUpDown without a context menu: a right click on it, or on its text box, opens
    ''' nothing.
    ''' </summary>
    Public Class NoCtxMnuUpDown
        Inherits NumericUpDown

        Public Sub New()
            MyBase.New()
            ' An empty menu replaces the standard edit menu of the text box part.
            ContextMenu = New ContextMenu
            For Each part As Control In Controls
                part.ContextMenu = New ContextMenu
            Next
        End Sub

    End Class
End Namespace
