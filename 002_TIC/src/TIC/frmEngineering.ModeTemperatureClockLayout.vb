Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me.txtBuildStatus.ReadOnly = True
        Me.txtBuildStatus.Size = New System.Drawing.Size(232, 112)
        Me.txtBuildStatus.TabIndex = 58
        Me.txtBuildStatus.Text = ""
        Me.GroupBox23.Controls.Add(Me.txtErrorStatus)
        Me.GroupBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(40, 320)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(696, 120)
        Me.GroupBox23.TabIndex = 55
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Reported Errors"
        Me.txtErrorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtErrorStatus.Location = New System.Drawing.Point(16, 24)
        Me.txtErrorStatus.Name = "txtErrorStatus"
        Me.txtErrorStatus.ReadOnly = True
        Me.txtErrorStatus.Size = New System.Drawing.Size(664, 88)
        Me.txtErrorStatus.TabIndex = 58
        Me.txtErrorStatus.Text = ""
        Me.tabTimeDate.BackColor = System.Drawing.Color.White
        Me.tabTimeDate.Controls.Add(Me.grpDateTime)
        Me.tabTimeDate.Location = New System.Drawing.Point(4, 27)
        Me.tabTimeDate.Name = "tabTimeDate"
        Me.tabTimeDate.Size = New System.Drawing.Size(750, 460)
        Me.tabTimeDate.TabIndex = 8
        Me.tabTimeDate.Text = "Date & Time"
        Me.grpDateTime.Controls.Add(Me.chUpdate)
        Me.grpDateTime.Controls.Add(Me.optCamera)
        Me.grpDateTime.Controls.Add(Me.monthCalendar)
        Me.grpDateTime.Controls.Add(Me.GroupBox39)
        Me.grpDateTime.Controls.Add(Me.GroupBox40)
        Me.grpDateTime.Controls.Add(Me.GroupBox41)
        Me.grpDateTime.Controls.Add(Me.optComputer)
        Me.grpDateTime.Controls.Add(Me.btnSendDateTime)
        Me.grpDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDateTime.Location = New System.Drawing.Point(160, 88)
        Me.grpDateTime.Name = "grpDateTime"
        Me.grpDateTime.Size = New System.Drawing.Size(464, 192)
        Me.grpDateTime.TabIndex = 10
        Me.grpDateTime.TabStop = False
        Me.chUpdate.Checked = True
        Me.chUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUpdate.Location = New System.Drawing.Point(8, 64)
        Me.chUpdate.Name = "chUpdate"
        Me.chUpdate.Size = New System.Drawing.Size(128, 24)
        Me.chUpdate.TabIndex = 8
        Me.chUpdate.Text = "Auto Refresh Clock"
        Me.optCamera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCamera.Location = New System.Drawing.Point(8, 16)
        Me.optCamera.Name = "optCamera"
        Me.optCamera.Size = New System.Drawing.Size(104, 32)
        Me.optCamera.TabIndex = 7
        Me.optCamera.Text = "Current Camera Time"
        Me.monthCalendar.BackColor = System.Drawing.Color.White
        Me.monthCalendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.monthCalendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthCalendar.Location = New System.Drawing.Point(240, 8)
        Me.monthCalendar.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.monthCalendar.MaxSelectionCount = 1
        Me.monthCalendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.monthCalendar.Name = "monthCalendar"
        Me.monthCalendar.TabIndex = 6
        Me.monthCalendar.TitleBackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox39.Controls.Add(Me.numHours)
        Me.GroupBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox39.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(64, 56)
        Me.GroupBox39.TabIndex = 2
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Hours"
        Me.numHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHours.ForeColor = System.Drawing.Color.MediumBlue
        Me.numHours.Location = New System.Drawing.Point(8, 24)
        Me.numHours.Maximum = 23
        Me.numHours.Name = "numHours"
        Me.numHours.ReadOnly = True
        Me.numHours.Size = New System.Drawing.Size(48, 21)
        Me.numHours.TabIndex = 1
        Me.GroupBox40.Controls.Add(Me.numMinutes)
        Me.GroupBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox40.Location = New System.Drawing.Point(80, 96)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(64, 56)
        Me.GroupBox40.TabIndex = 5
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Minutes"
        Me.numMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinutes.ForeColor = System.Drawing.Color.MediumBlue
        Me.numMinutes.Location = New System.Drawing.Point(8, 24)
        Me.numMinutes.Maximum = 59
        Me.numMinutes.Name = "numMinutes"
        Me.numMinutes.ReadOnly = True
        Me.numMinutes.Size = New System.Drawing.Size(48, 21)
        Me.numMinutes.TabIndex = 2
        Me.GroupBox41.Controls.Add(Me.numSeconds)
        Me.GroupBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox41.Location = New System.Drawing.Point(152, 96)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(72, 56)
        Me.GroupBox41.TabIndex = 5
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Seconds"
        Me.numSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSeconds.ForeColor = System.Drawing.Color.MediumBlue
        Me.numSeconds.Location = New System.Drawing.Point(8, 24)
        Me.numSeconds.Maximum = 59
        Me.numSeconds.Name = "numSeconds"
        Me.numSeconds.ReadOnly = True
        Me.numSeconds.Size = New System.Drawing.Size(48, 21)
        Me.numSeconds.TabIndex = 2
        Me.optComputer.Checked = True
        Me.optComputer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComputer.Location = New System.Drawing.Point(120, 16)
        Me.optComputer.Name = "optComputer"
        Me.optComputer.Size = New System.Drawing.Size(112, 32)
        Me.optComputer.TabIndex = 7
        Me.optComputer.TabStop = True
        Me.optComputer.Text = "Current Computer Time"
        Me.btnSendDateTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSendDateTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendDateTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendDateTime.Location = New System.Drawing.Point(8, 160)
        Me.btnSendDateTime.Name = "btnSendDateTime"
        Me.btnSendDateTime.Size = New System.Drawing.Size(216, 24)
        Me.btnSendDateTime.TabIndex = 12
        Me.btnSendDateTime.Text = "Permanently apply to Camera"
        Me.tabTemp.BackColor = System.Drawing.Color.White
        Me.tabTemp.Controls.Add(Me.btnApplyTempSettings)
        Me.tabTemp.Controls.Add(Me.GroupBox10)
        Me.tabTemp.Controls.Add(Me.grpCurrentTemps)
        Me.tabTemp.Controls.Add(Me.GroupBox12)
        Me.tabTemp.Controls.Add(Me.GroupBox17)
        Me.tabTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabTemp.Location = New System.Drawing.Point(4, 27)
        Me.tabTemp.Name = "tabTemp"
        Me.tabTemp.Size = New System.Drawing.Size(750, 460)
        Me.tabTemp.TabIndex = 3
        Me.tabTemp.Text = "Temperature"
        Me.btnApplyTempSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnApplyTempSettings.BalloonContent = Nothing
        Me.btnApplyTempSettings.BalloonTitle = Nothing
        Me.btnApplyTempSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyTempSettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApplyTempSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyTempSettings.Location = New System.Drawing.Point(272, 376)
        Me.btnApplyTempSettings.Name = "btnApplyTempSettings"
        Me.btnApplyTempSettings.Size = New System.Drawing.Size(232, 40)
        Me.btnApplyTempSettings.TabIndex = 18
        Me.btnApplyTempSettings.Text = "Temporarily apply to Camera"
        Me.GroupBox10.Controls.Add(Me.numHeatsink_too_hot_temp)
        Me.GroupBox10.Controls.Add(Me.numPeltier_too_hot_temp)
        Me.GroupBox10.Controls.Add(Me.numUlis_30deg_ref_val)
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.chPeltier_on)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(80, 24)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(280, 224)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Peltier Control"
        Me.numHeatsink_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numHeatsink_too_hot_temp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHeatsink_too_hot_temp.Location = New System.Drawing.Point(160, 152)
        Me.numHeatsink_too_hot_temp.LowerLimit = 0
        Me.numHeatsink_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHeatsink_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHeatsink_too_hot_temp.Name = "numHeatsink_too_hot_temp"
        Me.numHeatsink_too_hot_temp.Size = New System.Drawing.Size(56, 21)
        Me.numHeatsink_too_hot_temp.TabIndex = 59
        Me.numHeatsink_too_hot_temp.Units = Nothing
        Me.numHeatsink_too_hot_temp.UpperLimit = 0
        Me.numPeltier_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numPeltier_too_hot_temp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPeltier_too_hot_temp.Location = New System.Drawing.Point(160, 96)
        Me.numPeltier_too_hot_temp.LowerLimit = 0
        Me.numPeltier_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPeltier_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPeltier_too_hot_temp.Name = "numPeltier_too_hot_temp"
        Me.numPeltier_too_hot_temp.Size = New System.Drawing.Size(56, 21)
        Me.numPeltier_too_hot_temp.TabIndex = 58
        Me.numPeltier_too_hot_temp.Units = Nothing
        Me.numPeltier_too_hot_temp.UpperLimit = 0
        Me.numUlis_30deg_ref_val.BackColor = System.Drawing.Color.White
        Me.numUlis_30deg_ref_val.ConversionType = Nothing
        Me.numUlis_30deg_ref_val.Counts = 0
        Me.numUlis_30deg_ref_val.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUlis_30deg_ref_val.Location = New System.Drawing.Point(136, 24)
        Me.numUlis_30deg_ref_val.MilliVoltsMax = 0
        Me.numUlis_30deg_ref_val.MilliVoltsMin = 0
        Me.numUlis_30deg_ref_val.Name = "numUlis_30deg_ref_val"
        Me.numUlis_30deg_ref_val.Size = New System.Drawing.Size(80, 56)
        Me.numUlis_30deg_ref_val.TabIndex = 36
        Me.numUlis_30deg_ref_val.ToolTip = Nothing
        Me.numUlis_30deg_ref_val.TrackBarLargeChange = 5
        Me.numUlis_30deg_ref_val.TrackBarSmallChange = 1
        Me.numUlis_30deg_ref_val.TrackBarTickFrequency = 1
        Me.numUlis_30deg_ref_val.VoltsValue = 0
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(80, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 32)
        Me.Label57.TabIndex = 35
        Me.Label57.Text = "Ulis 30 Deg. Ref."
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 40)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Turn off Peltier Threshold, Heatsink Temperature ""Too Hot"" (ºC) "
        Me.chPeltier_on.BackColor = System.Drawing.Color.White
        Me.chPeltier_on.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chPeltier_on.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chPeltier_on.Location = New System.Drawing.Point(16, 24)
        Me.chPeltier_on.Name = "chPeltier_on"
        Me.chPeltier_on.Size = New System.Drawing.Size(64, 24)
        Me.chPeltier_on.TabIndex = 27
        Me.chPeltier_on.Text = "Enable"
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 40)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Turn off Peltier Threshold, Sensor Temperature ""Too Hot"" (ºC) "
        Me.grpCurrentTemps.Controls.Add(Me.lblTarget_temp_second_point)
        Me.grpCurrentTemps.Controls.Add(Me.Label14)
        Me.grpCurrentTemps.Controls.Add(Me.Label13)
        Me.grpCurrentTemps.Controls.Add(Me.Label12)
        Me.grpCurrentTemps.Controls.Add(Me.lblSinkTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblLensTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblTarget_temp_first_point)
        Me.grpCurrentTemps.Controls.Add(Me.Label46)
        Me.grpCurrentTemps.Controls.Add(Me.Label47)
        Me.grpCurrentTemps.Controls.Add(Me.lblSpotTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblSensorTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label51)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label41)
        Me.grpCurrentTemps.Controls.Add(Me.lblCalTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label69)
        Me.grpCurrentTemps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCurrentTemps.Location = New System.Drawing.Point(376, 24)
        Me.grpCurrentTemps.Name = "grpCurrentTemps"
        Me.grpCurrentTemps.Size = New System.Drawing.Size(321, 224)
        Me.grpCurrentTemps.TabIndex = 4
        Me.grpCurrentTemps.TabStop = False
        Me.grpCurrentTemps.Text = "Current Temperature Measurements (ºC )"
        Me.lblTarget_temp_second_point.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget_temp_second_point.Location = New System.Drawing.Point(200, 56)
        Me.lblTarget_temp_second_point.Name = "lblTarget_temp_second_point"
        Me.lblTarget_temp_second_point.Size = New System.Drawing.Size(80, 16)
        Me.lblTarget_temp_second_point.TabIndex = 33
        Me.lblTarget_temp_second_point.Text = "lblTargetTemp2"
        Me.lblTarget_temp_second_point.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(184, 16)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Heatsink Temperature = "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(184, 16)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Lens Temperature = "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 16)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Hot Target Temperature ="
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSinkTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSinkTemp.Location = New System.Drawing.Point(200, 104)
        Me.lblSinkTemp.Name = "lblSinkTemp"
        Me.lblSinkTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSinkTemp.TabIndex = 33
        Me.lblSinkTemp.Text = "lblSinkTemp"
        Me.lblSinkTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLensTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLensTemp.Location = New System.Drawing.Point(200, 128)
        Me.lblLensTemp.Name = "lblLensTemp"
        Me.lblLensTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblLensTemp.TabIndex = 33
        Me.lblLensTemp.Text = "lblLensTemp"
        Me.lblLensTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTarget_temp_first_point.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget_temp_first_point.Location = New System.Drawing.Point(200, 32)
        Me.lblTarget_temp_first_point.Name = "lblTarget_temp_first_point"
        Me.lblTarget_temp_first_point.Size = New System.Drawing.Size(80, 16)
        Me.lblTarget_temp_first_point.TabIndex = 33
        Me.lblTarget_temp_first_point.Text = "lblTargetTemp1"
        Me.lblTarget_temp_first_point.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(8, 80)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(184, 16)
        Me.Label46.TabIndex = 32
        Me.Label46.Text = "Spot Temperature  = "
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(184, 16)
        Me.Label47.TabIndex = 28
        Me.Label47.Text = "Cold Target Temperature ="
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpotTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpotTemp.Location = New System.Drawing.Point(200, 80)
        Me.lblSpotTemp.Name = "lblSpotTemp"
        Me.lblSpotTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSpotTemp.TabIndex = 33
        Me.lblSpotTemp.Text = "lblSpotTemp"
        Me.lblSpotTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSensorTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorTemp.Location = New System.Drawing.Point(200, 152)
        Me.lblSensorTemp.Name = "lblSensorTemp"
        Me.lblSensorTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSensorTemp.TabIndex = 33
        Me.lblSensorTemp.Text = "lblSensorTemp"
        Me.lblSensorTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(8, 152)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(184, 16)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "Sensor Temperature = "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAmbTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbTemp.Location = New System.Drawing.Point(200, 176)
        Me.lblAmbTemp.Name = "lblAmbTemp"
        Me.lblAmbTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblAmbTemp.TabIndex = 33
        Me.lblAmbTemp.Text = "lblAmbTemp"
        Me.lblAmbTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(8, 176)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(184, 16)
        Me.Label41.TabIndex = 31
        Me.Label41.Text = "Ambient Temperature = "
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCalTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalTemp.Location = New System.Drawing.Point(200, 200)
        Me.lblCalTemp.Name = "lblCalTemp"
        Me.lblCalTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblCalTemp.TabIndex = 33
        Me.lblCalTemp.Text = "lblCalTemp"
        Me.lblCalTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(8, 200)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(184, 16)
        Me.Label69.TabIndex = 31
        Me.Label69.Text = "Calibration Temperature = "
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox12.Controls.Add(Me.ch_isDisplayThermometer)
        Me.GroupBox12.Controls.Add(Me.ch_isDisplayWarning)
        Me.GroupBox12.Controls.Add(Me.ch_isPowerDown)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Black
        Me.GroupBox12.Location = New System.Drawing.Point(80, 272)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(280, 80)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Power Off Status (Read Only)"
        Me.GroupBox12.Visible = False
        Me.ch_isDisplayThermometer.BackColor = System.Drawing.Color.White
        Me.ch_isDisplayThermometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isDisplayThermometer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isDisplayThermometer.Location = New System.Drawing.Point(16, 56)
        Me.ch_isDisplayThermometer.Name = "ch_isDisplayThermometer"
        Me.ch_isDisplayThermometer.Size = New System.Drawing.Size(144, 16)
        Me.ch_isDisplayThermometer.TabIndex = 30
        Me.ch_isDisplayThermometer.Text = "Display Thermometer"
        Me.ch_isDisplayWarning.BackColor = System.Drawing.Color.White
        Me.ch_isDisplayWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isDisplayWarning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isDisplayWarning.Location = New System.Drawing.Point(160, 16)
        Me.ch_isDisplayWarning.Name = "ch_isDisplayWarning"
        Me.ch_isDisplayWarning.Size = New System.Drawing.Size(108, 32)
        Me.ch_isDisplayWarning.TabIndex = 29
        Me.ch_isDisplayWarning.Text = "Display Warning Status"
        Me.ch_isPowerDown.BackColor = System.Drawing.Color.White
        Me.ch_isPowerDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isPowerDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isPowerDown.Location = New System.Drawing.Point(16, 16)
        Me.ch_isPowerDown.Name = "ch_isPowerDown"
        Me.ch_isPowerDown.Size = New System.Drawing.Size(104, 32)
        Me.ch_isPowerDown.TabIndex = 28
        Me.ch_isPowerDown.Text = "Ready for Power Down"
        Me.GroupBox17.Controls.Add(Me.numHumidityWarningThreshold)
        Me.GroupBox17.Controls.Add(Me.Label19)
        Me.GroupBox17.Controls.Add(Me.Label18)
        Me.GroupBox17.Controls.Add(Me.numHumidityResetThreshold)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(376, 272)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(320, 80)
        Me.GroupBox17.TabIndex = 7
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Humidity Threshold"
        Me.numHumidityWarningThreshold.BackColor = System.Drawing.SystemColors.Info
        Me.numHumidityWarningThreshold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHumidityWarningThreshold.Location = New System.Drawing.Point(216, 24)
        Me.numHumidityWarningThreshold.LowerLimit = 0
        Me.numHumidityWarningThreshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHumidityWarningThreshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHumidityWarningThreshold.Name = "numHumidityWarningThreshold"
        Me.numHumidityWarningThreshold.Size = New System.Drawing.Size(56, 21)
        Me.numHumidityWarningThreshold.TabIndex = 59
        Me.numHumidityWarningThreshold.Units = Nothing
        Me.numHumidityWarningThreshold.UpperLimit = 0
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(32, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Reset Threshold (%)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(32, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 16)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Warning Enable Threshold (%)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.numHumidityResetThreshold.BackColor = System.Drawing.SystemColors.Info
        Me.numHumidityResetThreshold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHumidityResetThreshold.Location = New System.Drawing.Point(216, 48)
        Me.numHumidityResetThreshold.LowerLimit = 0
        Me.numHumidityResetThreshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHumidityResetThreshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHumidityResetThreshold.Name = "numHumidityResetThreshold"
        Me.numHumidityResetThreshold.Size = New System.Drawing.Size(56, 21)
        Me.numHumidityResetThreshold.TabIndex = 59
        Me.numHumidityResetThreshold.Units = Nothing
        Me.numHumidityResetThreshold.UpperLimit = 0
        Me.tabMode.BackColor = System.Drawing.Color.White
        Me.tabMode.Controls.Add(Me.btnModeWrite)
        Me.tabMode.Controls.Add(Me.lblModesNotice)
        Me.tabMode.Controls.Add(Me.grpModes)
        Me.tabMode.Controls.Add(Me.grpMode0)
        Me.tabMode.Controls.Add(Me.grpMode1)
        Me.tabMode.Controls.Add(Me.grpMode2)
        Me.tabMode.Controls.Add(Me.grpMode3)
        Me.tabMode.Controls.Add(Me.grpBias0)
        Me.tabMode.Controls.Add(Me.grpBias1)
        Me.tabMode.Controls.Add(Me.grpBias2)
        Me.tabMode.Controls.Add(Me.grpBias3)
        Me.tabMode.Controls.Add(Me.grpInt3)
        Me.tabMode.Controls.Add(Me.grpInt2)
        Me.tabMode.Controls.Add(Me.grpInt1)
        Me.tabMode.Controls.Add(Me.grpInt0)
        Me.tabMode.Controls.Add(Me.GroupBox8)
        Me.tabMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabMode.Location = New System.Drawing.Point(4, 27)
        Me.tabMode.Name = "tabMode"
        Me.tabMode.Size = New System.Drawing.Size(750, 460)
        Me.tabMode.TabIndex = 2
        Me.tabMode.Text = "Modes"
        Me.btnModeWrite.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnModeWrite.BalloonContent = Nothing
        Me.btnModeWrite.BalloonTitle = Nothing
        Me.btnModeWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModeWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModeWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModeWrite.Location = New System.Drawing.Point(488, 152)
        Me.btnModeWrite.Name = "btnModeWrite"
        Me.btnModeWrite.Size = New System.Drawing.Size(64, 208)
        Me.btnModeWrite.TabIndex = 64
        Me.btnModeWrite.Text = "Apply Bias Voltages"
        Me.lblModesNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModesNotice.ForeColor = System.Drawing.Color.Red
        Me.lblModesNotice.Location = New System.Drawing.Point(152, 0)
        Me.lblModesNotice.Name = "lblModesNotice"
        Me.lblModesNotice.Size = New System.Drawing.Size(248, 16)
        Me.lblModesNotice.TabIndex = 63
        Me.lblModesNotice.Text = "Disable Auto-Sensitivity Mode to use this Tab"
        Me.grpModes.Controls.Add(Me.btnModesApply)
        Me.grpModes.Controls.Add(Me.cmbModes)
        Me.grpModes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpModes.Location = New System.Drawing.Point(72, 16)
        Me.grpModes.Name = "grpModes"
        Me.grpModes.Size = New System.Drawing.Size(128, 88)
        Me.grpModes.TabIndex = 62
        Me.grpModes.TabStop = False
        Me.grpModes.Text = "Change Mode"
        Me.btnModesApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnModesApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModesApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModesApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModesApply.Location = New System.Drawing.Point(8, 56)
        Me.btnModesApply.Name = "btnModesApply"
        Me.btnModesApply.Size = New System.Drawing.Size(112, 24)
        Me.btnModesApply.TabIndex = 35
        Me.btnModesApply.Text = "Temporarily Apply"
        Me.cmbModes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModes.Location = New System.Drawing.Point(16, 16)
        Me.cmbModes.Name = "cmbModes"
        Me.cmbModes.Size = New System.Drawing.Size(88, 23)
        Me.cmbModes.TabIndex = 27
        Me.grpMode0.Controls.Add(Me.Label30)
        Me.grpMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode0.Location = New System.Drawing.Point(72, 112)
        Me.grpMode0.Name = "grpMode0"
        Me.grpMode0.Size = New System.Drawing.Size(72, 88)
        Me.grpMode0.TabIndex = 6
        Me.grpMode0.TabStop = False
        Me.grpMode0.Text = "Mode"
        Me.Label30.Location = New System.Drawing.Point(16, 24)
    End Sub

#End Region

End Class
End Namespace
