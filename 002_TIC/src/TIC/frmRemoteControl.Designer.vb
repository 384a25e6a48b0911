Namespace TIC
Partial Public Class frmRemoteControl
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents panelZoom As System.Windows.Forms.Panel
    Friend WithEvents panelCaptureImage As System.Windows.Forms.Panel
    Friend WithEvents timer As System.Windows.Forms.Timer
    Friend WithEvents picBox As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents panelVideo As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chShowImage As System.Windows.Forms.CheckBox
    Friend WithEvents lblRemoteCamera As System.Windows.Forms.Label
    Friend WithEvents lblCaptureImg As System.Windows.Forms.Label
    Friend WithEvents lblZoomImg As System.Windows.Forms.Label
    Friend WithEvents lblVideo As System.Windows.Forms.Label
    Friend WithEvents panelRemoteBtnSplitter As System.Windows.Forms.Panel
    Friend WithEvents lblZoomState As System.Windows.Forms.Label
    Friend WithEvents lblImageInfo As System.Windows.Forms.Label
    Friend WithEvents lblReportStreamingState As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRemoteControl))
        Me.panelZoom = New System.Windows.Forms.Panel
        Me.panelCaptureImage = New System.Windows.Forms.Panel
        Me.chShowImage = New System.Windows.Forms.CheckBox
        Me.lblRemoteCamera = New System.Windows.Forms.Label
        Me.picClose = New System.Windows.Forms.PictureBox
        Me.picBox = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCaptureImg = New System.Windows.Forms.Label
        Me.lblZoomImg = New System.Windows.Forms.Label
        Me.timer = New System.Windows.Forms.Timer(Me.components)
        Me.panelVideo = New System.Windows.Forms.Panel
        Me.panelRemoteBtnSplitter = New System.Windows.Forms.Panel
        Me.lblVideo = New System.Windows.Forms.Label
        Me.lblZoomState = New System.Windows.Forms.Label
        Me.lblImageInfo = New System.Windows.Forms.Label
        Me.lblReportStreamingState = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'panelZoom
        '
        Me.panelZoom.BackColor = System.Drawing.Color.Transparent
        Me.panelZoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panelZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelZoom.Location = New System.Drawing.Point(365, 350)
        Me.panelZoom.Name = "panelZoom"
        Me.panelZoom.Size = New System.Drawing.Size(20, 46)
        Me.panelZoom.TabIndex = 6
        '
        'panelCaptureImage
        '
        Me.panelCaptureImage.BackColor = System.Drawing.Color.Transparent
        Me.panelCaptureImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panelCaptureImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelCaptureImage.Location = New System.Drawing.Point(192, 350)
        Me.panelCaptureImage.Name = "panelCaptureImage"
        Me.panelCaptureImage.Size = New System.Drawing.Size(45, 46)
        Me.panelCaptureImage.TabIndex = 3
        '
        'chShowImage
        '
        Me.chShowImage.BackColor = System.Drawing.Color.Transparent
        Me.chShowImage.Checked = True
        Me.chShowImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chShowImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chShowImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chShowImage.ForeColor = System.Drawing.Color.White
        Me.chShowImage.Location = New System.Drawing.Point(216, 48)
        Me.chShowImage.Name = "chShowImage"
        Me.chShowImage.Size = New System.Drawing.Size(200, 24)
        Me.chShowImage.TabIndex = 1
        Me.chShowImage.Text = "Show Image after Capture"
        '
        'lblRemoteCamera
        '
        Me.lblRemoteCamera.BackColor = System.Drawing.Color.Transparent
        Me.lblRemoteCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoteCamera.ForeColor = System.Drawing.Color.White
        Me.lblRemoteCamera.Location = New System.Drawing.Point(200, 24)
        Me.lblRemoteCamera.Name = "lblRemoteCamera"
        Me.lblRemoteCamera.Size = New System.Drawing.Size(192, 16)
        Me.lblRemoteCamera.TabIndex = 0
        Me.lblRemoteCamera.Text = "Remote Camera"
        Me.lblRemoteCamera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(424, 24)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 16)
        Me.picClose.TabIndex = 16
        Me.picClose.TabStop = False
        '
        'picBox
        '
        Me.picBox.BackColor = System.Drawing.Color.Transparent
        Me.picBox.Location = New System.Drawing.Point(172, 82)
        Me.picBox.Name = "picBox"
        Me.picBox.Size = New System.Drawing.Size(256, 192)
        Me.picBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBox.TabIndex = 15
        Me.picBox.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.No
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(278, 350)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(45, 46)
        Me.Panel1.TabIndex = 5
        '
        'lblCaptureImg
        '
        Me.lblCaptureImg.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptureImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptureImg.ForeColor = System.Drawing.Color.White
        Me.lblCaptureImg.Location = New System.Drawing.Point(168, 312)
        Me.lblCaptureImg.Name = "lblCaptureImg"
        Me.lblCaptureImg.Size = New System.Drawing.Size(96, 16)
        Me.lblCaptureImg.TabIndex = 2
        Me.lblCaptureImg.Text = "Capture"
        Me.lblCaptureImg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZoomImg
        '
        Me.lblZoomImg.BackColor = System.Drawing.Color.Transparent
        Me.lblZoomImg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoomImg.ForeColor = System.Drawing.Color.White
        Me.lblZoomImg.Location = New System.Drawing.Point(344, 312)
        Me.lblZoomImg.Name = "lblZoomImg"
        Me.lblZoomImg.Size = New System.Drawing.Size(40, 16)
        Me.lblZoomImg.TabIndex = 6
        Me.lblZoomImg.Text = "Zoom"
        Me.lblZoomImg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timer
        '
        Me.timer.Interval = 1000
        '
        'panelVideo
        '
        Me.panelVideo.BackColor = System.Drawing.Color.Transparent
        Me.panelVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panelVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelVideo.Location = New System.Drawing.Point(389, 350)
        Me.panelVideo.Name = "panelVideo"
        Me.panelVideo.Size = New System.Drawing.Size(20, 46)
        Me.panelVideo.TabIndex = 17
        '
        'panelRemoteBtnSplitter
        '
        Me.panelRemoteBtnSplitter.BackColor = System.Drawing.Color.Black
        Me.panelRemoteBtnSplitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.panelRemoteBtnSplitter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelRemoteBtnSplitter.Location = New System.Drawing.Point(385, 350)
        Me.panelRemoteBtnSplitter.Name = "panelRemoteBtnSplitter"
        Me.panelRemoteBtnSplitter.Size = New System.Drawing.Size(4, 44)
        Me.panelRemoteBtnSplitter.TabIndex = 18
        '
        'lblVideo
        '
        Me.lblVideo.BackColor = System.Drawing.Color.Transparent
        Me.lblVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVideo.ForeColor = System.Drawing.Color.White
        Me.lblVideo.Location = New System.Drawing.Point(392, 312)
        Me.lblVideo.Name = "lblVideo"
        Me.lblVideo.Size = New System.Drawing.Size(40, 16)
        Me.lblVideo.TabIndex = 19
        Me.lblVideo.Text = "Video"
        Me.lblVideo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZoomState
        '
        Me.lblZoomState.BackColor = System.Drawing.Color.Transparent
        Me.lblZoomState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoomState.ForeColor = System.Drawing.Color.White
        Me.lblZoomState.Location = New System.Drawing.Point(360, 336)
        Me.lblZoomState.Name = "lblZoomState"
        Me.lblZoomState.Size = New System.Drawing.Size(24, 16)
        Me.lblZoomState.TabIndex = 20
        Me.lblZoomState.Tag = ""
        Me.lblZoomState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblImageInfo
        '
        Me.lblImageInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblImageInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImageInfo.ForeColor = System.Drawing.Color.White
        Me.lblImageInfo.Location = New System.Drawing.Point(192, 336)
        Me.lblImageInfo.Name = "lblImageInfo"
        Me.lblImageInfo.Size = New System.Drawing.Size(56, 16)
        Me.lblImageInfo.TabIndex = 21
        Me.lblImageInfo.Tag = ""
        Me.lblImageInfo.Text = "100/100"
        Me.lblImageInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReportStreamingState
        '
        Me.lblReportStreamingState.BackColor = System.Drawing.Color.Transparent
        Me.lblReportStreamingState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportStreamingState.ForeColor = System.Drawing.Color.White
        Me.lblReportStreamingState.Location = New System.Drawing.Point(400, 336)
        Me.lblReportStreamingState.Name = "lblReportStreamingState"
        Me.lblReportStreamingState.Size = New System.Drawing.Size(24, 16)
        Me.lblReportStreamingState.TabIndex = 22
        Me.lblReportStreamingState.Tag = ""
        Me.lblReportStreamingState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRemoteControl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(592, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblReportStreamingState)
        Me.Controls.Add(Me.lblImageInfo)
        Me.Controls.Add(Me.lblZoomState)
        Me.Controls.Add(Me.lblVideo)
        Me.Controls.Add(Me.panelRemoteBtnSplitter)
        Me.Controls.Add(Me.panelVideo)
        Me.Controls.Add(Me.panelCaptureImage)
        Me.Controls.Add(Me.chShowImage)
        Me.Controls.Add(Me.lblRemoteCamera)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.panelZoom)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblCaptureImg)
        Me.Controls.Add(Me.lblZoomImg)
        Me.Controls.Add(Me.picBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRemoteControl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
