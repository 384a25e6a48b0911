' Shows a two-button message dialog with a system icon and records the caption of the button the
' user clicks, for the caller to read after the form closes. Load clears that choice and sets the
' icon. Each button handler stores its caption and then closes the form.
Namespace RALLEREX
Public Class frmCustomMsgBox
    Inherits System.Windows.Forms.Form
    Private m_btnPressed As String
    Private Declare Function ExtractIconEx Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, ByRef phiconLarge As IntPtr, ByRef phiconSmall As IntPtr, ByVal nIcons As Integer) As Integer
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        m_btnPressed = btnYes.Text
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        m_btnPressed = btnNo.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the clicked button's Text, or an empty string if the form closed without a button
    ''' click, because Load resets the field.
    ''' </summary>
    ReadOnly Property btnPressed() As String
        Get
            btnPressed = m_btnPressed
        End Get
    End Property

    Private Sub frmCustomMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim largeIcon As New IntPtr
        Dim smallIcon As New IntPtr

        Dim filename As String = "%SystemRoot%\system32\user32.dll"

        m_btnPressed = ""

        filename = "%SystemRoot%\system32\user32.dll"
        ' Where the system has no shell32.dll or no such icon, the standard warning icon is shown.
        Try
            ' The handles stay zero if this call fails or throws, and that selects the fallback
            ' icon below.
            ExtractIconEx(filename, 1, largeIcon, smallIcon, 1)
        Catch ex As DllNotFoundException
        End Try

        If largeIcon <> IntPtr.Zero Then
            picMsgIcon.Image = System.Drawing.Icon.FromHandle(largeIcon).ToBitmap
            ' Icon.FromHandle does not own the handle and ToBitmap makes a copy, so both icon
            ' handles are freed here.
            DestroyIcon(largeIcon)
            DestroyIcon(smallIcon)
        Else
            picMsgIcon.Image = SystemIcons.Warning.ToBitmap
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_DBLCLKS As Integer = &H8
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams = MyBase.CreateParams
            ' This assignment replaces the base class styles with only these two.
            cp.ClassStyle = CS_DBLCLKS Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Private Sub numCameraPowerUpWait_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numCameraPowerUpWait.KeyPress
        Dim key As Integer = Asc(e.KeyChar)
        ' Lets through only backspace (8) and the ASCII digits 0 to 9 (48 to 57).
        If (key <> 8) AndAlso ((key < 48) Or (key > 57)) Then
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
