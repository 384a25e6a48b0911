Namespace TIC
Partial Class frmProductionVideoPlayer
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
    Friend WithEvents lblPlayer As System.Windows.Forms.Label
    Friend WithEvents txtPlayer As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As TicControlLibrary.TicButton
    Friend WithEvents btnNoPlayer As TicControlLibrary.TicButton
    Friend WithEvents btnOK As TicControlLibrary.TicButton
    Friend WithEvents btnCancel As TicControlLibrary.TicButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblPlayer = New System.Windows.Forms.Label
        Me.txtPlayer = New System.Windows.Forms.TextBox
        Me.btnBrowse = New TicControlLibrary.TicButton
        Me.btnNoPlayer = New TicControlLibrary.TicButton
        Me.btnOK = New TicControlLibrary.TicButton
        Me.btnCancel = New TicControlLibrary.TicButton
        Me.SuspendLayout()
        '
        'lblPlayer
        '
        Me.lblPlayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayer.Location = New System.Drawing.Point(8, 8)
        Me.lblPlayer.Name = "lblPlayer"
        Me.lblPlayer.Size = New System.Drawing.Size(400, 20)
        Me.lblPlayer.TabIndex = 0
        Me.lblPlayer.Text = "Video player program:"
        '
        'txtPlayer
        '
        Me.txtPlayer.Location = New System.Drawing.Point(8, 32)
        Me.txtPlayer.Name = "txtPlayer"
        Me.txtPlayer.Size = New System.Drawing.Size(400, 20)
        Me.txtPlayer.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnBrowse.BalloonContent = Nothing
        Me.btnBrowse.BalloonTitle = Nothing
        Me.btnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(8, 64)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(96, 32)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse..."
        '
        'btnNoPlayer
        '
        Me.btnNoPlayer.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNoPlayer.BalloonContent = Nothing
        Me.btnNoPlayer.BalloonTitle = Nothing
        Me.btnNoPlayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoPlayer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNoPlayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoPlayer.Location = New System.Drawing.Point(112, 64)
        Me.btnNoPlayer.Name = "btnNoPlayer"
        Me.btnNoPlayer.Size = New System.Drawing.Size(96, 32)
        Me.btnNoPlayer.TabIndex = 3
        Me.btnNoPlayer.Text = "No Player"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.BalloonContent = Nothing
        Me.btnOK.BalloonTitle = Nothing
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(216, 64)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 32)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCancel.BalloonContent = Nothing
        Me.btnCancel.BalloonTitle = Nothing
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(312, 64)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmProductionVideoPlayer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(416, 104)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPlayer)
        Me.Controls.Add(Me.txtPlayer)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnNoPlayer)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmProductionVideoPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Video Player"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
