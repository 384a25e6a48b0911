Namespace TIC
''' <summary>
''' Keeps a window's position and size between runs in the program's settings, under the
''' window's name.
''' </summary>
Public Class FormToRegistry

    Public Shared Sub SaveFormSize(ByVal form As Form)
        Dim bounds As Rectangle = form.Bounds
        If form.WindowState <> FormWindowState.Normal Then
            bounds = form.RestoreBounds
        End If
        SaveSetting("TIC", form.Name, "Left", bounds.Left.ToString())
        SaveSetting("TIC", form.Name, "Top", bounds.Top.ToString())
        SaveSetting("TIC", form.Name, "Width", bounds.Width.ToString())
        SaveSetting("TIC", form.Name, "Height", bounds.Height.ToString())
    End Sub

    ''' <summary>
    ''' Leaves the window as it is when nothing was saved for it.
    ''' </summary>
    Public Shared Sub GetFormSize(ByVal form As Form)
        Dim width As Integer = CInt(GetSetting("TIC", form.Name, "Width", "0"))
        Dim height As Integer = CInt(GetSetting("TIC", form.Name, "Height", "0"))
        If width <= 0 Or height <= 0 Then
            Exit Sub
        End If
        form.StartPosition = FormStartPosition.Manual
        form.Bounds = New Rectangle(CInt(GetSetting("TIC", form.Name, "Left", "0")), CInt(GetSetting("TIC", form.Name, "Top", "0")), width, height)
    End Sub

End Class
End Namespace
