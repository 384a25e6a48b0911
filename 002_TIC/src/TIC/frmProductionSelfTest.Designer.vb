Option Strict Off
Option Explicit On 
Namespace TIC

Partial Class frmProductionSelfTest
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
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents txtErrorStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents grpCurrentTemps As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSinkTemp As System.Windows.Forms.Label
    Friend WithEvents lblLensTemp As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblSpotTemp As System.Windows.Forms.Label
    Friend WithEvents lblSensorTemp As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblAmbTemp As System.Windows.Forms.Label
    Friend WithEvents RichTxt As System.Windows.Forms.RichTextBox
    Friend WithEvents lblHumidityTemp As System.Windows.Forms.Label
    Friend WithEvents btnHumidityResult As System.Windows.Forms.Button
    Friend WithEvents btnSpotResult As System.Windows.Forms.Button
    Friend WithEvents btnHeatsinkResult As System.Windows.Forms.Button
    Friend WithEvents btnLensResult As System.Windows.Forms.Button
    Friend WithEvents btnSensorResult As System.Windows.Forms.Button
    Friend WithEvents btnAmbientResult As System.Windows.Forms.Button
    Friend WithEvents btnSystemStatusResult As System.Windows.Forms.Button
    Friend WithEvents btnClose As TicControlLibrary.TicButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblHumidityLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblSpotLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblHeatsinkLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblLensLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblSensorLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblAmbientLowerRange As System.Windows.Forms.Label
    Friend WithEvents lblHumidityUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblHeatsinkUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblLensUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblSensorUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblAmbientUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblSpotUpperRange As System.Windows.Forms.Label
    Friend WithEvents lblAmbientTemperature As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode2SceneCheckResult As System.Windows.Forms.Button
    Friend WithEvents btnMode1SceneCheckResult As System.Windows.Forms.Button
    Friend WithEvents btnMode0SceneCheckResult As System.Windows.Forms.Button
    Friend WithEvents lblMode2SceneCheck As System.Windows.Forms.Label
    Friend WithEvents lblMode1SceneCheck As System.Windows.Forms.Label
    Friend WithEvents lblMode0SceneCheck As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionSelfTest))
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txtErrorStatus = New System.Windows.Forms.RichTextBox()
        Me.btnSystemStatusResult = New System.Windows.Forms.Button()
        Me.grpCurrentTemps = New System.Windows.Forms.GroupBox()
        Me.btnHumidityResult = New System.Windows.Forms.Button()
        Me.lblHumidityTemp = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSinkTemp = New System.Windows.Forms.Label()
        Me.lblLensTemp = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblSpotTemp = New System.Windows.Forms.Label()
        Me.lblSensorTemp = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblAmbTemp = New System.Windows.Forms.Label()
        Me.lblAmbientTemperature = New System.Windows.Forms.Label()
        Me.btnSpotResult = New System.Windows.Forms.Button()
        Me.btnHeatsinkResult = New System.Windows.Forms.Button()
        Me.btnLensResult = New System.Windows.Forms.Button()
        Me.btnSensorResult = New System.Windows.Forms.Button()
        Me.btnAmbientResult = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblHumidityLowerRange = New System.Windows.Forms.Label()
        Me.lblSpotLowerRange = New System.Windows.Forms.Label()
        Me.lblHeatsinkLowerRange = New System.Windows.Forms.Label()
        Me.lblLensLowerRange = New System.Windows.Forms.Label()
        Me.lblSensorLowerRange = New System.Windows.Forms.Label()
        Me.lblAmbientLowerRange = New System.Windows.Forms.Label()
        Me.lblHumidityUpperRange = New System.Windows.Forms.Label()
        Me.lblSpotUpperRange = New System.Windows.Forms.Label()
        Me.lblHeatsinkUpperRange = New System.Windows.Forms.Label()
        Me.lblLensUpperRange = New System.Windows.Forms.Label()
        Me.lblSensorUpperRange = New System.Windows.Forms.Label()
        Me.lblAmbientUpperRange = New System.Windows.Forms.Label()
        Me.btnClose = New TicControlLibrary.TicButton()
        Me.RichTxt = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnMode2SceneCheckResult = New System.Windows.Forms.Button()
        Me.lblMode2SceneCheck = New System.Windows.Forms.Label()
        Me.btnMode1SceneCheckResult = New System.Windows.Forms.Button()
        Me.lblMode1SceneCheck = New System.Windows.Forms.Label()
        Me.btnMode0SceneCheckResult = New System.Windows.Forms.Button()
        Me.lblMode0SceneCheck = New System.Windows.Forms.Label()
        Me.GroupBox23.SuspendLayout()
        Me.grpCurrentTemps.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txtErrorStatus)
        Me.GroupBox23.Controls.Add(Me.btnSystemStatusResult)
        Me.GroupBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(8, 424)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(552, 176)
        Me.GroupBox23.TabIndex = 2
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Reported System Errors and Warnings"
        '
        'txtErrorStatus
        '
        Me.txtErrorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtErrorStatus.Location = New System.Drawing.Point(16, 24)
        Me.txtErrorStatus.Name = "txtErrorStatus"
        Me.txtErrorStatus.ReadOnly = True
        Me.txtErrorStatus.Size = New System.Drawing.Size(520, 120)
        Me.txtErrorStatus.TabIndex = 0
        Me.txtErrorStatus.Text = ""
        '
        'btnSystemStatusResult
        '
        Me.btnSystemStatusResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnSystemStatusResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSystemStatusResult.Location = New System.Drawing.Point(16, 152)
        Me.btnSystemStatusResult.Name = "btnSystemStatusResult"
        Me.btnSystemStatusResult.Size = New System.Drawing.Size(520, 16)
        Me.btnSystemStatusResult.TabIndex = 1
        Me.btnSystemStatusResult.Visible = False
        '
        'grpCurrentTemps
        '
        Me.grpCurrentTemps.Controls.Add(Me.btnHumidityResult)
        Me.grpCurrentTemps.Controls.Add(Me.lblHumidityTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label14)
        Me.grpCurrentTemps.Controls.Add(Me.Label13)
        Me.grpCurrentTemps.Controls.Add(Me.Label12)
        Me.grpCurrentTemps.Controls.Add(Me.lblSinkTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblLensTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label46)
        Me.grpCurrentTemps.Controls.Add(Me.lblSpotTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblSensorTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label51)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbientTemperature)
        Me.grpCurrentTemps.Controls.Add(Me.btnSpotResult)
        Me.grpCurrentTemps.Controls.Add(Me.btnHeatsinkResult)
        Me.grpCurrentTemps.Controls.Add(Me.btnLensResult)
        Me.grpCurrentTemps.Controls.Add(Me.btnSensorResult)
        Me.grpCurrentTemps.Controls.Add(Me.btnAmbientResult)
        Me.grpCurrentTemps.Controls.Add(Me.Label1)
        Me.grpCurrentTemps.Controls.Add(Me.Label2)
        Me.grpCurrentTemps.Controls.Add(Me.Label3)
        Me.grpCurrentTemps.Controls.Add(Me.Label4)
        Me.grpCurrentTemps.Controls.Add(Me.Label5)
        Me.grpCurrentTemps.Controls.Add(Me.Label6)
        Me.grpCurrentTemps.Controls.Add(Me.Label7)
        Me.grpCurrentTemps.Controls.Add(Me.Label8)
        Me.grpCurrentTemps.Controls.Add(Me.Label9)
        Me.grpCurrentTemps.Controls.Add(Me.Label10)
        Me.grpCurrentTemps.Controls.Add(Me.lblHumidityLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblSpotLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblHeatsinkLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblLensLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblSensorLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbientLowerRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblHumidityUpperRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblSpotUpperRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblHeatsinkUpperRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblLensUpperRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblSensorUpperRange)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbientUpperRange)
        Me.grpCurrentTemps.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpCurrentTemps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCurrentTemps.Location = New System.Drawing.Point(8, 152)
        Me.grpCurrentTemps.Name = "grpCurrentTemps"
        Me.grpCurrentTemps.Size = New System.Drawing.Size(552, 182)
        Me.grpCurrentTemps.TabIndex = 1
        Me.grpCurrentTemps.TabStop = False
        Me.grpCurrentTemps.Text = "Current Measurements"
        '
        'btnHumidityResult
        '
        Me.btnHumidityResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnHumidityResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHumidityResult.Location = New System.Drawing.Point(472, 40)
        Me.btnHumidityResult.Name = "btnHumidityResult"
        Me.btnHumidityResult.Size = New System.Drawing.Size(72, 16)
        Me.btnHumidityResult.TabIndex = 12
        Me.btnHumidityResult.Visible = False
        '
        'lblHumidityTemp
        '
        Me.lblHumidityTemp.Location = New System.Drawing.Point(384, 40)
        Me.lblHumidityTemp.Name = "lblHumidityTemp"
        Me.lblHumidityTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblHumidityTemp.TabIndex = 6
        Me.lblHumidityTemp.Text = "lblHumidityTemp"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 16)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Heatsink Temperature (ºC ):"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 16)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Lens Temperature (ºC ):"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Humidity  (%):"
        '
        'lblSinkTemp
        '
        Me.lblSinkTemp.Location = New System.Drawing.Point(384, 88)
        Me.lblSinkTemp.Name = "lblSinkTemp"
        Me.lblSinkTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSinkTemp.TabIndex = 8
        Me.lblSinkTemp.Text = "lblSinkTemp"
        '
        'lblLensTemp
        '
        Me.lblLensTemp.Location = New System.Drawing.Point(384, 112)
        Me.lblLensTemp.Name = "lblLensTemp"
        Me.lblLensTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblLensTemp.TabIndex = 9
        Me.lblLensTemp.Text = "lblLensTemp"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(8, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(136, 16)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Spot Temperature (ºC ):"
        '
        'lblSpotTemp
        '
        Me.lblSpotTemp.Location = New System.Drawing.Point(384, 64)
        Me.lblSpotTemp.Name = "lblSpotTemp"
        Me.lblSpotTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSpotTemp.TabIndex = 7
        Me.lblSpotTemp.Text = "lblSpotTemp"
        '
        'lblSensorTemp
        '
        Me.lblSensorTemp.Location = New System.Drawing.Point(384, 136)
        Me.lblSensorTemp.Name = "lblSensorTemp"
        Me.lblSensorTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSensorTemp.TabIndex = 10
        Me.lblSensorTemp.Text = "lblSensorTemp"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(8, 136)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(160, 16)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "Sensor Temperature (ºC ):"
        '
        'lblAmbTemp
        '
        Me.lblAmbTemp.Location = New System.Drawing.Point(384, 160)
        Me.lblAmbTemp.Name = "lblAmbTemp"
        Me.lblAmbTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblAmbTemp.TabIndex = 11
        Me.lblAmbTemp.Text = "lblAmbTemp"
        '
        'lblAmbientTemperature
        '
        Me.lblAmbientTemperature.ForeColor = System.Drawing.Color.Black
        Me.lblAmbientTemperature.Location = New System.Drawing.Point(8, 160)
        Me.lblAmbientTemperature.Name = "lblAmbientTemperature"
        Me.lblAmbientTemperature.Size = New System.Drawing.Size(160, 16)
        Me.lblAmbientTemperature.TabIndex = 5
        Me.lblAmbientTemperature.Text = "Ambient Temperature (ºC ):"
        '
        'btnSpotResult
        '
        Me.btnSpotResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpotResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpotResult.Location = New System.Drawing.Point(472, 64)
        Me.btnSpotResult.Name = "btnSpotResult"
        Me.btnSpotResult.Size = New System.Drawing.Size(72, 16)
        Me.btnSpotResult.TabIndex = 13
        Me.btnSpotResult.Visible = False
        '
        'btnHeatsinkResult
        '
        Me.btnHeatsinkResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnHeatsinkResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHeatsinkResult.Location = New System.Drawing.Point(472, 88)
        Me.btnHeatsinkResult.Name = "btnHeatsinkResult"
        Me.btnHeatsinkResult.Size = New System.Drawing.Size(72, 16)
        Me.btnHeatsinkResult.TabIndex = 14
        Me.btnHeatsinkResult.Visible = False
        '
        'btnLensResult
        '
        Me.btnLensResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnLensResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLensResult.Location = New System.Drawing.Point(472, 112)
        Me.btnLensResult.Name = "btnLensResult"
        Me.btnLensResult.Size = New System.Drawing.Size(72, 16)
        Me.btnLensResult.TabIndex = 15
        Me.btnLensResult.Visible = False
        '
        'btnSensorResult
        '
        Me.btnSensorResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnSensorResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSensorResult.Location = New System.Drawing.Point(472, 136)
        Me.btnSensorResult.Name = "btnSensorResult"
        Me.btnSensorResult.Size = New System.Drawing.Size(72, 16)
        Me.btnSensorResult.TabIndex = 16
        Me.btnSensorResult.Visible = False
        '
        'btnAmbientResult
        '
        Me.btnAmbientResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnAmbientResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmbientResult.Location = New System.Drawing.Point(472, 160)
        Me.btnAmbientResult.Name = "btnAmbientResult"
        Me.btnAmbientResult.Size = New System.Drawing.Size(72, 16)
        Me.btnAmbientResult.TabIndex = 17
        Me.btnAmbientResult.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(376, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Measurement"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(488, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Verdict"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(224, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Tolerance"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Name"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(248, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "-"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(248, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "-"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(248, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(8, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(248, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(8, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "-"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(248, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(8, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "-"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(248, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(8, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "-"
        '
        'lblHumidityLowerRange
        '
        Me.lblHumidityLowerRange.Location = New System.Drawing.Point(176, 40)
        Me.lblHumidityLowerRange.Name = "lblHumidityLowerRange"
        Me.lblHumidityLowerRange.Size = New System.Drawing.Size(48, 16)
        Me.lblHumidityLowerRange.TabIndex = 0
        Me.lblHumidityLowerRange.Text = "low"
        '
        'lblSpotLowerRange
        '
        Me.lblSpotLowerRange.Location = New System.Drawing.Point(176, 64)
        Me.lblSpotLowerRange.Name = "lblSpotLowerRange"
        Me.lblSpotLowerRange.Size = New System.Drawing.Size(48, 16)
        Me.lblSpotLowerRange.TabIndex = 0
        Me.lblSpotLowerRange.Text = "low"
        '
        'lblHeatsinkLowerRange
        '
        Me.lblHeatsinkLowerRange.Location = New System.Drawing.Point(176, 88)
        Me.lblHeatsinkLowerRange.Name = "lblHeatsinkLowerRange"
        Me.lblHeatsinkLowerRange.Size = New System.Drawing.Size(64, 16)
        Me.lblHeatsinkLowerRange.TabIndex = 0
        Me.lblHeatsinkLowerRange.Text = "low"
        '
        'lblLensLowerRange
        '
        Me.lblLensLowerRange.Location = New System.Drawing.Point(176, 112)
        Me.lblLensLowerRange.Name = "lblLensLowerRange"
        Me.lblLensLowerRange.Size = New System.Drawing.Size(72, 16)
        Me.lblLensLowerRange.TabIndex = 0
        Me.lblLensLowerRange.Text = "low"
        '
        'lblSensorLowerRange
        '
        Me.lblSensorLowerRange.Location = New System.Drawing.Point(176, 136)
        Me.lblSensorLowerRange.Name = "lblSensorLowerRange"
        Me.lblSensorLowerRange.Size = New System.Drawing.Size(48, 16)
        Me.lblSensorLowerRange.TabIndex = 0
        Me.lblSensorLowerRange.Text = "low"
        '
        'lblAmbientLowerRange
        '
        Me.lblAmbientLowerRange.Location = New System.Drawing.Point(176, 160)
        Me.lblAmbientLowerRange.Name = "lblAmbientLowerRange"
        Me.lblAmbientLowerRange.Size = New System.Drawing.Size(48, 16)
        Me.lblAmbientLowerRange.TabIndex = 0
        Me.lblAmbientLowerRange.Text = "low"
        '
        'lblHumidityUpperRange
        '
        Me.lblHumidityUpperRange.Location = New System.Drawing.Point(272, 40)
        Me.lblHumidityUpperRange.Name = "lblHumidityUpperRange"
        Me.lblHumidityUpperRange.Size = New System.Drawing.Size(48, 16)
        Me.lblHumidityUpperRange.TabIndex = 0
        Me.lblHumidityUpperRange.Text = "up"
        '
        'lblSpotUpperRange
        '
        Me.lblSpotUpperRange.Location = New System.Drawing.Point(272, 64)
        Me.lblSpotUpperRange.Name = "lblSpotUpperRange"
        Me.lblSpotUpperRange.Size = New System.Drawing.Size(48, 16)
        Me.lblSpotUpperRange.TabIndex = 0
        Me.lblSpotUpperRange.Text = "up"
        '
        'lblHeatsinkUpperRange
        '
        Me.lblHeatsinkUpperRange.Location = New System.Drawing.Point(272, 88)
        Me.lblHeatsinkUpperRange.Name = "lblHeatsinkUpperRange"
        Me.lblHeatsinkUpperRange.Size = New System.Drawing.Size(88, 16)
        Me.lblHeatsinkUpperRange.TabIndex = 0
        Me.lblHeatsinkUpperRange.Text = "up"
        '
        'lblLensUpperRange
        '
        Me.lblLensUpperRange.Location = New System.Drawing.Point(272, 112)
        Me.lblLensUpperRange.Name = "lblLensUpperRange"
        Me.lblLensUpperRange.Size = New System.Drawing.Size(88, 16)
        Me.lblLensUpperRange.TabIndex = 0
        Me.lblLensUpperRange.Text = "up"
        '
        'lblSensorUpperRange
        '
        Me.lblSensorUpperRange.Location = New System.Drawing.Point(272, 136)
        Me.lblSensorUpperRange.Name = "lblSensorUpperRange"
        Me.lblSensorUpperRange.Size = New System.Drawing.Size(48, 16)
        Me.lblSensorUpperRange.TabIndex = 0
        Me.lblSensorUpperRange.Text = "up"
        '
        'lblAmbientUpperRange
        '
        Me.lblAmbientUpperRange.Location = New System.Drawing.Point(272, 160)
        Me.lblAmbientUpperRange.Name = "lblAmbientUpperRange"
        Me.lblAmbientUpperRange.Size = New System.Drawing.Size(48, 16)
        Me.lblAmbientUpperRange.TabIndex = 0
        Me.lblAmbientUpperRange.Text = "up"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.BalloonContent = Nothing
        Me.btnClose.BalloonTitle = Nothing
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(8, 608)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(552, 32)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'RichTxt
        '
        Me.RichTxt.Location = New System.Drawing.Point(8, 8)
        Me.RichTxt.Name = "RichTxt"
        Me.RichTxt.ReadOnly = True
        Me.RichTxt.Size = New System.Drawing.Size(552, 136)
        Me.RichTxt.TabIndex = 0
        Me.RichTxt.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnMode2SceneCheckResult)
        Me.GroupBox1.Controls.Add(Me.lblMode2SceneCheck)
        Me.GroupBox1.Controls.Add(Me.btnMode1SceneCheckResult)
        Me.GroupBox1.Controls.Add(Me.lblMode1SceneCheck)
        Me.GroupBox1.Controls.Add(Me.btnMode0SceneCheckResult)
        Me.GroupBox1.Controls.Add(Me.lblMode0SceneCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 344)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 72)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modes Picture Check"
        '
        'btnMode2SceneCheckResult
        '
        Me.btnMode2SceneCheckResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2SceneCheckResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2SceneCheckResult.Location = New System.Drawing.Point(472, 48)
        Me.btnMode2SceneCheckResult.Name = "btnMode2SceneCheckResult"
        Me.btnMode2SceneCheckResult.Size = New System.Drawing.Size(72, 16)
        Me.btnMode2SceneCheckResult.TabIndex = 22
        Me.btnMode2SceneCheckResult.Visible = False
        '
        'lblMode2SceneCheck
        '
        Me.lblMode2SceneCheck.Location = New System.Drawing.Point(8, 48)
        Me.lblMode2SceneCheck.Name = "lblMode2SceneCheck"
        Me.lblMode2SceneCheck.Size = New System.Drawing.Size(56, 16)
        Me.lblMode2SceneCheck.TabIndex = 21
        Me.lblMode2SceneCheck.Text = "Mode - 2"
        '
        'btnMode1SceneCheckResult
        '
        Me.btnMode1SceneCheckResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1SceneCheckResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1SceneCheckResult.Location = New System.Drawing.Point(472, 32)
        Me.btnMode1SceneCheckResult.Name = "btnMode1SceneCheckResult"
        Me.btnMode1SceneCheckResult.Size = New System.Drawing.Size(72, 16)
        Me.btnMode1SceneCheckResult.TabIndex = 20
        Me.btnMode1SceneCheckResult.Visible = False
        '
        'lblMode1SceneCheck
        '
        Me.lblMode1SceneCheck.Location = New System.Drawing.Point(8, 32)
        Me.lblMode1SceneCheck.Name = "lblMode1SceneCheck"
        Me.lblMode1SceneCheck.Size = New System.Drawing.Size(56, 16)
        Me.lblMode1SceneCheck.TabIndex = 19
        Me.lblMode1SceneCheck.Text = "Mode - 1"
        '
        'btnMode0SceneCheckResult
        '
        Me.btnMode0SceneCheckResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SceneCheckResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SceneCheckResult.Location = New System.Drawing.Point(472, 16)
        Me.btnMode0SceneCheckResult.Name = "btnMode0SceneCheckResult"
        Me.btnMode0SceneCheckResult.Size = New System.Drawing.Size(72, 16)
        Me.btnMode0SceneCheckResult.TabIndex = 18
        Me.btnMode0SceneCheckResult.Visible = False
        '
        'lblMode0SceneCheck
        '
        Me.lblMode0SceneCheck.Location = New System.Drawing.Point(8, 16)
        Me.lblMode0SceneCheck.Name = "lblMode0SceneCheck"
        Me.lblMode0SceneCheck.Size = New System.Drawing.Size(56, 16)
        Me.lblMode0SceneCheck.TabIndex = 0
        Me.lblMode0SceneCheck.Text = "Mode - 0"
        '
        'frmProductionSelfTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(566, 651)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RichTxt)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpCurrentTemps)
        Me.Controls.Add(Me.GroupBox23)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProductionSelfTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Self Test"
        Me.GroupBox23.ResumeLayout(False)
        Me.grpCurrentTemps.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
