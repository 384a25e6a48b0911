Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductionSetupSealedCamera
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnNormalRunning As System.Windows.Forms.Button
    Friend WithEvents btnNormalRunningResult As System.Windows.Forms.Button
    Friend WithEvents btnMode0SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode0SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnMode0Result As System.Windows.Forms.Button
    Friend WithEvents btnMode1Result As System.Windows.Forms.Button
    Friend WithEvents btnMode1Test As System.Windows.Forms.Button
    Friend WithEvents btnMode1SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode2Result As System.Windows.Forms.Button
    Friend WithEvents btnMode2Test As System.Windows.Forms.Button
    Friend WithEvents btnMode2SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode2SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnMode0Test As System.Windows.Forms.Button
    Friend WithEvents btnMode1SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpMode0 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMode2 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionSetupSealedCamera))
        Me.btnNormalRunning = New System.Windows.Forms.Button
        Me.btnNormalRunningResult = New System.Windows.Forms.Button
        Me.grpMode0 = New System.Windows.Forms.GroupBox
        Me.btnMode0Result = New System.Windows.Forms.Button
        Me.btnMode0Test = New System.Windows.Forms.Button
        Me.btnMode0SensorSetupResult = New System.Windows.Forms.Button
        Me.btnMode0SensorSetup = New System.Windows.Forms.Button
        Me.grpMode1 = New System.Windows.Forms.GroupBox
        Me.btnMode1Result = New System.Windows.Forms.Button
        Me.btnMode1Test = New System.Windows.Forms.Button
        Me.btnMode1SensorSetupResult = New System.Windows.Forms.Button
        Me.btnMode1SensorSetup = New System.Windows.Forms.Button
        Me.grpMode2 = New System.Windows.Forms.GroupBox
        Me.btnMode2Result = New System.Windows.Forms.Button
        Me.btnMode2Test = New System.Windows.Forms.Button
        Me.btnMode2SensorSetupResult = New System.Windows.Forms.Button
        Me.btnMode2SensorSetup = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.grpMode0.SuspendLayout()
        Me.grpMode1.SuspendLayout()
        Me.grpMode2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNormalRunning
        '
        Me.btnNormalRunning.BackColor = System.Drawing.SystemColors.Control
        Me.btnNormalRunning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNormalRunning.Enabled = False
        Me.btnNormalRunning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormalRunning.Location = New System.Drawing.Point(520, 24)
        Me.btnNormalRunning.Name = "btnNormalRunning"
        Me.btnNormalRunning.Size = New System.Drawing.Size(72, 48)
        Me.btnNormalRunning.TabIndex = 3
        Me.btnNormalRunning.Text = "Normal Running"
        '
        'btnNormalRunningResult
        '
        Me.btnNormalRunningResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnNormalRunningResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormalRunningResult.Location = New System.Drawing.Point(520, 80)
        Me.btnNormalRunningResult.Name = "btnNormalRunningResult"
        Me.btnNormalRunningResult.Size = New System.Drawing.Size(72, 48)
        Me.btnNormalRunningResult.TabIndex = 8
        Me.btnNormalRunningResult.Visible = False
        '
        'grpMode0
        '
        Me.grpMode0.Controls.Add(Me.btnMode0Result)
        Me.grpMode0.Controls.Add(Me.btnMode0Test)
        Me.grpMode0.Controls.Add(Me.btnMode0SensorSetupResult)
        Me.grpMode0.Controls.Add(Me.btnMode0SensorSetup)
        Me.grpMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode0.Location = New System.Drawing.Point(8, 8)
        Me.grpMode0.Name = "grpMode0"
        Me.grpMode0.Size = New System.Drawing.Size(168, 128)
        Me.grpMode0.TabIndex = 9
        Me.grpMode0.TabStop = False
        Me.grpMode0.Text = "Mode 0"
        '
        'btnMode0Result
        '
        Me.btnMode0Result.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode0Result.Name = "btnMode0Result"
        Me.btnMode0Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0Result.TabIndex = 9
        Me.btnMode0Result.Visible = False
        '
        'btnMode0Test
        '
        Me.btnMode0Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0Test.Enabled = False
        Me.btnMode0Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode0Test.Name = "btnMode0Test"
        Me.btnMode0Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0Test.TabIndex = 8
        Me.btnMode0Test.Text = "Mode Calibration"
        '
        'btnMode0SensorSetupResult
        '
        Me.btnMode0SensorSetupResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode0SensorSetupResult.Name = "btnMode0SensorSetupResult"
        Me.btnMode0SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetupResult.TabIndex = 7
        Me.btnMode0SensorSetupResult.Visible = False
        '
        'btnMode0SensorSetup
        '
        Me.btnMode0SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode0SensorSetup.Name = "btnMode0SensorSetup"
        Me.btnMode0SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetup.TabIndex = 6
        Me.btnMode0SensorSetup.Text = "Sensor Setup"
        '
        'grpMode1
        '
        Me.grpMode1.Controls.Add(Me.btnMode1Result)
        Me.grpMode1.Controls.Add(Me.btnMode1Test)
        Me.grpMode1.Controls.Add(Me.btnMode1SensorSetupResult)
        Me.grpMode1.Controls.Add(Me.btnMode1SensorSetup)
        Me.grpMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode1.Location = New System.Drawing.Point(176, 8)
        Me.grpMode1.Name = "grpMode1"
        Me.grpMode1.Size = New System.Drawing.Size(168, 128)
        Me.grpMode1.TabIndex = 10
        Me.grpMode1.TabStop = False
        Me.grpMode1.Text = "Mode 1"
        '
        'btnMode1Result
        '
        Me.btnMode1Result.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode1Result.Name = "btnMode1Result"
        Me.btnMode1Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1Result.TabIndex = 9
        Me.btnMode1Result.Visible = False
        '
        'btnMode1Test
        '
        Me.btnMode1Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode1Test.Enabled = False
        Me.btnMode1Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode1Test.Name = "btnMode1Test"
        Me.btnMode1Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1Test.TabIndex = 8
        Me.btnMode1Test.Text = "Mode Calibration"
        '
        'btnMode1SensorSetupResult
        '
        Me.btnMode1SensorSetupResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode1SensorSetupResult.Name = "btnMode1SensorSetupResult"
        Me.btnMode1SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1SensorSetupResult.TabIndex = 7
        Me.btnMode1SensorSetupResult.Visible = False
        '
        'btnMode1SensorSetup
        '
        Me.btnMode1SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode1SensorSetup.Enabled = False
        Me.btnMode1SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode1SensorSetup.Name = "btnMode1SensorSetup"
        Me.btnMode1SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1SensorSetup.TabIndex = 6
        Me.btnMode1SensorSetup.Text = "Sensor Setup"
        '
        'grpMode2
        '
        Me.grpMode2.Controls.Add(Me.btnMode2Result)
        Me.grpMode2.Controls.Add(Me.btnMode2Test)
        Me.grpMode2.Controls.Add(Me.btnMode2SensorSetupResult)
        Me.grpMode2.Controls.Add(Me.btnMode2SensorSetup)
        Me.grpMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode2.Location = New System.Drawing.Point(344, 8)
        Me.grpMode2.Name = "grpMode2"
        Me.grpMode2.Size = New System.Drawing.Size(168, 128)
        Me.grpMode2.TabIndex = 11
        Me.grpMode2.TabStop = False
        Me.grpMode2.Text = "Mode 2"
        '
        'btnMode2Result
        '
        Me.btnMode2Result.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode2Result.Name = "btnMode2Result"
        Me.btnMode2Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2Result.TabIndex = 9
        Me.btnMode2Result.Visible = False
        '
        'btnMode2Test
        '
        Me.btnMode2Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode2Test.Enabled = False
        Me.btnMode2Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode2Test.Name = "btnMode2Test"
        Me.btnMode2Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2Test.TabIndex = 8
        Me.btnMode2Test.Text = "Mode Calibration"
        '
        'btnMode2SensorSetupResult
        '
        Me.btnMode2SensorSetupResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode2SensorSetupResult.Name = "btnMode2SensorSetupResult"
        Me.btnMode2SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2SensorSetupResult.TabIndex = 7
        Me.btnMode2SensorSetupResult.Visible = False
        '
        'btnMode2SensorSetup
        '
        Me.btnMode2SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode2SensorSetup.Enabled = False
        Me.btnMode2SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode2SensorSetup.Name = "btnMode2SensorSetup"
        Me.btnMode2SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2SensorSetup.TabIndex = 6
        Me.btnMode2SensorSetup.Text = "Sensor Setup"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 144)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(584, 24)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "EXIT"
        '
        'frmProductionSetupSealedCamera
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(602, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grpMode2)
        Me.Controls.Add(Me.grpMode1)
        Me.Controls.Add(Me.grpMode0)
        Me.Controls.Add(Me.btnNormalRunning)
        Me.Controls.Add(Me.btnNormalRunningResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProductionSetupSealedCamera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "'ctv"
        Me.Text = "Camera Final Setup"
        Me.grpMode0.ResumeLayout(False)
        Me.grpMode1.ResumeLayout(False)
        Me.grpMode2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
