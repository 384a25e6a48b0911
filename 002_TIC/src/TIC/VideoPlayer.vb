Imports System.IO

Namespace TIC
''' <summary>
''' Starts the video player program chosen in Production > Change Video Player on the camera's
''' video stream. The choice is kept as a program setting (TIC / Production / VideoPlayer); NO_PLAYER
''' means none is used and the operator watches the camera's own display.
''' </summary>
Public Class VideoPlayer

    Private Const SETTING_APP As String = "TIC"
    Private Const SETTING_SECTION As String = "Production"
    Private Const SETTING_KEY As String = "VideoPlayer"

    ''' <summary>
    ''' The stream address given to the player, from the camera's IP address bytes.
    ''' </summary>
    Private Const STREAM_ADDRESS As String = "rtsp://{0}.{1}.{2}.{3}/"

    ''' <summary>
    ''' The full path of the chosen player program, or NO_PLAYER (also when nothing was chosen yet).
    ''' </summary>
    Public Shared Property Player() As String
        Get
            Return GetSetting(SETTING_APP, SETTING_SECTION, SETTING_KEY, NO_PLAYER)
        End Get
        Set(ByVal value As String)
            SaveSetting(SETTING_APP, SETTING_SECTION, SETTING_KEY, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the camera's IP address and starts the player on its stream. Streaming itself is
    ''' switched on by the caller. Problems are shown as popups; the caller's test goes on.
    ''' </summary>
    Public Sub launch()
        Dim program As String = Player
        Dim dspParams As New DSPParameters
        Dim startInfo As ProcessStartInfo

        If program = NO_PLAYER Then
            TicMessage.PopupMsgBox("No video player chosen: watch the camera's display.", 2000)
            Return
        End If
        If Not File.Exists(program) Then
            TicMessage.PopupErrorMsgBox("Video player not found: " & program, 4000)
            Return
        End If

        Try
            dspParams.refresh()
            startInfo = New ProcessStartInfo(program, String.Format(STREAM_ADDRESS, dspParams.IP_address_byte0_MSB, _
                                             dspParams.IP_address_byte1, dspParams.IP_address_byte2, dspParams.IP_address_byte3_LSB))
            startInfo.UseShellExecute = False
            Process.Start(startInfo)
            TicMessage.PopupMsgBox("Starting Video Player", 1000)
        Catch ex As ValmeRixException
            TicMessage.PopupErrorMsgBox("Failed to read the camera's IP address", 4000)
        Catch ex As System.ComponentModel.Win32Exception
            TicMessage.PopupErrorMsgBox("Failed to start the video player: " & ex.Message, 4000)
        End Try
    End Sub

End Class
End Namespace
