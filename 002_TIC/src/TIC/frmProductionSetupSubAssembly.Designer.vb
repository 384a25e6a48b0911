Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductionSetupSubAssembly
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnResetRunTime As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionSetupSubAssembly))
        Me.btnResetRunTime = New System.Windows.Forms.Button
        Me.btnViewReport = New System.Windows.Forms.Button
        Me.btnSetStartingValues = New System.Windows.Forms.Button
        Me.btnUSBTest = New System.Windows.Forms.Button
        Me.btnUSBsetupResult = New System.Windows.Forms.Button
        Me.btnResetCntrResult = New System.Windows.Forms.Button
        Me.btnStartingValuesResult = New System.Windows.Forms.Button
        Me.btnViewReportResult = New System.Windows.Forms.Button
        Me.btnStreamVideoResult = New System.Windows.Forms.Button
        Me.btnStreamVideo = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnFocusCameraResult = New System.Windows.Forms.Button
        Me.btnFocusCamera = New System.Windows.Forms.Button
        Me.btnStreamingOn = New System.Windows.Forms.Button
        Me.btnStreamingOff = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnMode0SensorSetupResult = New System.Windows.Forms.Button
        Me.btnMode0Result = New System.Windows.Forms.Button
        Me.btnMode0Test = New System.Windows.Forms.Button
        Me.btnMode0SensorSetup = New System.Windows.Forms.Button
        Me.btnSelectShutterMotorResult = New System.Windows.Forms.Button
        Me.btnSelectShutterMotor = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnMode0SensorPretestResult = New System.Windows.Forms.Button
        Me.btnMode0ResultSensorPretest = New System.Windows.Forms.Button
        Me.btnMode0TestSenorPretest = New System.Windows.Forms.Button
        Me.btnMode0SenorPretest = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnResetRunTime
        '
        Me.btnResetRunTime.BackColor = System.Drawing.SystemColors.Control
        Me.btnResetRunTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetRunTime.Enabled = False
        Me.btnResetRunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetRunTime.Location = New System.Drawing.Point(264, 48)
        Me.btnResetRunTime.Name = "btnResetRunTime"
        Me.btnResetRunTime.Size = New System.Drawing.Size(72, 48)
        Me.btnResetRunTime.TabIndex = 2
        Me.btnResetRunTime.Text = "RESET Run Time Counter"
        '
        'btnViewReport
        '
        Me.btnViewReport.BackColor = System.Drawing.SystemColors.Control
        Me.btnViewReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewReport.Enabled = False
        Me.btnViewReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewReport.Location = New System.Drawing.Point(344, 48)
        Me.btnViewReport.Name = "btnViewReport"
        Me.btnViewReport.Size = New System.Drawing.Size(72, 48)
        Me.btnViewReport.TabIndex = 3
        Me.btnViewReport.Text = "View Report"
        '
        'btnSetStartingValues
        '
        Me.btnSetStartingValues.BackColor = System.Drawing.SystemColors.Control
        Me.btnSetStartingValues.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetStartingValues.Enabled = False
        Me.btnSetStartingValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetStartingValues.Location = New System.Drawing.Point(184, 48)
        Me.btnSetStartingValues.Name = "btnSetStartingValues"
        Me.btnSetStartingValues.Size = New System.Drawing.Size(72, 48)
        Me.btnSetStartingValues.TabIndex = 1
        Me.btnSetStartingValues.Text = "Set Starting Values"
        '
        'btnUSBTest
        '
        Me.btnUSBTest.BackColor = System.Drawing.SystemColors.Control
        Me.btnUSBTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUSBTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUSBTest.Location = New System.Drawing.Point(8, 48)
        Me.btnUSBTest.Name = "btnUSBTest"
        Me.btnUSBTest.Size = New System.Drawing.Size(72, 48)
        Me.btnUSBTest.TabIndex = 0
        Me.btnUSBTest.Text = "USB Setup"
        '
        'btnUSBsetupResult
        '
        Me.btnUSBsetupResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnUSBsetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUSBsetupResult.Location = New System.Drawing.Point(8, 104)
        Me.btnUSBsetupResult.Name = "btnUSBsetupResult"
        Me.btnUSBsetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnUSBsetupResult.TabIndex = 10
        Me.btnUSBsetupResult.Visible = False
        '
        'btnResetCntrResult
        '
        Me.btnResetCntrResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnResetCntrResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetCntrResult.Location = New System.Drawing.Point(264, 104)
        Me.btnResetCntrResult.Name = "btnResetCntrResult"
        Me.btnResetCntrResult.Size = New System.Drawing.Size(72, 48)
        Me.btnResetCntrResult.TabIndex = 9
        Me.btnResetCntrResult.Visible = False
        '
        'btnStartingValuesResult
        '
        Me.btnStartingValuesResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnStartingValuesResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartingValuesResult.Location = New System.Drawing.Point(184, 104)
        Me.btnStartingValuesResult.Name = "btnStartingValuesResult"
        Me.btnStartingValuesResult.Size = New System.Drawing.Size(72, 48)
        Me.btnStartingValuesResult.TabIndex = 11
        Me.btnStartingValuesResult.Visible = False
        '
        'btnViewReportResult
        '
        Me.btnViewReportResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnViewReportResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewReportResult.Location = New System.Drawing.Point(344, 104)
        Me.btnViewReportResult.Name = "btnViewReportResult"
        Me.btnViewReportResult.Size = New System.Drawing.Size(72, 48)
        Me.btnViewReportResult.TabIndex = 12
        Me.btnViewReportResult.Visible = False
        '
        'btnStreamVideoResult
        '
        Me.btnStreamVideoResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnStreamVideoResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamVideoResult.Location = New System.Drawing.Point(424, 104)
        Me.btnStreamVideoResult.Name = "btnStreamVideoResult"
        Me.btnStreamVideoResult.Size = New System.Drawing.Size(72, 48)
        Me.btnStreamVideoResult.TabIndex = 14
        Me.btnStreamVideoResult.Visible = False
        '
        'btnStreamVideo
        '
        Me.btnStreamVideo.BackColor = System.Drawing.SystemColors.Control
        Me.btnStreamVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStreamVideo.Enabled = False
        Me.btnStreamVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamVideo.Location = New System.Drawing.Point(424, 48)
        Me.btnStreamVideo.Name = "btnStreamVideo"
        Me.btnStreamVideo.Size = New System.Drawing.Size(72, 48)
        Me.btnStreamVideo.TabIndex = 4
        Me.btnStreamVideo.Text = "Streaming Video"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 176)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(928, 24)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "EXIT"
        '
        'btnFocusCameraResult
        '
        Me.btnFocusCameraResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnFocusCameraResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFocusCameraResult.Location = New System.Drawing.Point(680, 104)
        Me.btnFocusCameraResult.Name = "btnFocusCameraResult"
        Me.btnFocusCameraResult.Size = New System.Drawing.Size(72, 48)
        Me.btnFocusCameraResult.TabIndex = 17
        Me.btnFocusCameraResult.Visible = False
        '
        'btnFocusCamera
        '
        Me.btnFocusCamera.BackColor = System.Drawing.SystemColors.Control
        Me.btnFocusCamera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFocusCamera.Enabled = False
        Me.btnFocusCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFocusCamera.Location = New System.Drawing.Point(680, 48)
        Me.btnFocusCamera.Name = "btnFocusCamera"
        Me.btnFocusCamera.Size = New System.Drawing.Size(72, 48)
        Me.btnFocusCamera.TabIndex = 7
        Me.btnFocusCamera.Text = "Focus Camera"
        '
        'btnStreamingOn
        '
        Me.btnStreamingOn.BackColor = System.Drawing.SystemColors.Control
        Me.btnStreamingOn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStreamingOn.Enabled = False
        Me.btnStreamingOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamingOn.Location = New System.Drawing.Point(184, 0)
        Me.btnStreamingOn.Name = "btnStreamingOn"
        Me.btnStreamingOn.Size = New System.Drawing.Size(136, 32)
        Me.btnStreamingOn.TabIndex = 2
        Me.btnStreamingOn.Text = "Turn Streaming On"
        '
        'btnStreamingOff
        '
        Me.btnStreamingOff.BackColor = System.Drawing.SystemColors.Control
        Me.btnStreamingOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStreamingOff.Enabled = False
        Me.btnStreamingOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamingOff.Location = New System.Drawing.Point(328, 0)
        Me.btnStreamingOff.Name = "btnStreamingOff"
        Me.btnStreamingOff.Size = New System.Drawing.Size(136, 32)
        Me.btnStreamingOff.TabIndex = 2
        Me.btnStreamingOff.Text = "Turn Streaming Off"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnMode0SensorSetupResult)
        Me.GroupBox1.Controls.Add(Me.btnMode0Result)
        Me.GroupBox1.Controls.Add(Me.btnMode0Test)
        Me.GroupBox1.Controls.Add(Me.btnMode0SensorSetup)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(504, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 128)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mode 0"
        '
        'btnMode0SensorSetupResult
        '
        Me.btnMode0SensorSetupResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode0SensorSetupResult.Name = "btnMode0SensorSetupResult"
        Me.btnMode0SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetupResult.TabIndex = 24
        Me.btnMode0SensorSetupResult.Visible = False
        '
        'btnMode0Result
        '
        Me.btnMode0Result.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode0Result.Name = "btnMode0Result"
        Me.btnMode0Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0Result.TabIndex = 23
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
        Me.btnMode0Test.TabIndex = 22
        Me.btnMode0Test.Text = "Mode Calibration"
        '
        'btnMode0SensorSetup
        '
        Me.btnMode0SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0SensorSetup.Enabled = False
        Me.btnMode0SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode0SensorSetup.Name = "btnMode0SensorSetup"
        Me.btnMode0SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetup.TabIndex = 21
        Me.btnMode0SensorSetup.Text = "Sensor Setup "
        '
        'btnSelectShutterMotorResult
        '
        Me.btnSelectShutterMotorResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectShutterMotorResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectShutterMotorResult.Location = New System.Drawing.Point(96, 104)
        Me.btnSelectShutterMotorResult.Name = "btnSelectShutterMotorResult"
        Me.btnSelectShutterMotorResult.Size = New System.Drawing.Size(72, 48)
        Me.btnSelectShutterMotorResult.TabIndex = 23
        Me.btnSelectShutterMotorResult.Visible = False
        '
        'btnSelectShutterMotor
        '
        Me.btnSelectShutterMotor.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelectShutterMotor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectShutterMotor.Enabled = False
        Me.btnSelectShutterMotor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectShutterMotor.Location = New System.Drawing.Point(96, 48)
        Me.btnSelectShutterMotor.Name = "btnSelectShutterMotor"
        Me.btnSelectShutterMotor.Size = New System.Drawing.Size(72, 48)
        Me.btnSelectShutterMotor.TabIndex = 22
        Me.btnSelectShutterMotor.Text = "Select Shutter Motor"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnMode0SensorPretestResult)
        Me.GroupBox2.Controls.Add(Me.btnMode0ResultSensorPretest)
        Me.GroupBox2.Controls.Add(Me.btnMode0TestSenorPretest)
        Me.GroupBox2.Controls.Add(Me.btnMode0SenorPretest)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(768, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 128)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mode 0 - Ulis Senor Pretest"
        '
        'btnMode0SensorPretestResult
        '
        Me.btnMode0SensorPretestResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorPretestResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorPretestResult.ForeColor = System.Drawing.Color.Black
        Me.btnMode0SensorPretestResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode0SensorPretestResult.Name = "btnMode0SensorPretestResult"
        Me.btnMode0SensorPretestResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorPretestResult.TabIndex = 24
        Me.btnMode0SensorPretestResult.Visible = False
        '
        'btnMode0ResultSensorPretest
        '
        Me.btnMode0ResultSensorPretest.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0ResultSensorPretest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0ResultSensorPretest.ForeColor = System.Drawing.Color.Black
        Me.btnMode0ResultSensorPretest.Location = New System.Drawing.Point(88, 72)
        Me.btnMode0ResultSensorPretest.Name = "btnMode0ResultSensorPretest"
        Me.btnMode0ResultSensorPretest.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0ResultSensorPretest.TabIndex = 23
        Me.btnMode0ResultSensorPretest.Visible = False
        '
        'btnMode0TestSenorPretest
        '
        Me.btnMode0TestSenorPretest.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0TestSenorPretest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0TestSenorPretest.Enabled = False
        Me.btnMode0TestSenorPretest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0TestSenorPretest.ForeColor = System.Drawing.Color.Black
        Me.btnMode0TestSenorPretest.Location = New System.Drawing.Point(88, 16)
        Me.btnMode0TestSenorPretest.Name = "btnMode0TestSenorPretest"
        Me.btnMode0TestSenorPretest.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0TestSenorPretest.TabIndex = 22
        Me.btnMode0TestSenorPretest.Text = "Mode Calibration"
        '
        'btnMode0SenorPretest
        '
        Me.btnMode0SenorPretest.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SenorPretest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0SenorPretest.Enabled = False
        Me.btnMode0SenorPretest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SenorPretest.ForeColor = System.Drawing.Color.Black
        Me.btnMode0SenorPretest.Location = New System.Drawing.Point(8, 16)
        Me.btnMode0SenorPretest.Name = "btnMode0SenorPretest"
        Me.btnMode0SenorPretest.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SenorPretest.TabIndex = 21
        Me.btnMode0SenorPretest.Text = "Sensor Setup "
        '
        'frmProductionSetupSubAssembly
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(942, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSelectShutterMotorResult)
        Me.Controls.Add(Me.btnSelectShutterMotor)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnFocusCameraResult)
        Me.Controls.Add(Me.btnFocusCamera)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnStreamVideoResult)
        Me.Controls.Add(Me.btnStreamVideo)
        Me.Controls.Add(Me.btnViewReportResult)
        Me.Controls.Add(Me.btnStartingValuesResult)
        Me.Controls.Add(Me.btnUSBsetupResult)
        Me.Controls.Add(Me.btnResetCntrResult)
        Me.Controls.Add(Me.btnUSBTest)
        Me.Controls.Add(Me.btnSetStartingValues)
        Me.Controls.Add(Me.btnViewReport)
        Me.Controls.Add(Me.btnResetRunTime)
        Me.Controls.Add(Me.btnStreamingOn)
        Me.Controls.Add(Me.btnStreamingOff)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProductionSetupSubAssembly"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "'ctv"
        Me.Text = "Camera First Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnStartingValuesResult As System.Windows.Forms.Button
    Friend WithEvents btnResetCntrResult As System.Windows.Forms.Button
    Friend WithEvents btnUSBsetupResult As System.Windows.Forms.Button
    Friend WithEvents btnUSBTest As System.Windows.Forms.Button
    Friend WithEvents btnViewReportResult As System.Windows.Forms.Button
    Friend WithEvents btnStreamVideoResult As System.Windows.Forms.Button
    Friend WithEvents btnStreamVideo As System.Windows.Forms.Button
    Friend WithEvents btnViewReport As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnFocusCameraResult As System.Windows.Forms.Button
    Friend WithEvents btnFocusCamera As System.Windows.Forms.Button
    Friend WithEvents btnStreamingOn As System.Windows.Forms.Button
    Friend WithEvents btnStreamingOff As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode0SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode0Result As System.Windows.Forms.Button
    Friend WithEvents btnMode0Test As System.Windows.Forms.Button
    Friend WithEvents btnMode0SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnSetStartingValues As System.Windows.Forms.Button
    Friend WithEvents btnSelectShutterMotorResult As System.Windows.Forms.Button
    Friend WithEvents btnSelectShutterMotor As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode0SensorPretestResult As System.Windows.Forms.Button
    Friend WithEvents btnMode0ResultSensorPretest As System.Windows.Forms.Button
    Friend WithEvents btnMode0TestSenorPretest As System.Windows.Forms.Button
    Friend WithEvents btnMode0SenorPretest As System.Windows.Forms.Button
End Class
End Namespace
