Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' What the test classes share to reach into the program's windows and the stand-ins.
''' </summary>
Public Module Helpers

    Private Const members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>
    ''' A designer field (Friend) of a window or menu, or a field it keeps; Nothing where it has neither.
    ''' </summary>
    Public Function part(ByVal owner As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, members)
        If p IsNot Nothing Then Return p.GetValue(owner, Nothing)
        Dim f As FieldInfo = owner.GetType().GetField(name, members)
        If f Is Nothing Then Return Nothing
        Return f.GetValue(owner)
    End Function

    ''' <summary>
    ''' Calls a method of the program's own, as its events or timers do (OnClick, deviceTimer_Tick ...).
    ''' </summary>
    Public Function invoke(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, members).Invoke(target, args)
    End Function

    ''' <summary>
    ''' The shown button of a window (or of a panel in it) with the caption text; Nothing where there is none.
    ''' </summary>
    Public Function findButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            Dim b As Button = TryCast(c, Button)
            If b IsNot Nothing AndAlso b.Visible AndAlso b.Text.Replace("&", "").Trim() = text Then Return b
            Dim inner As Button = findButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Sub press(ByVal f As Form, ByVal caption As String)
        Dim b As Button = findButton(f, caption)
        If b Is Nothing Then Throw New InvalidOperationException("No button " & caption & " on " & f.Text)
        b.PerformClick()
    End Sub

    ''' <summary>
    ''' Chooses a file in the open or save file dialog (Mono's own: its folder and name, then Open/Save).
    ''' </summary>
    Public Sub chooseFile(ByVal f As Form, ByVal file As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim dialog As Object = part(f, "owner")
        GetType(FileDialog).GetMethod("SetFileAndDirectory", flags).Invoke(dialog, New Object() {file})
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' A file of the stand-ins in stubs/.
    ''' </summary>
    Public Function stub(ByVal ParamArray names() As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", Path.Combine(names)))
    End Function

    ''' <summary>
    ''' What a stand-in program wrote to its log; it runs on its own, so it is waited for ("" if it never writes).
    ''' </summary>
    Public Function logText(ByVal log As String) As String
        For i As Integer = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log)
            Thread.Sleep(100)
        Next
        Return ""
    End Function

End Module
