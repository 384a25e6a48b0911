Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'numIPaddress_byte3_LSB
        '
        Me.numIPaddress_byte3_LSB.LowerLimit = 0
        Me.numIPaddress_byte3_LSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte3_LSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte3_LSB.Name = "numIPaddress_byte3_LSB"
        Me.numIPaddress_byte3_LSB.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte3_LSB.TabIndex = 60
        Me.numIPaddress_byte3_LSB.Units = Nothing
        Me.numIPaddress_byte3_LSB.UpperLimit = 0
        '
        'numIPaddress_byte2
        '
        Me.numIPaddress_byte2.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte2.Location = New System.Drawing.Point(120, 128)
        Me.numIPaddress_byte2.LowerLimit = 0
        Me.numIPaddress_byte2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte2.Name = "numIPaddress_byte2"
        Me.numIPaddress_byte2.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte2.TabIndex = 60
        Me.numIPaddress_byte2.Units = Nothing
        Me.numIPaddress_byte2.UpperLimit = 0
        '
        'numIPaddress_byte1
        '
        Me.numIPaddress_byte1.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte1.Location = New System.Drawing.Point(64, 128)
        Me.numIPaddress_byte1.LowerLimit = 0
        Me.numIPaddress_byte1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte1.Name = "numIPaddress_byte1"
        Me.numIPaddress_byte1.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte1.TabIndex = 60
        Me.numIPaddress_byte1.Units = Nothing
        Me.numIPaddress_byte1.UpperLimit = 0
        '
        'numIPaddress_byte0_MSB
        '
        Me.numIPaddress_byte0_MSB.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte0_MSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte0_MSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte0_MSB.Location = New System.Drawing.Point(8, 128)
        Me.numIPaddress_byte0_MSB.LowerLimit = 0
        Me.numIPaddress_byte0_MSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte0_MSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte0_MSB.Name = "numIPaddress_byte0_MSB"
        Me.numIPaddress_byte0_MSB.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte0_MSB.TabIndex = 60
        Me.numIPaddress_byte0_MSB.Units = Nothing
        Me.numIPaddress_byte0_MSB.UpperLimit = 0
        '
        'numMACaddress_byte5_LSB
        '
        Me.numMACaddress_byte5_LSB.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte5_LSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte5_LSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte5_LSB.Hexadecimal = True
        Me.numMACaddress_byte5_LSB.Location = New System.Drawing.Point(248, 40)
        Me.numMACaddress_byte5_LSB.LowerLimit = 0
        Me.numMACaddress_byte5_LSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte5_LSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte5_LSB.Name = "numMACaddress_byte5_LSB"
        Me.numMACaddress_byte5_LSB.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte5_LSB.TabIndex = 60
        Me.numMACaddress_byte5_LSB.Units = Nothing
        Me.numMACaddress_byte5_LSB.UpperLimit = 0
        '
        'numMACaddress_byte4
        '
        Me.numMACaddress_byte4.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte4.Hexadecimal = True
        Me.numMACaddress_byte4.Location = New System.Drawing.Point(200, 40)
        Me.numMACaddress_byte4.LowerLimit = 0
        Me.numMACaddress_byte4.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte4.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte4.Name = "numMACaddress_byte4"
        Me.numMACaddress_byte4.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte4.TabIndex = 60
        Me.numMACaddress_byte4.Units = Nothing
        Me.numMACaddress_byte4.UpperLimit = 0
        '
        'numMACaddress_byte3
        '
        Me.numMACaddress_byte3.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte3.Hexadecimal = True
        Me.numMACaddress_byte3.Location = New System.Drawing.Point(152, 40)
        Me.numMACaddress_byte3.LowerLimit = 0
        Me.numMACaddress_byte3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte3.Name = "numMACaddress_byte3"
        Me.numMACaddress_byte3.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte3.TabIndex = 60
        Me.numMACaddress_byte3.Units = Nothing
        Me.numMACaddress_byte3.UpperLimit = 0
        '
        'numMACaddress_byte2
        '
        Me.numMACaddress_byte2.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte2.Hexadecimal = True
        Me.numMACaddress_byte2.Location = New System.Drawing.Point(104, 40)
        Me.numMACaddress_byte2.LowerLimit = 0
        Me.numMACaddress_byte2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte2.Name = "numMACaddress_byte2"
        Me.numMACaddress_byte2.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte2.TabIndex = 60
        Me.numMACaddress_byte2.Units = Nothing
        Me.numMACaddress_byte2.UpperLimit = 0
        '
        'numMACaddress_byte1
        '
        Me.numMACaddress_byte1.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte1.Hexadecimal = True
        Me.numMACaddress_byte1.Location = New System.Drawing.Point(56, 40)
        Me.numMACaddress_byte1.LowerLimit = 0
        Me.numMACaddress_byte1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte1.Name = "numMACaddress_byte1"
        Me.numMACaddress_byte1.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte1.TabIndex = 60
        Me.numMACaddress_byte1.Units = Nothing
        Me.numMACaddress_byte1.UpperLimit = 0
        '
        'numMACaddress_byte0_MSB
        '
        Me.numMACaddress_byte0_MSB.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte0_MSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte0_MSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte0_MSB.Hexadecimal = True
        Me.numMACaddress_byte0_MSB.Location = New System.Drawing.Point(8, 40)
        Me.numMACaddress_byte0_MSB.LowerLimit = 0
        Me.numMACaddress_byte0_MSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte0_MSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte0_MSB.Name = "numMACaddress_byte0_MSB"
        Me.numMACaddress_byte0_MSB.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte0_MSB.TabIndex = 60
        Me.numMACaddress_byte0_MSB.Units = Nothing
        Me.numMACaddress_byte0_MSB.UpperLimit = 0
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(8, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(248, 16)
        Me.Label64.TabIndex = 10
        Me.Label64.Text = "MAC Address (Hexadecimal notation)"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(8, 104)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(216, 16)
        Me.Label68.TabIndex = 10
        Me.Label68.Text = "IP Address (v4 Dot-decimal notation)"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label59.Location = New System.Drawing.Point(48, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 23)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = ":"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label60.Location = New System.Drawing.Point(96, 40)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(16, 23)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = ":"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label61.Location = New System.Drawing.Point(144, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(16, 23)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = ":"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label62.Location = New System.Drawing.Point(192, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(16, 23)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = ":"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(240, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(16, 23)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = ":"
        '
        'btnNetworkApply
        '
        Me.btnNetworkApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNetworkApply.BalloonContent = Nothing
        Me.btnNetworkApply.BalloonTitle = Nothing
        Me.btnNetworkApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNetworkApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNetworkApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNetworkApply.Location = New System.Drawing.Point(8, 216)
        Me.btnNetworkApply.Name = "btnNetworkApply"
        Me.btnNetworkApply.Size = New System.Drawing.Size(304, 32)
        Me.btnNetworkApply.TabIndex = 62
        Me.btnNetworkApply.Text = "Permanently apply to Camera"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(8, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(296, 16)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "For MAC address generation see procedure CP4-2-3"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.btnTempStreamingVideo)
        Me.GroupBox22.Controls.Add(Me.chMPEG4StreamingVideo)
        Me.GroupBox22.Controls.Add(Me.btnStreamingVideo)
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(448, 104)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(200, 264)
        Me.GroupBox22.TabIndex = 61
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "MPEG4 Streaming Video"
        '
        'btnTempStreamingVideo
        '
        Me.btnTempStreamingVideo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTempStreamingVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempStreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTempStreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTempStreamingVideo.Location = New System.Drawing.Point(24, 176)
        Me.btnTempStreamingVideo.Name = "btnTempStreamingVideo"
        Me.btnTempStreamingVideo.Size = New System.Drawing.Size(152, 32)
        Me.btnTempStreamingVideo.TabIndex = 59
        Me.btnTempStreamingVideo.Text = "Temporarily apply to Camera"
        '
        'chMPEG4StreamingVideo
        '
        Me.chMPEG4StreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chMPEG4StreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chMPEG4StreamingVideo.Location = New System.Drawing.Point(16, 24)
        Me.chMPEG4StreamingVideo.Name = "chMPEG4StreamingVideo"
        Me.chMPEG4StreamingVideo.Size = New System.Drawing.Size(120, 32)
        Me.chMPEG4StreamingVideo.TabIndex = 12
        Me.chMPEG4StreamingVideo.Text = "Enabled"
        '
        'btnStreamingVideo
        '
        Me.btnStreamingVideo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStreamingVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamingVideo.Location = New System.Drawing.Point(24, 216)
        Me.btnStreamingVideo.Name = "btnStreamingVideo"
        Me.btnStreamingVideo.Size = New System.Drawing.Size(152, 32)
        Me.btnStreamingVideo.TabIndex = 34
        Me.btnStreamingVideo.Text = "Permanently apply to Camera"
        '
        'tabSystem
        '
        Me.tabSystem.BackColor = System.Drawing.Color.White
        Me.tabSystem.Controls.Add(Me.grpbox)
        Me.tabSystem.Controls.Add(Me.Panel2)
        Me.tabSystem.Controls.Add(Me.GroupBox25)
        Me.tabSystem.Controls.Add(Me.GroupBox26)
        Me.tabSystem.Controls.Add(Me.GroupBox23)
        Me.tabSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSystem.Location = New System.Drawing.Point(4, 27)
        Me.tabSystem.Name = "tabSystem"
        Me.tabSystem.Size = New System.Drawing.Size(750, 460)
        Me.tabSystem.TabIndex = 4
        Me.tabSystem.Text = "System"
        '
        'grpbox
        '
        Me.grpbox.Controls.Add(Me.optOpenLens)
        Me.grpbox.Controls.Add(Me.btnApplyLensState)
        Me.grpbox.Controls.Add(Me.RadioButton2)
        Me.grpbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpbox.Location = New System.Drawing.Point(40, 256)
        Me.grpbox.Name = "grpbox"
        Me.grpbox.Size = New System.Drawing.Size(248, 56)
        Me.grpbox.TabIndex = 59
        Me.grpbox.TabStop = False
        Me.grpbox.Text = "Force Lens Shutter State"
        '
        'optOpenLens
        '
        Me.optOpenLens.Checked = True
        Me.optOpenLens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpenLens.Location = New System.Drawing.Point(8, 24)
        Me.optOpenLens.Name = "optOpenLens"
        Me.optOpenLens.Size = New System.Drawing.Size(56, 24)
        Me.optOpenLens.TabIndex = 35
        Me.optOpenLens.TabStop = True
        Me.optOpenLens.Text = "Open"
        '
        'btnApplyLensState
        '
        Me.btnApplyLensState.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnApplyLensState.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyLensState.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApplyLensState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyLensState.Location = New System.Drawing.Point(176, 24)
        Me.btnApplyLensState.Name = "btnApplyLensState"
        Me.btnApplyLensState.Size = New System.Drawing.Size(64, 24)
        Me.btnApplyLensState.TabIndex = 34
        Me.btnApplyLensState.Text = "Apply"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(88, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 24)
        Me.RadioButton2.TabIndex = 35
        Me.RadioButton2.Text = "Closed"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.btn9Hz)
        Me.Panel2.Controls.Add(Me.btnSaveCustomerSplash)
        Me.Panel2.Controls.Add(Me.btnNewDspCode)
        Me.Panel2.Controls.Add(Me.btnResetMicro)
        Me.Panel2.Controls.Add(Me.btnBootloader)
        Me.Panel2.Controls.Add(Me.btnRestoreFactoryDefaults)
        Me.Panel2.Controls.Add(Me.btnEraseDSP)
        Me.Panel2.Location = New System.Drawing.Point(40, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(696, 64)
        Me.Panel2.TabIndex = 58
        '
        'btn9Hz
        '
        Me.btn9Hz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btn9Hz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn9Hz.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn9Hz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9Hz.Location = New System.Drawing.Point(616, 8)
        Me.btn9Hz.Name = "btn9Hz"
        Me.btn9Hz.Size = New System.Drawing.Size(72, 48)
        Me.btn9Hz.TabIndex = 34
        Me.btn9Hz.Tag = "'ctv"
        Me.btn9Hz.Text = "9Hz Operation"
        '
        'btnSaveCustomerSplash
        '
        Me.btnSaveCustomerSplash.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSaveCustomerSplash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveCustomerSplash.Enabled = False
        Me.btnSaveCustomerSplash.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveCustomerSplash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveCustomerSplash.Location = New System.Drawing.Point(512, 8)
        Me.btnSaveCustomerSplash.Name = "btnSaveCustomerSplash"
        Me.btnSaveCustomerSplash.Size = New System.Drawing.Size(96, 48)
        Me.btnSaveCustomerSplash.TabIndex = 32
        Me.btnSaveCustomerSplash.Tag = "'ctv"
        Me.btnSaveCustomerSplash.Text = "Save Customer's Splash Screen"
        '
        'btnNewDspCode
        '
        Me.btnNewDspCode.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNewDspCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewDspCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNewDspCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewDspCode.Location = New System.Drawing.Point(408, 8)
        Me.btnNewDspCode.Name = "btnNewDspCode"
        Me.btnNewDspCode.Size = New System.Drawing.Size(96, 48)
        Me.btnNewDspCode.TabIndex = 31
        Me.btnNewDspCode.Tag = "'ctv"
        Me.btnNewDspCode.Text = "Upload DSP Code"
        '
        'btnResetMicro
        '
        Me.btnResetMicro.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnResetMicro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetMicro.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetMicro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetMicro.Location = New System.Drawing.Point(208, 8)
        Me.btnResetMicro.Name = "btnResetMicro"
        Me.btnResetMicro.Size = New System.Drawing.Size(88, 48)
        Me.btnResetMicro.TabIndex = 30
        Me.btnResetMicro.Text = "Reset Micro"
        '
        'btnBootloader
        '
        Me.btnBootloader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnBootloader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBootloader.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBootloader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBootloader.Location = New System.Drawing.Point(112, 8)
        Me.btnBootloader.Name = "btnBootloader"
        Me.btnBootloader.Size = New System.Drawing.Size(88, 48)
        Me.btnBootloader.TabIndex = 29
        Me.btnBootloader.Text = "Enter Bootloader Mode"
        '
        'btnRestoreFactoryDefaults
        '
        Me.btnRestoreFactoryDefaults.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRestoreFactoryDefaults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreFactoryDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRestoreFactoryDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreFactoryDefaults.Location = New System.Drawing.Point(8, 8)
        Me.btnRestoreFactoryDefaults.Name = "btnRestoreFactoryDefaults"
        Me.btnRestoreFactoryDefaults.Size = New System.Drawing.Size(96, 48)
        Me.btnRestoreFactoryDefaults.TabIndex = 27
        Me.btnRestoreFactoryDefaults.Text = "Set Initial Factory Values"
        '
        'btnEraseDSP
        '
        Me.btnEraseDSP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEraseDSP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEraseDSP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEraseDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEraseDSP.Location = New System.Drawing.Point(304, 8)
        Me.btnEraseDSP.Name = "btnEraseDSP"
        Me.btnEraseDSP.Size = New System.Drawing.Size(96, 48)
        Me.btnEraseDSP.TabIndex = 30
        Me.btnEraseDSP.Text = "Erase DSP Program Memory"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.chResetColdStarts)
        Me.GroupBox25.Controls.Add(Me.chResetSensorTemp)
        Me.GroupBox25.Controls.Add(Me.chResetHumidity)
        Me.GroupBox25.Controls.Add(Me.chResetHeatsink)
        Me.GroupBox25.Controls.Add(Me.chResetInternal)
        Me.GroupBox25.Controls.Add(Me.Label7)
        Me.GroupBox25.Controls.Add(Me.Label8)
        Me.GroupBox25.Controls.Add(Me.chResetAmbient)
        Me.GroupBox25.Controls.Add(Me.chResetCounter)
        Me.GroupBox25.Controls.Add(Me.btnResetRecords)
        Me.GroupBox25.Controls.Add(Me.btnResetAllRecords)
        Me.GroupBox25.Controls.Add(Me.chResetLensTemp)
        Me.GroupBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.ForeColor = System.Drawing.Color.Black
        Me.GroupBox25.Location = New System.Drawing.Point(344, 80)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(392, 232)
        Me.GroupBox25.TabIndex = 56
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Reset Records"
        '
        'chResetColdStarts
        '
        Me.chResetColdStarts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetColdStarts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetColdStarts.Location = New System.Drawing.Point(8, 200)
        Me.chResetColdStarts.Name = "chResetColdStarts"
        Me.chResetColdStarts.Size = New System.Drawing.Size(232, 16)
        Me.chResetColdStarts.TabIndex = 0
        Me.chResetColdStarts.Text = "Cold Starts"
        '
        'chResetSensorTemp
        '
        Me.chResetSensorTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetSensorTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetSensorTemp.Location = New System.Drawing.Point(8, 176)
        Me.chResetSensorTemp.Name = "chResetSensorTemp"
        Me.chResetSensorTemp.Size = New System.Drawing.Size(232, 16)
        Me.chResetSensorTemp.TabIndex = 0
        Me.chResetSensorTemp.Text = "Highest Sensor Temp."
        '
        'chResetHumidity
        '
        Me.chResetHumidity.BackColor = System.Drawing.Color.White
        Me.chResetHumidity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetHumidity.Location = New System.Drawing.Point(8, 104)
        Me.chResetHumidity.Name = "chResetHumidity"
        Me.chResetHumidity.Size = New System.Drawing.Size(232, 16)
        Me.chResetHumidity.TabIndex = 30
        Me.chResetHumidity.Text = "Highest Camera Humidity"
        '
        'chResetHeatsink
        '
        Me.chResetHeatsink.BackColor = System.Drawing.Color.White
        Me.chResetHeatsink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetHeatsink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetHeatsink.Location = New System.Drawing.Point(8, 152)
        Me.chResetHeatsink.Name = "chResetHeatsink"
        Me.chResetHeatsink.Size = New System.Drawing.Size(232, 16)
        Me.chResetHeatsink.TabIndex = 29
        Me.chResetHeatsink.Text = "Highest Heatsink Temperature"
        '
        'chResetInternal
        '
        Me.chResetInternal.BackColor = System.Drawing.Color.White
        Me.chResetInternal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetInternal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetInternal.Location = New System.Drawing.Point(8, 56)
        Me.chResetInternal.Name = "chResetInternal"
        Me.chResetInternal.Size = New System.Drawing.Size(232, 16)
        Me.chResetInternal.TabIndex = 28
        Me.chResetInternal.Text = "Highest Internal Camera Temperature"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(64, -16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "lblLensTemp"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(-144, -16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Lens Temperature (ºC) = "
        '
        'chResetAmbient
        '
        Me.chResetAmbient.BackColor = System.Drawing.Color.White
        Me.chResetAmbient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetAmbient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetAmbient.Location = New System.Drawing.Point(8, 128)
        Me.chResetAmbient.Name = "chResetAmbient"
        Me.chResetAmbient.Size = New System.Drawing.Size(232, 16)
        Me.chResetAmbient.TabIndex = 30
        Me.chResetAmbient.Text = "Highest Ambient Temperature"
        '
        'chResetCounter
        '
        Me.chResetCounter.BackColor = System.Drawing.Color.White
        Me.chResetCounter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetCounter.Location = New System.Drawing.Point(8, 32)
        Me.chResetCounter.Name = "chResetCounter"
        Me.chResetCounter.Size = New System.Drawing.Size(232, 16)
        Me.chResetCounter.TabIndex = 30
        Me.chResetCounter.Text = "Runtime Counter"
        '
        'btnResetRecords
        '
        Me.btnResetRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnResetRecords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetRecords.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetRecords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetRecords.Location = New System.Drawing.Point(256, 120)
        Me.btnResetRecords.Name = "btnResetRecords"
        Me.btnResetRecords.Size = New System.Drawing.Size(128, 32)
        Me.btnResetRecords.TabIndex = 34
        Me.btnResetRecords.Text = "Permanently Reset Selected  Records"
        '
        'btnResetAllRecords
        '
        Me.btnResetAllRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnResetAllRecords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetAllRecords.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetAllRecords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetAllRecords.Location = New System.Drawing.Point(256, 168)
        Me.btnResetAllRecords.Name = "btnResetAllRecords"
        Me.btnResetAllRecords.Size = New System.Drawing.Size(128, 32)
        Me.btnResetAllRecords.TabIndex = 34
        Me.btnResetAllRecords.Text = "Permanently Reset All Records"
        '
        'chResetLensTemp
        '
        Me.chResetLensTemp.BackColor = System.Drawing.Color.White
        Me.chResetLensTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetLensTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetLensTemp.Location = New System.Drawing.Point(8, 80)
        Me.chResetLensTemp.Name = "chResetLensTemp"
        Me.chResetLensTemp.Size = New System.Drawing.Size(232, 16)
        Me.chResetLensTemp.TabIndex = 30
        Me.chResetLensTemp.Text = "Highest Lens Temp."
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.btnSerialNumApply)
        Me.GroupBox26.Controls.Add(Me.numSerialNum)
        Me.GroupBox26.Controls.Add(Me.Label58)
        Me.GroupBox26.Controls.Add(Me.txtBuildStatus)
        Me.GroupBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(40, 80)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(248, 168)
        Me.GroupBox26.TabIndex = 55
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Build Status"
        '
        'btnSerialNumApply
        '
        Me.btnSerialNumApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSerialNumApply.BalloonContent = Nothing
        Me.btnSerialNumApply.BalloonTitle = Nothing
        Me.btnSerialNumApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSerialNumApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSerialNumApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSerialNumApply.Location = New System.Drawing.Point(160, 16)
        Me.btnSerialNumApply.Name = "btnSerialNumApply"
        Me.btnSerialNumApply.Size = New System.Drawing.Size(80, 32)
        Me.btnSerialNumApply.TabIndex = 61
        Me.btnSerialNumApply.Text = "Permanently Apply"
        '
        'numSerialNum
        '
        Me.numSerialNum.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.numSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSerialNum.Location = New System.Drawing.Point(96, 24)
        Me.numSerialNum.LowerLimit = 0
        Me.numSerialNum.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSerialNum.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSerialNum.Name = "numSerialNum"
        Me.numSerialNum.Size = New System.Drawing.Size(56, 21)
        Me.numSerialNum.TabIndex = 60
        Me.numSerialNum.Units = Nothing
        Me.numSerialNum.UpperLimit = 0
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(8, 24)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(84, 23)
        Me.Label58.TabIndex = 59
        Me.Label58.Text = "Serial Number"
        '
        'txtBuildStatus
        '
        Me.txtBuildStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuildStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtBuildStatus.Location = New System.Drawing.Point(8, 48)
        Me.txtBuildStatus.Name = "txtBuildStatus"
    End Sub

End Class
End Namespace
