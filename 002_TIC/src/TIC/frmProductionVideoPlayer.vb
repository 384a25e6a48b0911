Imports System.IO

Namespace TIC
''' <summary>
''' Chooses the video player program that VideoPlayer.launch starts, or NO_PLAYER for none. The
''' choice is stored when OK is pressed.
''' </summary>
Public Class frmProductionVideoPlayer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmProductionVideoPlayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box starts with the stored choice, which may be NO_PLAYER.
        txtPlayer.Text = VideoPlayer.Player
    End Sub

#Region " Button handlers "

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim openDialog As New OpenFileDialog

        With openDialog
            .Filter = "Programs (*.exe)|*.exe|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Select Video Player"
            ' The dialog opens in the current program's folder only when that file exists;
            ' otherwise it keeps its default folder.
            If File.Exists(txtPlayer.Text) Then
                .InitialDirectory = Path.GetDirectoryName(txtPlayer.Text)
            End If
        End With

        If openDialog.ShowDialog() = DialogResult.OK Then
            txtPlayer.Text = openDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' This only fills the box; nothing is stored until OK.
    ''' </summary>
    Private Sub btnNoPlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoPlayer.Click
        txtPlayer.Text = NO_PLAYER
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The trimmed text decides the choice. Empty or NO_PLAYER stores NO_PLAYER, and an
        ' existing file is stored as typed. Any other text is refused and the form stays open for
        ' correction.
        Dim program As String = txtPlayer.Text.Trim()

        ' An empty choice means no player.
        If program = "" Or program = NO_PLAYER Then
            VideoPlayer.Player = NO_PLAYER
        ElseIf File.Exists(program) Then
            VideoPlayer.Player = program
        Else
            MsgBox("The video player program was not found:" & ControlChars.NewLine & program, MsgBoxStyle.Exclamation, "Video Player")
            Return
        End If
        ' The popup shows the stored value, so an empty entry appears as NO_PLAYER.
        TicMessage.PopupMsgBox("Video Player: " & VideoPlayer.Player, 1000)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is stored here, so VideoPlayer.Player keeps its earlier value even after Browse or
    ''' No Player.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
