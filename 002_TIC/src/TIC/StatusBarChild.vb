Namespace TIC
''' <summary>
''' Hosts a control (label, progress bar, link) over one panel of a status bar, inside the given
''' margin, and keeps it there when the bar changes size.
''' </summary>
Public Class StatusBarChild

    Private child As Control
    Private bar As StatusBar
    Private panelIndex As Integer
    Private margin As Integer

    Public Sub New(ByVal child As Control, ByVal bar As StatusBar, ByVal panelIndex As Integer, ByVal margin As Integer)
        Me.child = child
        Me.bar = bar
        Me.panelIndex = panelIndex
        Me.margin = margin
        bar.Controls.Add(child)
        AddHandler bar.Resize, AddressOf place
        place(Nothing, Nothing)
    End Sub

    Private Sub place(ByVal sender As Object, ByVal e As EventArgs)
        Dim left As Integer = 0
        For i As Integer = 0 To panelIndex - 1
            left += bar.Panels(i).Width
        Next
        child.Bounds = New Rectangle(left + margin, margin, bar.Panels(panelIndex).Width - 2 * margin, bar.Height - 2 * margin)
        child.BringToFront()
    End Sub

End Class
End Namespace
