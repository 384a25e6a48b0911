Namespace TIC
Partial Class frmProductionSetHistogramTest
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
    Friend WithEvents lblHistogram As System.Windows.Forms.Label
    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents btnFail As TicControlLibrary.TicButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblHistogram = New System.Windows.Forms.Label
        Me.btnPass = New TicControlLibrary.TicButton
        Me.btnFail = New TicControlLibrary.TicButton
        Me.SuspendLayout()
        '
        'lblHistogram
        '
        Me.lblHistogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistogram.Location = New System.Drawing.Point(8, 8)
        Me.lblHistogram.Name = "lblHistogram"
        Me.lblHistogram.Size = New System.Drawing.Size(264, 64)
        Me.lblHistogram.TabIndex = 0
        Me.lblHistogram.Text = "The camera shows the histogram of this mode. Check it on the camera's display, then give the verdict: is the sensor set up correctly?"
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPass.BalloonContent = Nothing
        Me.btnPass.BalloonTitle = Nothing
        Me.btnPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(8, 80)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(128, 48)
        Me.btnPass.TabIndex = 1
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
        Me.btnFail.Location = New System.Drawing.Point(144, 80)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(128, 48)
        Me.btnFail.TabIndex = 2
        Me.btnFail.Text = "FAIL"
        '
        'frmProductionSetHistogramTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(280, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHistogram)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.btnFail)
        Me.Name = "frmProductionSetHistogramTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sensor Setup"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
