Namespace TIC
Partial Class frmProductionDownloadImageTest
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents btnFail As TicControlLibrary.TicButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnPass = New TicControlLibrary.TicButton
        Me.btnFail = New TicControlLibrary.TicButton
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picImage
        '
        Me.picImage.BackColor = System.Drawing.Color.Black
        Me.picImage.Location = New System.Drawing.Point(8, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(320, 240)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(8, 256)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(320, 32)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "Capturing..."
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPass.BalloonContent = Nothing
        Me.btnPass.BalloonTitle = Nothing
        Me.btnPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPass.Enabled = False
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(8, 296)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(152, 40)
        Me.btnPass.TabIndex = 2
        Me.btnPass.Text = "PASS"
        '
        'btnFail
        '
        Me.btnFail.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFail.BalloonContent = Nothing
        Me.btnFail.BalloonTitle = Nothing
        Me.btnFail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFail.Location = New System.Drawing.Point(176, 296)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(152, 40)
        Me.btnFail.TabIndex = 3
        Me.btnFail.Text = "FAIL"
        '
        'frmProductionDownloadImageTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(336, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.btnFail)
        Me.Name = "frmProductionDownloadImageTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Image Test"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
