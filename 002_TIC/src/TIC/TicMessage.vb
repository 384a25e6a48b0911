Namespace TIC
''' <summary>
''' Short messages that close themselves: a small window in the middle of the screen, shown for the
''' given number of milliseconds while the program goes on.
''' </summary>
Public Class TicMessage

    Public Shared Sub PopupMsgBox(ByVal message As String, ByVal displayMs As Integer)
        popup(message, displayMs, Color.FromArgb(192, 255, 255), Color.Black)
    End Sub

    Public Shared Sub PopupErrorMsgBox(ByVal message As String, ByVal displayMs As Integer)
        popup(message, displayMs, Color.FromArgb(255, 224, 224), Color.Red)
    End Sub

    Private Shared Sub popup(ByVal message As String, ByVal displayMs As Integer, ByVal back As Color, ByVal fore As Color)
        Dim frm As New Form
        Dim lbl As New Label
        Dim closeTimer As New Timer

        lbl.Text = message
        lbl.ForeColor = fore
        lbl.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)
        lbl.AutoSize = True
        lbl.Location = New Point(12, 12)
        frm.Controls.Add(lbl)
        frm.BackColor = back
        frm.FormBorderStyle = FormBorderStyle.FixedSingle
        frm.ControlBox = False
        frm.ShowInTaskbar = False
        frm.TopMost = True
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ClientSize = New Size(Math.Max(200, lbl.PreferredWidth + 24), lbl.PreferredHeight + 24)

        closeTimer.Interval = displayMs
        closeTimer.Tag = frm
        AddHandler closeTimer.Tick, AddressOf closeTimer_Tick
        frm.Show()
        frm.Refresh()
        closeTimer.Start()
    End Sub

    Private Shared Sub closeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim closeTimer As Timer = CType(sender, Timer)
        closeTimer.Stop()
        ' Dispose, not Close: Mono ignores Close on this window while a modal dialog is open, and
        ' the popup stays.
        CType(closeTimer.Tag, Form).Dispose()
        closeTimer.Dispose()
    End Sub

End Class
End Namespace
