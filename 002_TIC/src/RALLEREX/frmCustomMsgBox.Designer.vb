Namespace RALLEREX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCustomMsgBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents picMsgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numCameraPowerUpWait As TicControlLibrary.NoCtxMnuUpDown
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents lblSecsMsg As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnYes = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.picMsgIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.numCameraPowerUpWait = New TicControlLibrary.NoCtxMnuUpDown
        Me.lblWait = New System.Windows.Forms.Label
        Me.lblSecsMsg = New System.Windows.Forms.Label
        CType(Me.numCameraPowerUpWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(24, 56)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(72, 24)
        Me.btnYes.TabIndex = 2
        Me.btnYes.Text = "Yes"
        '
        'btnNo
        '
        Me.btnNo.Location = New System.Drawing.Point(104, 56)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(80, 24)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "No"
        '
        'picMsgIcon
        '
        Me.picMsgIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMsgIcon.Location = New System.Drawing.Point(24, 8)
        Me.picMsgIcon.Name = "picMsgIcon"
        Me.picMsgIcon.Size = New System.Drawing.Size(40, 40)
        Me.picMsgIcon.TabIndex = 67
        Me.picMsgIcon.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(80, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Reset Micro?"
        '
        'numCameraPowerUpWait
        '
        Me.numCameraPowerUpWait.BackColor = System.Drawing.Color.PaleTurquoise
        Me.numCameraPowerUpWait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.numCameraPowerUpWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.numCameraPowerUpWait.Location = New System.Drawing.Point(40, 96)
        Me.numCameraPowerUpWait.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numCameraPowerUpWait.Name = "numCameraPowerUpWait"
        Me.numCameraPowerUpWait.Size = New System.Drawing.Size(32, 20)
        Me.numCameraPowerUpWait.TabIndex = 68
        Me.numCameraPowerUpWait.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.numCameraPowerUpWait.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblWait
        '
        Me.lblWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.Location = New System.Drawing.Point(8, 96)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(32, 16)
        Me.lblWait.TabIndex = 69
        Me.lblWait.Text = "Wait"
        '
        'lblSecsMsg
        '
        Me.lblSecsMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecsMsg.Location = New System.Drawing.Point(72, 96)
        Me.lblSecsMsg.Name = "lblSecsMsg"
        Me.lblSecsMsg.Size = New System.Drawing.Size(128, 16)
        Me.lblSecsMsg.TabIndex = 70
        Me.lblSecsMsg.Text = "Sec Camera Power-up"
        '
        'frmCustomMsgBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(202, 119)
        Me.Controls.Add(Me.lblSecsMsg)
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.numCameraPowerUpWait)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picMsgIcon)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Are you sure?"
        CType(Me.numCameraPowerUpWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
