Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '
        'numDynCalRate4
        '
        Me.numDynCalRate4.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numDynCalRate4.Name = "numDynCalRate4"
        Me.numDynCalRate4.Size = New System.Drawing.Size(56, 21)
        Me.numDynCalRate4.TabIndex = 11
        Me.numDynCalRate4.Units = Nothing
        Me.numDynCalRate4.UpperLimit = 0
        '
        'grpHisto
        '
        Me.grpHisto.Controls.Add(Me.btnDisplayHistogram)
        Me.grpHisto.Controls.Add(Me.btnRemoveHistogram)
        Me.grpHisto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHisto.ForeColor = System.Drawing.Color.Black
        Me.grpHisto.Location = New System.Drawing.Point(488, 256)
        Me.grpHisto.Name = "grpHisto"
        Me.grpHisto.Size = New System.Drawing.Size(256, 176)
        Me.grpHisto.TabIndex = 1
        Me.grpHisto.TabStop = False
        Me.grpHisto.Text = "Calibration Status Histogram"
        '
        'btnDisplayHistogram
        '
        Me.btnDisplayHistogram.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDisplayHistogram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayHistogram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayHistogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayHistogram.Location = New System.Drawing.Point(24, 32)
        Me.btnDisplayHistogram.Name = "btnDisplayHistogram"
        Me.btnDisplayHistogram.Size = New System.Drawing.Size(88, 136)
        Me.btnDisplayHistogram.TabIndex = 11
        Me.btnDisplayHistogram.Text = "Display Histogram"
        '
        'btnRemoveHistogram
        '
        Me.btnRemoveHistogram.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRemoveHistogram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveHistogram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRemoveHistogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveHistogram.Location = New System.Drawing.Point(128, 32)
        Me.btnRemoveHistogram.Name = "btnRemoveHistogram"
        Me.btnRemoveHistogram.Size = New System.Drawing.Size(96, 136)
        Me.btnRemoveHistogram.TabIndex = 11
        Me.btnRemoveHistogram.Text = "Remove Histogram"
        '
        'grpCalVolts
        '
        Me.grpCalVolts.Controls.Add(Me.grpInt)
        Me.grpCalVolts.Controls.Add(Me.numPeltier_set_point)
        Me.grpCalVolts.Controls.Add(Me.numVSkimming)
        Me.grpCalVolts.Controls.Add(Me.numVfid)
        Me.grpCalVolts.Controls.Add(Me.Label17)
        Me.grpCalVolts.Controls.Add(Me.Label3)
        Me.grpCalVolts.Controls.Add(Me.Label2)
        Me.grpCalVolts.Controls.Add(Me.btnCalibVoltsWrite)
        Me.grpCalVolts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCalVolts.Location = New System.Drawing.Point(8, 256)
        Me.grpCalVolts.Name = "grpCalVolts"
        Me.grpCalVolts.Size = New System.Drawing.Size(472, 176)
        Me.grpCalVolts.TabIndex = 1
        Me.grpCalVolts.TabStop = False
        Me.grpCalVolts.Text = "Mode Specific Settings"
        '
        'grpInt
        '
        Me.grpInt.Controls.Add(Me.optCalIntShort)
        Me.grpInt.Controls.Add(Me.optCalIntLong)
        Me.grpInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInt.Location = New System.Drawing.Point(16, 24)
        Me.grpInt.Name = "grpInt"
        Me.grpInt.Size = New System.Drawing.Size(88, 96)
        Me.grpInt.TabIndex = 64
        Me.grpInt.TabStop = False
        Me.grpInt.Text = "Integration Time"
        '
        'optCalIntShort
        '
        Me.optCalIntShort.BackColor = System.Drawing.SystemColors.Info
        Me.optCalIntShort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCalIntShort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalIntShort.Location = New System.Drawing.Point(8, 40)
        Me.optCalIntShort.Name = "optCalIntShort"
        Me.optCalIntShort.Size = New System.Drawing.Size(56, 24)
        Me.optCalIntShort.TabIndex = 1
        Me.optCalIntShort.Text = "Short"
        '
        'optCalIntLong
        '
        Me.optCalIntLong.BackColor = System.Drawing.SystemColors.Info
        Me.optCalIntLong.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCalIntLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalIntLong.Location = New System.Drawing.Point(8, 64)
        Me.optCalIntLong.Name = "optCalIntLong"
        Me.optCalIntLong.Size = New System.Drawing.Size(56, 24)
        Me.optCalIntLong.TabIndex = 0
        Me.optCalIntLong.Text = "Long"
        '
        'numPeltier_set_point
        '
        Me.numPeltier_set_point.BackColor = System.Drawing.Color.White
        Me.numPeltier_set_point.ConversionType = Nothing
        Me.numPeltier_set_point.Counts = 0
        Me.numPeltier_set_point.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPeltier_set_point.Location = New System.Drawing.Point(344, 72)
        Me.numPeltier_set_point.MilliVoltsMax = 0
        Me.numPeltier_set_point.MilliVoltsMin = 0
        Me.numPeltier_set_point.Name = "numPeltier_set_point"
        Me.numPeltier_set_point.Size = New System.Drawing.Size(104, 56)
        Me.numPeltier_set_point.TabIndex = 63
        Me.numPeltier_set_point.ToolTip = Nothing
        Me.numPeltier_set_point.TrackBarLargeChange = 5
        Me.numPeltier_set_point.TrackBarSmallChange = 1
        Me.numPeltier_set_point.TrackBarTickFrequency = 1
        Me.numPeltier_set_point.VoltsValue = 0
        '
        'numVSkimming
        '
        Me.numVSkimming.BackColor = System.Drawing.Color.White
        Me.numVSkimming.ConversionType = Nothing
        Me.numVSkimming.Counts = 0
        Me.numVSkimming.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numVSkimming.Location = New System.Drawing.Point(232, 72)
        Me.numVSkimming.MilliVoltsMax = 0
        Me.numVSkimming.MilliVoltsMin = 0
        Me.numVSkimming.Name = "numVSkimming"
        Me.numVSkimming.Size = New System.Drawing.Size(88, 56)
        Me.numVSkimming.TabIndex = 62
        Me.numVSkimming.ToolTip = Nothing
        Me.numVSkimming.TrackBarLargeChange = 5
        Me.numVSkimming.TrackBarSmallChange = 1
        Me.numVSkimming.TrackBarTickFrequency = 1
        Me.numVSkimming.VoltsValue = 0
        '
        'numVfid
        '
        Me.numVfid.BackColor = System.Drawing.Color.White
        Me.numVfid.ConversionType = Nothing
        Me.numVfid.Counts = 0
        Me.numVfid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numVfid.Location = New System.Drawing.Point(120, 72)
        Me.numVfid.MilliVoltsMax = 0
        Me.numVfid.MilliVoltsMin = 0
        Me.numVfid.Name = "numVfid"
        Me.numVfid.Size = New System.Drawing.Size(96, 56)
        Me.numVfid.TabIndex = 61
        Me.numVfid.ToolTip = Nothing
        Me.numVfid.TrackBarLargeChange = 5
        Me.numVfid.TrackBarSmallChange = 1
        Me.numVfid.TrackBarTickFrequency = 1
        Me.numVfid.VoltsValue = 0
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(368, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 32)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Peltier Set Point (mV)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(264, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 32)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "SKIMMING (mV)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "FID (mV)"
        '
        'btnCalibVoltsWrite
        '
        Me.btnCalibVoltsWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCalibVoltsWrite.BalloonContent = Nothing
        Me.btnCalibVoltsWrite.BalloonTitle = Nothing
        Me.btnCalibVoltsWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalibVoltsWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalibVoltsWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalibVoltsWrite.Location = New System.Drawing.Point(48, 144)
        Me.btnCalibVoltsWrite.Name = "btnCalibVoltsWrite"
        Me.btnCalibVoltsWrite.Size = New System.Drawing.Size(344, 24)
        Me.btnCalibVoltsWrite.TabIndex = 12
        Me.btnCalibVoltsWrite.Text = "Temporarily apply to Camera"
        '
        'grpFactCal
        '
        Me.grpFactCal.Controls.Add(Me.btnTempSave)
        Me.grpFactCal.Controls.Add(Me.btnFactoryCal)
        Me.grpFactCal.Controls.Add(Me.lblCurrentMode)
        Me.grpFactCal.Controls.Add(Me.Label38)
        Me.grpFactCal.Controls.Add(Me.numCalibColdTemp)
        Me.grpFactCal.Controls.Add(Me.numCalibHotTemp)
        Me.grpFactCal.Controls.Add(Me.Label39)
        Me.grpFactCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFactCal.ForeColor = System.Drawing.Color.Black
        Me.grpFactCal.Location = New System.Drawing.Point(8, 80)
        Me.grpFactCal.Name = "grpFactCal"
        Me.grpFactCal.Size = New System.Drawing.Size(328, 112)
        Me.grpFactCal.TabIndex = 0
        Me.grpFactCal.TabStop = False
        Me.grpFactCal.Text = "Factory Calibration"
        '
        'btnTempSave
        '
        Me.btnTempSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnTempSave.BalloonContent = Nothing
        Me.btnTempSave.BalloonTitle = Nothing
        Me.btnTempSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTempSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTempSave.Location = New System.Drawing.Point(224, 48)
        Me.btnTempSave.Name = "btnTempSave"
        Me.btnTempSave.Size = New System.Drawing.Size(80, 23)
        Me.btnTempSave.TabIndex = 29
        Me.btnTempSave.Text = "Temp Save"
        '
        'btnFactoryCal
        '
        Me.btnFactoryCal.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFactoryCal.BalloonContent = Nothing
        Me.btnFactoryCal.BalloonTitle = Nothing
        Me.btnFactoryCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFactoryCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFactoryCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFactoryCal.Location = New System.Drawing.Point(40, 80)
        Me.btnFactoryCal.Name = "btnFactoryCal"
        Me.btnFactoryCal.Size = New System.Drawing.Size(112, 24)
        Me.btnFactoryCal.TabIndex = 28
        Me.btnFactoryCal.Text = "Start"
        '
        'lblCurrentMode
        '
        Me.lblCurrentMode.Enabled = False
        Me.lblCurrentMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentMode.Location = New System.Drawing.Point(40, 16)
        Me.lblCurrentMode.Name = "lblCurrentMode"
        Me.lblCurrentMode.Size = New System.Drawing.Size(168, 16)
        Me.lblCurrentMode.TabIndex = 27
        Me.lblCurrentMode.Text = "Mode"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 32)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 16)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "Cold Temp (ºC) "
        '
        'numCalibColdTemp
        '
        Me.numCalibColdTemp.BackColor = System.Drawing.SystemColors.Info
        Me.numCalibColdTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCalibColdTemp.Location = New System.Drawing.Point(16, 48)
        Me.numCalibColdTemp.LowerLimit = 0
        Me.numCalibColdTemp.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCalibColdTemp.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCalibColdTemp.Name = "numCalibColdTemp"
        Me.numCalibColdTemp.Size = New System.Drawing.Size(64, 21)
        Me.numCalibColdTemp.TabIndex = 25
        Me.numCalibColdTemp.Units = Nothing
        Me.numCalibColdTemp.UpperLimit = 0
        '
        'numCalibHotTemp
        '
        Me.numCalibHotTemp.BackColor = System.Drawing.SystemColors.Info
        Me.numCalibHotTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCalibHotTemp.Location = New System.Drawing.Point(112, 48)
        Me.numCalibHotTemp.LowerLimit = 0
        Me.numCalibHotTemp.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCalibHotTemp.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCalibHotTemp.Name = "numCalibHotTemp"
        Me.numCalibHotTemp.Size = New System.Drawing.Size(64, 21)
        Me.numCalibHotTemp.TabIndex = 25
        Me.numCalibHotTemp.Units = Nothing
        Me.numCalibHotTemp.UpperLimit = 0
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(112, 32)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 16)
        Me.Label39.TabIndex = 26
        Me.Label39.Text = "Hot Temp (ºC) "
        '
        'tabDSP
        '
        Me.tabDSP.BackColor = System.Drawing.Color.White
        Me.tabDSP.Controls.Add(Me.GroupBox11)
        Me.tabDSP.Controls.Add(Me.GroupBox7)
        Me.tabDSP.Controls.Add(Me.GroupBox6)
        Me.tabDSP.Controls.Add(Me.GroupBox3)
        Me.tabDSP.Controls.Add(Me.btnDspWrite)
        Me.tabDSP.Controls.Add(Me.GroupBox21)
        Me.tabDSP.Controls.Add(Me.GroupBox19)
        Me.tabDSP.Controls.Add(Me.GroupBox37)
        Me.tabDSP.Controls.Add(Me.GroupBox5)
        Me.tabDSP.Controls.Add(Me.GroupBox2)
        Me.tabDSP.Controls.Add(Me.btnDisplayMTF)
        Me.tabDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDSP.Location = New System.Drawing.Point(4, 27)
        Me.tabDSP.Name = "tabDSP"
        Me.tabDSP.Size = New System.Drawing.Size(750, 460)
        Me.tabDSP.TabIndex = 5
        Me.tabDSP.Text = "DSP"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label74)
        Me.GroupBox11.Controls.Add(Me.Label75)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.numMinDynamicRange)
        Me.GroupBox11.Controls.Add(Me.Label73)
        Me.GroupBox11.Controls.Add(Me.numEqualisationThreshold)
        Me.GroupBox11.Location = New System.Drawing.Point(376, 152)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(280, 56)
        Me.GroupBox11.TabIndex = 71
        Me.GroupBox11.TabStop = False
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(192, 24)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(40, 16)
        Me.Label74.TabIndex = 70
        Me.Label74.Text = " (ºC )"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(64, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(40, 16)
        Me.Label75.TabIndex = 69
        Me.Label75.Text = " (ºC )"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(136, 8)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(136, 16)
        Me.Label72.TabIndex = 65
        Me.Label72.Text = "Equalisation Threshold"
        '
        'numMinDynamicRange
        '
        Me.numMinDynamicRange.BackColor = System.Drawing.SystemColors.Info
        Me.numMinDynamicRange.Location = New System.Drawing.Point(8, 24)
        Me.numMinDynamicRange.LowerLimit = 0
        Me.numMinDynamicRange.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMinDynamicRange.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMinDynamicRange.Name = "numMinDynamicRange"
        Me.numMinDynamicRange.Size = New System.Drawing.Size(56, 21)
        Me.numMinDynamicRange.TabIndex = 67
        Me.numMinDynamicRange.Units = Nothing
        Me.numMinDynamicRange.UpperLimit = 0
        Me.numMinDynamicRange.Value = New System.Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 8)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 16)
        Me.Label73.TabIndex = 64
        Me.Label73.Text = "Min. Dynamic Range"
        '
        'numEqualisationThreshold
        '
        Me.numEqualisationThreshold.BackColor = System.Drawing.SystemColors.Info
        Me.numEqualisationThreshold.Location = New System.Drawing.Point(136, 24)
        Me.numEqualisationThreshold.LowerLimit = 0
        Me.numEqualisationThreshold.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numEqualisationThreshold.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numEqualisationThreshold.Name = "numEqualisationThreshold"
        Me.numEqualisationThreshold.Size = New System.Drawing.Size(56, 21)
        Me.numEqualisationThreshold.TabIndex = 66
        Me.numEqualisationThreshold.Units = Nothing
        Me.numEqualisationThreshold.UpperLimit = 0
        Me.numEqualisationThreshold.Value = New System.Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.numSaturatedPixelB)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.numSaturatedPixelA)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Location = New System.Drawing.Point(472, 216)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(80, 160)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Saturated Pixel %"
        '
        'numSaturatedPixelB
        '
        Me.numSaturatedPixelB.BackColor = System.Drawing.SystemColors.Info
        Me.numSaturatedPixelB.Location = New System.Drawing.Point(8, 120)
        Me.numSaturatedPixelB.LowerLimit = 0
        Me.numSaturatedPixelB.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSaturatedPixelB.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSaturatedPixelB.Name = "numSaturatedPixelB"
        Me.numSaturatedPixelB.Size = New System.Drawing.Size(56, 21)
        Me.numSaturatedPixelB.TabIndex = 64
        Me.numSaturatedPixelB.Units = Nothing
        Me.numSaturatedPixelB.UpperLimit = 0
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 96)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 63
        Me.Label70.Text = "B"
        '
        'numSaturatedPixelA
        '
        Me.numSaturatedPixelA.BackColor = System.Drawing.SystemColors.Info
        Me.numSaturatedPixelA.Location = New System.Drawing.Point(8, 64)
        Me.numSaturatedPixelA.LowerLimit = 0
        Me.numSaturatedPixelA.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSaturatedPixelA.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSaturatedPixelA.Name = "numSaturatedPixelA"
        Me.numSaturatedPixelA.Size = New System.Drawing.Size(56, 21)
        Me.numSaturatedPixelA.TabIndex = 62
        Me.numSaturatedPixelA.Units = Nothing
        Me.numSaturatedPixelA.UpperLimit = 0
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 40)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 16)
        Me.Label71.TabIndex = 59
        Me.Label71.Text = "A"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.numZoneSizeB)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.numZoneSizeA)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Location = New System.Drawing.Point(576, 216)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(80, 160)
        Me.GroupBox6.TabIndex = 62
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Zone Size"
        '
        'numZoneSizeB
        '
        Me.numZoneSizeB.BackColor = System.Drawing.SystemColors.Info
        Me.numZoneSizeB.Location = New System.Drawing.Point(8, 120)
        Me.numZoneSizeB.LowerLimit = 0
        Me.numZoneSizeB.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numZoneSizeB.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numZoneSizeB.Name = "numZoneSizeB"
        Me.numZoneSizeB.Size = New System.Drawing.Size(56, 21)
        Me.numZoneSizeB.TabIndex = 64
        Me.numZoneSizeB.Units = Nothing
        Me.numZoneSizeB.UpperLimit = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "B"
        '
        'numZoneSizeA
        '
        Me.numZoneSizeA.BackColor = System.Drawing.SystemColors.Info
        Me.numZoneSizeA.Location = New System.Drawing.Point(8, 64)
        Me.numZoneSizeA.LowerLimit = 0
        Me.numZoneSizeA.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numZoneSizeA.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numZoneSizeA.Name = "numZoneSizeA"
        Me.numZoneSizeA.Size = New System.Drawing.Size(56, 21)
        Me.numZoneSizeA.TabIndex = 62
        Me.numZoneSizeA.Units = Nothing
        Me.numZoneSizeA.UpperLimit = 0
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 40)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 16)
        Me.Label53.TabIndex = 59
        Me.Label53.Text = "A"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.numHistogramRangeHigh)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.numHistogramRangeLow)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Location = New System.Drawing.Point(376, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(80, 160)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Histogram Range %"
        '
        'numHistogramRangeHigh
        '
        Me.numHistogramRangeHigh.BackColor = System.Drawing.SystemColors.Info
        Me.numHistogramRangeHigh.Location = New System.Drawing.Point(8, 64)
        Me.numHistogramRangeHigh.LowerLimit = 0
        Me.numHistogramRangeHigh.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHistogramRangeHigh.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHistogramRangeHigh.Name = "numHistogramRangeHigh"
        Me.numHistogramRangeHigh.Size = New System.Drawing.Size(56, 21)
        Me.numHistogramRangeHigh.TabIndex = 64
        Me.numHistogramRangeHigh.Units = Nothing
        Me.numHistogramRangeHigh.UpperLimit = 0
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(8, 40)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(48, 16)
        Me.Label52.TabIndex = 63
        Me.Label52.Text = "High"
        '
        'numHistogramRangeLow
        '
        Me.numHistogramRangeLow.BackColor = System.Drawing.SystemColors.Info
        Me.numHistogramRangeLow.Location = New System.Drawing.Point(8, 120)
        Me.numHistogramRangeLow.LowerLimit = 0
        Me.numHistogramRangeLow.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHistogramRangeLow.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHistogramRangeLow.Name = "numHistogramRangeLow"
        Me.numHistogramRangeLow.Size = New System.Drawing.Size(56, 21)
        Me.numHistogramRangeLow.TabIndex = 62
        Me.numHistogramRangeLow.Units = Nothing
        Me.numHistogramRangeLow.UpperLimit = 0
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 96)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 16)
        Me.Label50.TabIndex = 59
        Me.Label50.Text = "Low"
        '
        'btnDspWrite
        '
        Me.btnDspWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDspWrite.BalloonContent = Nothing
        Me.btnDspWrite.BalloonTitle = Nothing
        Me.btnDspWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDspWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDspWrite.Location = New System.Drawing.Point(64, 384)
        Me.btnDspWrite.Name = "btnDspWrite"
        Me.btnDspWrite.Size = New System.Drawing.Size(592, 40)
        Me.btnDspWrite.TabIndex = 60
        Me.btnDspWrite.Text = "Temporarily apply to Camera"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.numSpatialFilterMode)
        Me.GroupBox21.Controls.Add(Me.ch_spatialFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.Label28)
        Me.GroupBox21.Controls.Add(Me.Label29)
        Me.GroupBox21.Controls.Add(Me.Label6)
        Me.GroupBox21.Controls.Add(Me.Label37)
        Me.GroupBox21.Controls.Add(Me.Label49)
        Me.GroupBox21.Controls.Add(Me.ch_temporalFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.ch_GammaFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.numTemporalFilterMode)
        Me.GroupBox21.Controls.Add(Me.numGammaFilterMode)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox21.Location = New System.Drawing.Point(296, 56)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(360, 88)
        Me.GroupBox21.TabIndex = 55
        Me.GroupBox21.TabStop = False
        '
        'numSpatialFilterMode
        '
        Me.numSpatialFilterMode.BackColor = System.Drawing.SystemColors.Info
        Me.numSpatialFilterMode.Location = New System.Drawing.Point(72, 56)
        Me.numSpatialFilterMode.LowerLimit = 0
        Me.numSpatialFilterMode.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSpatialFilterMode.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSpatialFilterMode.Name = "numSpatialFilterMode"
        Me.numSpatialFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numSpatialFilterMode.TabIndex = 57
        Me.numSpatialFilterMode.Units = Nothing
        Me.numSpatialFilterMode.UpperLimit = 0
        '
        'ch_spatialFilterEnabled
        '
        Me.ch_spatialFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_spatialFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_spatialFilterEnabled.Location = New System.Drawing.Point(72, 24)
        Me.ch_spatialFilterEnabled.Name = "ch_spatialFilterEnabled"
        Me.ch_spatialFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_spatialFilterEnabled.TabIndex = 56
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 16)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "Mode"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(64, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 24)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Spatial Filter "
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Temporal Filter "
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(240, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 16)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "Gamma Level"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(56, 16)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = "Enabled"
        '
        'ch_temporalFilterEnabled
        '
        Me.ch_temporalFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_temporalFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_temporalFilterEnabled.Location = New System.Drawing.Point(160, 24)
        Me.ch_temporalFilterEnabled.Name = "ch_temporalFilterEnabled"
        Me.ch_temporalFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_temporalFilterEnabled.TabIndex = 56
        '
        'ch_GammaFilterEnabled
        '
        Me.ch_GammaFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_GammaFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_GammaFilterEnabled.Location = New System.Drawing.Point(256, 24)
        Me.ch_GammaFilterEnabled.Name = "ch_GammaFilterEnabled"
        Me.ch_GammaFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_GammaFilterEnabled.TabIndex = 56
        '
        'numTemporalFilterMode
        '
        Me.numTemporalFilterMode.BackColor = System.Drawing.SystemColors.Info
        Me.numTemporalFilterMode.Location = New System.Drawing.Point(160, 56)
        Me.numTemporalFilterMode.LowerLimit = 0
        Me.numTemporalFilterMode.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTemporalFilterMode.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTemporalFilterMode.Name = "numTemporalFilterMode"
        Me.numTemporalFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numTemporalFilterMode.TabIndex = 57
        Me.numTemporalFilterMode.Units = Nothing
        Me.numTemporalFilterMode.UpperLimit = 0
        '
        'numGammaFilterMode
        '
        Me.numGammaFilterMode.BackColor = System.Drawing.SystemColors.Info
        Me.numGammaFilterMode.Location = New System.Drawing.Point(256, 56)
        Me.numGammaFilterMode.LowerLimit = 0
        Me.numGammaFilterMode.Maximum = New System.Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numGammaFilterMode.Minimum = New System.Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numGammaFilterMode.Name = "numGammaFilterMode"
        Me.numGammaFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numGammaFilterMode.TabIndex = 57
        Me.numGammaFilterMode.Units = Nothing
        Me.numGammaFilterMode.UpperLimit = 0
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.numMode0_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.Label34)
        Me.GroupBox19.Controls.Add(Me.Label24)
        Me.GroupBox19.Controls.Add(Me.Label35)
        Me.GroupBox19.Controls.Add(Me.Label36)
        Me.GroupBox19.Controls.Add(Me.numMode1_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode2_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode2_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode0_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode1_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.Label25)
        Me.GroupBox19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(64, 152)
    End Sub

#End Region

End Class
End Namespace
