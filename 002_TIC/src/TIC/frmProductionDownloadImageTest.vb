Namespace TIC
''' <summary>
''' Download image test: the camera captures a picture, the picture is downloaded and shown here,
''' and the operator gives the verdict on it.
''' </summary>
Public Class frmProductionDownloadImageTest

    Private m_pass As Boolean = False
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Pass "

    ''' <summary>
    ''' True only after PASS on a downloaded picture.
    ''' </summary>
    Public ReadOnly Property Pass() As Boolean
        Get
            Return m_pass
        End Get
    End Property

#End Region

#Region " Capture and download "

    Private Sub frmProductionDownloadImageTest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim info As ArrayList
        Dim checkversion As New checkPICcodeVersion()
        Dim picture As TicImage
        Dim pictureNum As Integer

        Me.Refresh()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' info(0) is the number of stored pictures and info(1) the capacity.
            info = Notify.TicCmdObj.getImageInfo()
            If CInt(info(0)) >= CInt(info(1)) Then
                Cursor.Current = Cursors.Default
                lblInfo.Text = "The camera's picture store is full."
                MsgBox("The camera's picture store is full: clear the images first.", MsgBoxStyle.Exclamation, "Download Image")
                Return
            End If

            lblInfo.Text = "Capturing..."
            lblInfo.Refresh()
            Notify.TicCmdObj.captureImage()
            pictureNum = Notify.TicCmdObj.getnumPics()

            lblInfo.Text = "Downloading picture " & pictureNum & "..."
            lblInfo.Refresh()
            ' Decides whether the switch to the download baud rate waits for the ACK.
            checkversion.checkPICversion()
            GuiFactory.getInstance.getProgressBar.Value = 0
            GuiFactory.getInstance.getProgressBar.Maximum = 38436
            picture = Notify.TicCmdObj.getPicture(pictureNum)
            picImage.Image = picture.ImageforDisplay
            Cursor.Current = Cursors.Default

            lblInfo.Text = "Picture " & pictureNum & " downloaded. Is the picture correct?"
            btnPass.Enabled = True
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            lblInfo.Text = "Download failed."
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region " Button handlers "

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_pass = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_pass = False
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
