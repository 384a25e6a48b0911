Namespace TIC
Partial Class frmSelectShutterMotor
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
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnShutterMotorPiezo As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnShutterMotorSolenoid As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.radbtnShutterMotorPiezo = New System.Windows.Forms.RadioButton()
        Me.radbtnShutterMotorSolenoid = New System.Windows.Forms.RadioButton()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.radbtnShutterMotorPiezo)
        Me.GroupBox13.Controls.Add(Me.radbtnShutterMotorSolenoid)
        Me.GroupBox13.Controls.Add(Me.btnSave)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(136, 216)
        Me.GroupBox13.TabIndex = 67
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Shutter Motor"
        '
        'radbtnShutterMotorPiezo
        '
        Me.radbtnShutterMotorPiezo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnShutterMotorPiezo.Location = New System.Drawing.Point(24, 48)
        Me.radbtnShutterMotorPiezo.Name = "radbtnShutterMotorPiezo"
        Me.radbtnShutterMotorPiezo.Size = New System.Drawing.Size(64, 24)
        Me.radbtnShutterMotorPiezo.TabIndex = 70
        Me.radbtnShutterMotorPiezo.Text = "Piezo"
        '
        'radbtnShutterMotorSolenoid
        '
        Me.radbtnShutterMotorSolenoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnShutterMotorSolenoid.Location = New System.Drawing.Point(24, 24)
        Me.radbtnShutterMotorSolenoid.Name = "radbtnShutterMotorSolenoid"
        Me.radbtnShutterMotorSolenoid.Size = New System.Drawing.Size(80, 24)
        Me.radbtnShutterMotorSolenoid.TabIndex = 69
        Me.radbtnShutterMotorSolenoid.Text = "Solenoid"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(8, 80)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 120)
        Me.btnSave.TabIndex = 67
        Me.btnSave.Text = "Apply to camera"
        '
        'frmSelectShutterMotor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(152, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSelectShutterMotor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button

End Class
End Namespace
