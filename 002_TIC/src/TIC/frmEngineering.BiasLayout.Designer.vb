Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEngineering))
        '
        'Label30
        '
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 23)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Mode 0"
        '
        'grpMode1
        '
        Me.grpMode1.Controls.Add(Me.Label31)
        Me.grpMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode1.Location = New System.Drawing.Point(72, 192)
        Me.grpMode1.Name = "grpMode1"
        Me.grpMode1.Size = New System.Drawing.Size(72, 64)
        Me.grpMode1.TabIndex = 9
        Me.grpMode1.TabStop = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(16, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 23)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Mode 1"
        '
        'grpMode2
        '
        Me.grpMode2.Controls.Add(Me.Label40)
        Me.grpMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode2.Location = New System.Drawing.Point(72, 248)
        Me.grpMode2.Name = "grpMode2"
        Me.grpMode2.Size = New System.Drawing.Size(72, 64)
        Me.grpMode2.TabIndex = 12
        Me.grpMode2.TabStop = False
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(16, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 23)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Mode 2"
        '
        'grpMode3
        '
        Me.grpMode3.Controls.Add(Me.Label43)
        Me.grpMode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode3.Location = New System.Drawing.Point(72, 304)
        Me.grpMode3.Name = "grpMode3"
        Me.grpMode3.Size = New System.Drawing.Size(72, 64)
        Me.grpMode3.TabIndex = 15
        Me.grpMode3.TabStop = False
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(16, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 23)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Mode 3"
        '
        'grpBias0
        '
        Me.grpBias0.Controls.Add(Me.SkimMode0)
        Me.grpBias0.Controls.Add(Me.FidMode0)
        Me.grpBias0.Controls.Add(Me.Label32)
        Me.grpBias0.Controls.Add(Me.Label33)
        Me.grpBias0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBias0.Location = New System.Drawing.Point(280, 112)
        Me.grpBias0.Name = "grpBias0"
        Me.grpBias0.Size = New System.Drawing.Size(280, 88)
        Me.grpBias0.TabIndex = 5
        Me.grpBias0.TabStop = False
        Me.grpBias0.Text = "Bias Settings"
        '
        'SkimMode0
        '
        Me.SkimMode0.BackColor = System.Drawing.Color.White
        Me.SkimMode0.ConversionType = Nothing
        Me.SkimMode0.Counts = CType(0, Short)
        Me.SkimMode0.Location = New System.Drawing.Point(104, 32)
        Me.SkimMode0.MilliVoltsMax = CType(0, Short)
        Me.SkimMode0.MilliVoltsMin = CType(0, Short)
        Me.SkimMode0.Name = "SkimMode0"
        Me.SkimMode0.Size = New System.Drawing.Size(80, 48)
        Me.SkimMode0.TabIndex = 16
        Me.SkimMode0.ToolTip = Nothing
        Me.SkimMode0.TrackBarLargeChange = 5
        Me.SkimMode0.TrackBarSmallChange = 1
        Me.SkimMode0.TrackBarTickFrequency = 1
        Me.SkimMode0.VoltsValue = CType(0, Short)
        '
        'FidMode0
        '
        Me.FidMode0.BackColor = System.Drawing.Color.White
        Me.FidMode0.ConversionType = Nothing
        Me.FidMode0.Counts = CType(0, Short)
        Me.FidMode0.Location = New System.Drawing.Point(8, 32)
        Me.FidMode0.MilliVoltsMax = CType(0, Short)
        Me.FidMode0.MilliVoltsMin = CType(0, Short)
        Me.FidMode0.Name = "FidMode0"
        Me.FidMode0.Size = New System.Drawing.Size(80, 48)
        Me.FidMode0.TabIndex = 15
        Me.FidMode0.ToolTip = Nothing
        Me.FidMode0.TrackBarLargeChange = 5
        Me.FidMode0.TrackBarSmallChange = 1
        Me.FidMode0.TrackBarTickFrequency = 1
        Me.FidMode0.VoltsValue = CType(0, Short)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(96, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 16)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "VSKIMMING (mV)"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 16)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "VFID (mV)"
        '
        'grpBias1
        '
        Me.grpBias1.Controls.Add(Me.SkimMode1)
        Me.grpBias1.Controls.Add(Me.FidMode1)
        Me.grpBias1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBias1.Location = New System.Drawing.Point(280, 192)
        Me.grpBias1.Name = "grpBias1"
        Me.grpBias1.Size = New System.Drawing.Size(280, 64)
        Me.grpBias1.TabIndex = 8
        Me.grpBias1.TabStop = False
        '
        'SkimMode1
        '
        Me.SkimMode1.BackColor = System.Drawing.Color.White
        Me.SkimMode1.Controls.Add(Me.VoltageSpinner1)
        Me.SkimMode1.ConversionType = Nothing
        Me.SkimMode1.Counts = CType(0, Short)
        Me.SkimMode1.Location = New System.Drawing.Point(104, 8)
        Me.SkimMode1.MilliVoltsMax = CType(0, Short)
        Me.SkimMode1.MilliVoltsMin = CType(0, Short)
        Me.SkimMode1.Name = "SkimMode1"
        Me.SkimMode1.Size = New System.Drawing.Size(80, 48)
        Me.SkimMode1.TabIndex = 18
        Me.SkimMode1.ToolTip = Nothing
        Me.SkimMode1.TrackBarLargeChange = 5
        Me.SkimMode1.TrackBarSmallChange = 1
        Me.SkimMode1.TrackBarTickFrequency = 1
        Me.SkimMode1.VoltsValue = CType(0, Short)
        '
        'VoltageSpinner1
        '
        Me.VoltageSpinner1.ConversionType = Nothing
        Me.VoltageSpinner1.Counts = CType(0, Short)
        Me.VoltageSpinner1.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner1.LowerLimit = CType(0, Short)
        Me.VoltageSpinner1.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner1.MilliVolts = CType(0, Short)
        Me.VoltageSpinner1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner1.Name = "VoltageSpinner1"
        Me.VoltageSpinner1.Size = New System.Drawing.Size(80, 21)
        Me.VoltageSpinner1.TabIndex = 13
        Me.VoltageSpinner1.UpperLimit = CType(0, Short)
        '
        'FidMode1
        '
        Me.FidMode1.BackColor = System.Drawing.Color.White
        Me.FidMode1.ConversionType = Nothing
        Me.FidMode1.Counts = CType(0, Short)
        Me.FidMode1.Location = New System.Drawing.Point(8, 8)
        Me.FidMode1.MilliVoltsMax = CType(0, Short)
        Me.FidMode1.MilliVoltsMin = CType(0, Short)
        Me.FidMode1.Name = "FidMode1"
        Me.FidMode1.Size = New System.Drawing.Size(80, 48)
        Me.FidMode1.TabIndex = 17
        Me.FidMode1.ToolTip = Nothing
        Me.FidMode1.TrackBarLargeChange = 5
        Me.FidMode1.TrackBarSmallChange = 1
        Me.FidMode1.TrackBarTickFrequency = 1
        Me.FidMode1.VoltsValue = CType(0, Short)
        '
        'grpBias2
        '
        Me.grpBias2.Controls.Add(Me.SkimMode2)
        Me.grpBias2.Controls.Add(Me.FidMode2)
        Me.grpBias2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBias2.Location = New System.Drawing.Point(280, 248)
        Me.grpBias2.Name = "grpBias2"
        Me.grpBias2.Size = New System.Drawing.Size(280, 64)
        Me.grpBias2.TabIndex = 11
        Me.grpBias2.TabStop = False
        '
        'SkimMode2
        '
        Me.SkimMode2.BackColor = System.Drawing.Color.White
        Me.SkimMode2.Controls.Add(Me.VoltageSpinner2)
        Me.SkimMode2.ConversionType = Nothing
        Me.SkimMode2.Counts = CType(0, Short)
        Me.SkimMode2.Location = New System.Drawing.Point(104, 8)
        Me.SkimMode2.MilliVoltsMax = CType(0, Short)
        Me.SkimMode2.MilliVoltsMin = CType(0, Short)
        Me.SkimMode2.Name = "SkimMode2"
        Me.SkimMode2.Size = New System.Drawing.Size(80, 48)
        Me.SkimMode2.TabIndex = 18
        Me.SkimMode2.ToolTip = Nothing
        Me.SkimMode2.TrackBarLargeChange = 5
        Me.SkimMode2.TrackBarSmallChange = 1
        Me.SkimMode2.TrackBarTickFrequency = 1
        Me.SkimMode2.VoltsValue = CType(0, Short)
        '
        'VoltageSpinner2
        '
        Me.VoltageSpinner2.ConversionType = Nothing
        Me.VoltageSpinner2.Counts = CType(0, Short)
        Me.VoltageSpinner2.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner2.LowerLimit = CType(0, Short)
        Me.VoltageSpinner2.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner2.MilliVolts = CType(0, Short)
        Me.VoltageSpinner2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner2.Name = "VoltageSpinner2"
        Me.VoltageSpinner2.Size = New System.Drawing.Size(80, 21)
        Me.VoltageSpinner2.TabIndex = 13
        Me.VoltageSpinner2.UpperLimit = CType(0, Short)
        '
        'FidMode2
        '
        Me.FidMode2.BackColor = System.Drawing.Color.White
        Me.FidMode2.ConversionType = Nothing
        Me.FidMode2.Counts = CType(0, Short)
        Me.FidMode2.Location = New System.Drawing.Point(8, 8)
        Me.FidMode2.MilliVoltsMax = CType(0, Short)
        Me.FidMode2.MilliVoltsMin = CType(0, Short)
        Me.FidMode2.Name = "FidMode2"
        Me.FidMode2.Size = New System.Drawing.Size(80, 48)
        Me.FidMode2.TabIndex = 17
        Me.FidMode2.ToolTip = Nothing
        Me.FidMode2.TrackBarLargeChange = 5
        Me.FidMode2.TrackBarSmallChange = 1
        Me.FidMode2.TrackBarTickFrequency = 1
        Me.FidMode2.VoltsValue = CType(0, Short)
        '
        'grpBias3
        '
        Me.grpBias3.Controls.Add(Me.SkimMode3)
        Me.grpBias3.Controls.Add(Me.FidMode3)
        Me.grpBias3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBias3.Location = New System.Drawing.Point(280, 304)
        Me.grpBias3.Name = "grpBias3"
        Me.grpBias3.Size = New System.Drawing.Size(280, 64)
        Me.grpBias3.TabIndex = 14
        Me.grpBias3.TabStop = False
        '
        'SkimMode3
        '
        Me.SkimMode3.BackColor = System.Drawing.Color.White
        Me.SkimMode3.Controls.Add(Me.VoltageSpinner3)
        Me.SkimMode3.ConversionType = Nothing
        Me.SkimMode3.Counts = CType(0, Short)
        Me.SkimMode3.Location = New System.Drawing.Point(104, 8)
        Me.SkimMode3.MilliVoltsMax = CType(0, Short)
        Me.SkimMode3.MilliVoltsMin = CType(0, Short)
        Me.SkimMode3.Name = "SkimMode3"
        Me.SkimMode3.Size = New System.Drawing.Size(80, 48)
        Me.SkimMode3.TabIndex = 18
        Me.SkimMode3.ToolTip = Nothing
        Me.SkimMode3.TrackBarLargeChange = 5
        Me.SkimMode3.TrackBarSmallChange = 1
        Me.SkimMode3.TrackBarTickFrequency = 1
        Me.SkimMode3.VoltsValue = CType(0, Short)
        '
        'VoltageSpinner3
        '
        Me.VoltageSpinner3.ConversionType = Nothing
        Me.VoltageSpinner3.Counts = CType(0, Short)
        Me.VoltageSpinner3.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner3.LowerLimit = CType(0, Short)
        Me.VoltageSpinner3.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner3.MilliVolts = CType(0, Short)
        Me.VoltageSpinner3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner3.Name = "VoltageSpinner3"
        Me.VoltageSpinner3.Size = New System.Drawing.Size(80, 21)
        Me.VoltageSpinner3.TabIndex = 13
        Me.VoltageSpinner3.UpperLimit = CType(0, Short)
        '
        'FidMode3
        '
        Me.FidMode3.BackColor = System.Drawing.Color.White
        Me.FidMode3.ConversionType = Nothing
        Me.FidMode3.Counts = CType(0, Short)
        Me.FidMode3.Location = New System.Drawing.Point(8, 8)
        Me.FidMode3.MilliVoltsMax = CType(0, Short)
        Me.FidMode3.MilliVoltsMin = CType(0, Short)
        Me.FidMode3.Name = "FidMode3"
        Me.FidMode3.Size = New System.Drawing.Size(80, 48)
        Me.FidMode3.TabIndex = 17
        Me.FidMode3.ToolTip = Nothing
        Me.FidMode3.TrackBarLargeChange = 5
        Me.FidMode3.TrackBarSmallChange = 1
        Me.FidMode3.TrackBarTickFrequency = 1
        Me.FidMode3.VoltsValue = CType(0, Short)
        '
        'grpInt3
        '
        Me.grpInt3.Controls.Add(Me.rdShort_int_mode_3)
        Me.grpInt3.Controls.Add(Me.rdLong_int_mode_3)
        Me.grpInt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInt3.Location = New System.Drawing.Point(136, 304)
        Me.grpInt3.Name = "grpInt3"
        Me.grpInt3.Size = New System.Drawing.Size(152, 64)
        Me.grpInt3.TabIndex = 13
        Me.grpInt3.TabStop = False
        '
        'rdShort_int_mode_3
        '
        Me.rdShort_int_mode_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdShort_int_mode_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdShort_int_mode_3.Location = New System.Drawing.Point(16, 16)
        Me.rdShort_int_mode_3.Name = "rdShort_int_mode_3"
        Me.rdShort_int_mode_3.Size = New System.Drawing.Size(56, 24)
        Me.rdShort_int_mode_3.TabIndex = 1
        Me.rdShort_int_mode_3.Text = "Short"
        '
        'rdLong_int_mode_3
        '
        Me.rdLong_int_mode_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdLong_int_mode_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdLong_int_mode_3.Location = New System.Drawing.Point(72, 16)
        Me.rdLong_int_mode_3.Name = "rdLong_int_mode_3"
        Me.rdLong_int_mode_3.Size = New System.Drawing.Size(56, 24)
        Me.rdLong_int_mode_3.TabIndex = 0
        Me.rdLong_int_mode_3.Text = "Long"
        '
        'grpInt2
        '
        Me.grpInt2.Controls.Add(Me.rdShort_int_mode_2)
        Me.grpInt2.Controls.Add(Me.rdLong_int_mode_2)
        Me.grpInt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInt2.Location = New System.Drawing.Point(136, 248)
        Me.grpInt2.Name = "grpInt2"
        Me.grpInt2.Size = New System.Drawing.Size(152, 64)
        Me.grpInt2.TabIndex = 10
        Me.grpInt2.TabStop = False
        '
        'rdShort_int_mode_2
        '
        Me.rdShort_int_mode_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdShort_int_mode_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdShort_int_mode_2.Location = New System.Drawing.Point(16, 16)
        Me.rdShort_int_mode_2.Name = "rdShort_int_mode_2"
        Me.rdShort_int_mode_2.Size = New System.Drawing.Size(56, 24)
        Me.rdShort_int_mode_2.TabIndex = 1
        Me.rdShort_int_mode_2.Text = "Short"
        '
        'rdLong_int_mode_2
        '
        Me.rdLong_int_mode_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdLong_int_mode_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdLong_int_mode_2.Location = New System.Drawing.Point(72, 16)
        Me.rdLong_int_mode_2.Name = "rdLong_int_mode_2"
        Me.rdLong_int_mode_2.Size = New System.Drawing.Size(56, 24)
        Me.rdLong_int_mode_2.TabIndex = 0
        Me.rdLong_int_mode_2.Text = "Long"
        '
        'grpInt1
        '
        Me.grpInt1.Controls.Add(Me.rdShort_int_mode_1)
        Me.grpInt1.Controls.Add(Me.rdLong_int_mode_1)
        Me.grpInt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInt1.Location = New System.Drawing.Point(136, 192)
        Me.grpInt1.Name = "grpInt1"
        Me.grpInt1.Size = New System.Drawing.Size(152, 64)
        Me.grpInt1.TabIndex = 7
        Me.grpInt1.TabStop = False
        '
        'rdShort_int_mode_1
        '
        Me.rdShort_int_mode_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdShort_int_mode_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdShort_int_mode_1.Location = New System.Drawing.Point(16, 16)
        Me.rdShort_int_mode_1.Name = "rdShort_int_mode_1"
        Me.rdShort_int_mode_1.Size = New System.Drawing.Size(56, 24)
        Me.rdShort_int_mode_1.TabIndex = 1
        Me.rdShort_int_mode_1.Text = "Short"
        '
        'rdLong_int_mode_1
        '
        Me.rdLong_int_mode_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdLong_int_mode_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdLong_int_mode_1.Location = New System.Drawing.Point(72, 16)
        Me.rdLong_int_mode_1.Name = "rdLong_int_mode_1"
        Me.rdLong_int_mode_1.Size = New System.Drawing.Size(56, 24)
        Me.rdLong_int_mode_1.TabIndex = 0
        Me.rdLong_int_mode_1.Text = "Long"
        '
        'grpInt0
        '
        Me.grpInt0.Controls.Add(Me.rdShort_int_mode_0)
        Me.grpInt0.Controls.Add(Me.rdLong_int_mode_0)
        Me.grpInt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInt0.Location = New System.Drawing.Point(136, 112)
        Me.grpInt0.Name = "grpInt0"
        Me.grpInt0.Size = New System.Drawing.Size(152, 88)
        Me.grpInt0.TabIndex = 4
        Me.grpInt0.TabStop = False
        Me.grpInt0.Text = "Integration"
        '
        'rdShort_int_mode_0
        '
        Me.rdShort_int_mode_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdShort_int_mode_0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdShort_int_mode_0.Location = New System.Drawing.Point(16, 24)
        Me.rdShort_int_mode_0.Name = "rdShort_int_mode_0"
        Me.rdShort_int_mode_0.Size = New System.Drawing.Size(56, 24)
        Me.rdShort_int_mode_0.TabIndex = 1
        Me.rdShort_int_mode_0.Text = "Short"
        '
        'rdLong_int_mode_0
        '
        Me.rdLong_int_mode_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdLong_int_mode_0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdLong_int_mode_0.Location = New System.Drawing.Point(72, 24)
        Me.rdLong_int_mode_0.Name = "rdLong_int_mode_0"
        Me.rdLong_int_mode_0.Size = New System.Drawing.Size(56, 24)
        Me.rdLong_int_mode_0.TabIndex = 0
        Me.rdLong_int_mode_0.Text = "Long"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chSensitivity_mode_auto)
        Me.GroupBox8.Controls.Add(Me.chDspPolling)
        Me.GroupBox8.Controls.Add(Me.chDspReset)
        Me.GroupBox8.Controls.Add(Me.btnModesSensitivity)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(200, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(304, 88)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Auto-Sensitivity Mode"
        '
        'chSensitivity_mode_auto
        '
        Me.chSensitivity_mode_auto.BackColor = System.Drawing.SystemColors.Info
        Me.chSensitivity_mode_auto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSensitivity_mode_auto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSensitivity_mode_auto.ForeColor = System.Drawing.SystemColors.Desktop
        Me.chSensitivity_mode_auto.Location = New System.Drawing.Point(16, 16)
        Me.chSensitivity_mode_auto.Name = "chSensitivity_mode_auto"
        Me.chSensitivity_mode_auto.Size = New System.Drawing.Size(64, 32)
        Me.chSensitivity_mode_auto.TabIndex = 19
        Me.chSensitivity_mode_auto.Text = "Enable"
        '
        'chDspPolling
        '
        Me.chDspPolling.BackColor = System.Drawing.Color.White
        Me.chDspPolling.Checked = True
        Me.chDspPolling.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chDspPolling.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDspPolling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chDspPolling.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chDspPolling.Location = New System.Drawing.Point(80, 16)
        Me.chDspPolling.Name = "chDspPolling"
        Me.chDspPolling.Size = New System.Drawing.Size(96, 32)
        Me.chDspPolling.TabIndex = 19
        Me.chDspPolling.Text = "Enable DSP Status Polling"
        '
        'chDspReset
        '
        Me.chDspReset.BackColor = System.Drawing.Color.White
        Me.chDspReset.Checked = True
        Me.chDspReset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chDspReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDspReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chDspReset.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chDspReset.Location = New System.Drawing.Point(184, 8)
        Me.chDspReset.Name = "chDspReset"
        Me.chDspReset.Size = New System.Drawing.Size(104, 48)
        Me.chDspReset.TabIndex = 19
        Me.chDspReset.Text = "Auto DSP reset due to Comms Failure"
        '
        'btnModesSensitivity
        '
        Me.btnModesSensitivity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnModesSensitivity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModesSensitivity.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModesSensitivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModesSensitivity.Location = New System.Drawing.Point(40, 56)
        Me.btnModesSensitivity.Name = "btnModesSensitivity"
        Me.btnModesSensitivity.Size = New System.Drawing.Size(184, 24)
        Me.btnModesSensitivity.TabIndex = 58
        Me.btnModesSensitivity.Text = "Temporarily apply to Camera"
        '
        'pixelContextMenu
        '
        Me.pixelContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGoTo, Me.mnuRestore})
        '
        'mnuGoTo
        '
        Me.mnuGoTo.Index = 0
        Me.mnuGoTo.Text = "Review"
        '
        'mnuRestore
        '
        Me.mnuRestore.Index = 1
        Me.mnuRestore.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuRestore.Text = "Restore"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(0, 459)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(758, 32)
        Me.btnSave.TabIndex = 60
        Me.btnSave.Text = "Save Settings Currently Stored in Camera Permanently"
        '
        'BalloonToolTip
        '
        Me.BalloonToolTip.ThreadID = 0
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.mItemRefresh, Me.MenuItem1})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItemOpenFile, Me.MenuItem7, Me.mItemSaveFile, Me.MenuItem2})
        Me.MenuItem4.Text = "File"
        '
        'mItemOpenFile
        '
        Me.mItemOpenFile.Index = 0
        Me.mItemOpenFile.Text = "Open"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mItemSaveFile
        '
        Me.mItemSaveFile.Index = 2
        Me.mItemSaveFile.Text = "Save As..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "E&xit Engineering"
        '
        'mItemRefresh
        '
        Me.mItemRefresh.Index = 1
        Me.mItemRefresh.Text = "Camera Refresh"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmEnableLog, Me.mItmLog})
        Me.MenuItem1.Text = "Log"
        '
        'mItmEnableLog
        '
        Me.mItmEnableLog.Index = 0
        Me.mItmEnableLog.Text = "Enabled"
        '
        'mItmLog
        '
        Me.mItmLog.Index = 1
        Me.mItmLog.Text = "View"
        '
        'imgFlags
        '
        Me.imgFlags.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgFlags.ImageStream = CType(resources.GetObject("imgFlags.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFlags.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmEngineering
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(758, 491)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.engineeringTab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu
        Me.Name = "frmEngineering"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Engineering"
        Me.engineeringTab.ResumeLayout(False)
        Me.tabCalibration.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.grpChangeMode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpDynamicCal.ResumeLayout(False)
        CType(Me.numDynCalRate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDynCalRate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDynCalRate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDynCalRate4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHisto.ResumeLayout(False)
        Me.grpCalVolts.ResumeLayout(False)
        Me.grpInt.ResumeLayout(False)
        Me.grpFactCal.ResumeLayout(False)
        CType(Me.numCalibColdTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCalibHotTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDSP.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.numMinDynamicRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEqualisationThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.numSaturatedPixelB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSaturatedPixelA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.numZoneSizeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numZoneSizeA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.numHistogramRangeHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHistogramRangeLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        CType(Me.numSpatialFilterMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTemporalFilterMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGammaFilterMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.numMode0_Upper_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMode1_Upper_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMode2_Upper_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMode2_Return_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMode0_Return_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMode1_Return_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.numCentreArea_indication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpotArea_indication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.numTempColWord0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTempColWord2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTempColWord3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTempColWord1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDisplaySettings.ResumeLayout(False)
        Me.grpCameraLanguage.ResumeLayout(False)
        Me.grpAuthorisation.ResumeLayout(False)
        Me.grpShowOnCameraDisplay.ResumeLayout(False)
        Me.grpTempUnits.ResumeLayout(False)
        Me.grpScreenColourSettings.ResumeLayout(False)
        CType(Me.numUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPixel.ResumeLayout(False)
        CType(Me.deadPixDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEdit.ResumeLayout(False)
        CType(Me.numCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMoveCursor.ResumeLayout(False)
        Me.grpPixCorrection.ResumeLayout(False)
        CType(Me.killPixDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNetwork.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numIPaddress_byte3_LSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIPaddress_byte2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIPaddress_byte1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIPaddress_byte0_MSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte5_LSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMACaddress_byte0_MSB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.tabSystem.ResumeLayout(False)
        Me.grpbox.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.tabTimeDate.ResumeLayout(False)
        Me.grpDateTime.ResumeLayout(False)
        Me.GroupBox39.ResumeLayout(False)
        CType(Me.numHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox40.ResumeLayout(False)
        CType(Me.numMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox41.ResumeLayout(False)
        CType(Me.numSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTemp.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.numHeatsink_too_hot_temp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPeltier_too_hot_temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCurrentTemps.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.numHumidityWarningThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHumidityResetThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMode.ResumeLayout(False)
        Me.grpModes.ResumeLayout(False)
        Me.grpMode0.ResumeLayout(False)
        Me.grpMode1.ResumeLayout(False)
        Me.grpMode2.ResumeLayout(False)
        Me.grpMode3.ResumeLayout(False)
        Me.grpBias0.ResumeLayout(False)
        Me.grpBias1.ResumeLayout(False)
        Me.SkimMode1.ResumeLayout(False)
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBias2.ResumeLayout(False)
        Me.SkimMode2.ResumeLayout(False)
        CType(Me.VoltageSpinner2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBias3.ResumeLayout(False)
        Me.SkimMode3.ResumeLayout(False)
        CType(Me.VoltageSpinner3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInt3.ResumeLayout(False)
        Me.grpInt2.ResumeLayout(False)
        Me.grpInt1.ResumeLayout(False)
        Me.grpInt0.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
