Namespace TIC
Partial Public Class frmUserMessageSecondsTimeout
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

    Friend WithEvents timerErase As System.Windows.Forms.Timer
    Friend WithEvents lblSecsCount As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblMsg = New System.Windows.Forms.Label
        Me.lblSecsCount = New System.Windows.Forms.Label
        Me.timerErase = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(8, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(376, 28)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "Please wait for MEMORY to erase ..."
        '
        'lblSecsCount
        '
        Me.lblSecsCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecsCount.ForeColor = System.Drawing.Color.Red
        Me.lblSecsCount.Location = New System.Drawing.Point(384, 8)
        Me.lblSecsCount.Name = "lblSecsCount"
        Me.lblSecsCount.Size = New System.Drawing.Size(88, 28)
        Me.lblSecsCount.TabIndex = 1
        Me.lblSecsCount.Text = "20 Secs"
        '
        'frmUserMessageSecondsTimeout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(474, 34)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSecsCount)
        Me.Controls.Add(Me.lblMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmUserMessageSecondsTimeout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
