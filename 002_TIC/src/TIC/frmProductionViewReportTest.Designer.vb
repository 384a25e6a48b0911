Namespace TIC
Partial Class frmProductionViewReportTest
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
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents btnViewReport As TicControlLibrary.TicButton
    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents btnFail As TicControlLibrary.TicButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblReport = New System.Windows.Forms.Label
        Me.btnViewReport = New TicControlLibrary.TicButton
        Me.btnPass = New TicControlLibrary.TicButton
        Me.btnFail = New TicControlLibrary.TicButton
        Me.SuspendLayout()
        '
        'lblReport
        '
        Me.lblReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport.Location = New System.Drawing.Point(8, 8)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(264, 48)
        Me.lblReport.TabIndex = 0
        Me.lblReport.Text = "View the camera's status report and check its values, then give the verdict."
        '
        'btnViewReport
        '
        Me.btnViewReport.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnViewReport.BalloonContent = Nothing
        Me.btnViewReport.BalloonTitle = Nothing
        Me.btnViewReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewReport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnViewReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewReport.Location = New System.Drawing.Point(8, 64)
        Me.btnViewReport.Name = "btnViewReport"
        Me.btnViewReport.Size = New System.Drawing.Size(264, 32)
        Me.btnViewReport.TabIndex = 1
        Me.btnViewReport.Text = "View Status Report"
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
        Me.btnPass.Location = New System.Drawing.Point(8, 104)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(128, 48)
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
        Me.btnFail.Location = New System.Drawing.Point(144, 104)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(128, 48)
        Me.btnFail.TabIndex = 3
        Me.btnFail.Text = "FAIL"
        '
        'frmProductionViewReportTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(280, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblReport)
        Me.Controls.Add(Me.btnViewReport)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.btnFail)
        Me.Name = "frmProductionViewReportTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Report"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
