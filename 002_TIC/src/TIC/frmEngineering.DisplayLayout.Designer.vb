Namespace TIC
Partial Public Class frmEngineering

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEngineering))
        '
        'GroupBox19
        '
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(304, 120)
        Me.GroupBox19.TabIndex = 53
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Tag = "'ctv"
        Me.GroupBox19.Text = "Threshold  (ºC )"
        '
        'numMode0_Upper_Threshold
        '
        Me.numMode0_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Upper_Threshold.Location = New System.Drawing.Point(72, 40)
        Me.numMode0_Upper_Threshold.LowerLimit = 0
        Me.numMode0_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Upper_Threshold.Name = "numMode0_Upper_Threshold"
        Me.numMode0_Upper_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode0_Upper_Threshold.TabIndex = 58
        Me.numMode0_Upper_Threshold.Units = Nothing
        Me.numMode0_Upper_Threshold.UpperLimit = 0
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(8, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 23)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "Mode 0"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(80, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Upper"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 23)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "Mode 1"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 88)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 23)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "Mode 2"
        '
        'numMode1_Upper_Threshold
        '
        Me.numMode1_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode1_Upper_Threshold.Location = New System.Drawing.Point(72, 64)
        Me.numMode1_Upper_Threshold.LowerLimit = 0
        Me.numMode1_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode1_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode1_Upper_Threshold.Name = "numMode1_Upper_Threshold"
        Me.numMode1_Upper_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode1_Upper_Threshold.TabIndex = 58
        Me.numMode1_Upper_Threshold.Units = Nothing
        Me.numMode1_Upper_Threshold.UpperLimit = 0
        '
        'numMode2_Upper_Threshold
        '
        Me.numMode2_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode2_Upper_Threshold.Location = New System.Drawing.Point(72, 88)
        Me.numMode2_Upper_Threshold.LowerLimit = 0
        Me.numMode2_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode2_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode2_Upper_Threshold.Name = "numMode2_Upper_Threshold"
        Me.numMode2_Upper_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode2_Upper_Threshold.TabIndex = 58
        Me.numMode2_Upper_Threshold.Units = Nothing
        Me.numMode2_Upper_Threshold.UpperLimit = 0
        '
        'numMode2_Return_Threshold
        '
        Me.numMode2_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode2_Return_Threshold.Location = New System.Drawing.Point(184, 88)
        Me.numMode2_Return_Threshold.LowerLimit = 0
        Me.numMode2_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode2_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode2_Return_Threshold.Name = "numMode2_Return_Threshold"
        Me.numMode2_Return_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode2_Return_Threshold.TabIndex = 58
        Me.numMode2_Return_Threshold.Units = Nothing
        Me.numMode2_Return_Threshold.UpperLimit = 0
        '
        'numMode0_Return_Threshold
        '
        Me.numMode0_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Return_Threshold.Location = New System.Drawing.Point(184, 40)
        Me.numMode0_Return_Threshold.LowerLimit = 0
        Me.numMode0_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Return_Threshold.Name = "numMode0_Return_Threshold"
        Me.numMode0_Return_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode0_Return_Threshold.TabIndex = 58
        Me.numMode0_Return_Threshold.Units = Nothing
        Me.numMode0_Return_Threshold.UpperLimit = 0
        '
        'numMode1_Return_Threshold
        '
        Me.numMode1_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode1_Return_Threshold.Location = New System.Drawing.Point(184, 64)
        Me.numMode1_Return_Threshold.LowerLimit = 0
        Me.numMode1_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode1_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode1_Return_Threshold.Name = "numMode1_Return_Threshold"
        Me.numMode1_Return_Threshold.Size = New System.Drawing.Size(56, 22)
        Me.numMode1_Return_Threshold.TabIndex = 58
        Me.numMode1_Return_Threshold.Units = Nothing
        Me.numMode1_Return_Threshold.UpperLimit = 0
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(192, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 16)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Return"
        '
        'GroupBox37
        '
        Me.GroupBox37.BackColor = System.Drawing.Color.White
        Me.GroupBox37.Controls.Add(Me.ch_enable_range_optimisation)
        Me.GroupBox37.Controls.Add(Me.ch_enable_dead_pixel_correction)
        Me.GroupBox37.Controls.Add(Me.ch_use_correction_tables)
        Me.GroupBox37.Location = New System.Drawing.Point(64, 16)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(592, 40)
        Me.GroupBox37.TabIndex = 58
        Me.GroupBox37.TabStop = False
        '
        'ch_enable_range_optimisation
        '
        Me.ch_enable_range_optimisation.BackColor = System.Drawing.SystemColors.Info
        Me.ch_enable_range_optimisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_enable_range_optimisation.Location = New System.Drawing.Point(376, 8)
        Me.ch_enable_range_optimisation.Name = "ch_enable_range_optimisation"
        Me.ch_enable_range_optimisation.Size = New System.Drawing.Size(176, 24)
        Me.ch_enable_range_optimisation.TabIndex = 14
        Me.ch_enable_range_optimisation.Text = "Enable Range Optimisation"
        '
        'ch_enable_dead_pixel_correction
        '
        Me.ch_enable_dead_pixel_correction.BackColor = System.Drawing.SystemColors.Info
        Me.ch_enable_dead_pixel_correction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_enable_dead_pixel_correction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_enable_dead_pixel_correction.Location = New System.Drawing.Point(176, 8)
        Me.ch_enable_dead_pixel_correction.Name = "ch_enable_dead_pixel_correction"
        Me.ch_enable_dead_pixel_correction.Size = New System.Drawing.Size(184, 24)
        Me.ch_enable_dead_pixel_correction.TabIndex = 13
        Me.ch_enable_dead_pixel_correction.Text = "Enable Dead Pixel Correction"
        '
        'ch_use_correction_tables
        '
        Me.ch_use_correction_tables.BackColor = System.Drawing.SystemColors.Info
        Me.ch_use_correction_tables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_use_correction_tables.Location = New System.Drawing.Point(8, 8)
        Me.ch_use_correction_tables.Name = "ch_use_correction_tables"
        Me.ch_use_correction_tables.Size = New System.Drawing.Size(160, 24)
        Me.ch_use_correction_tables.TabIndex = 12
        Me.ch_use_correction_tables.Text = "Use Correction Tables"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.numCentreArea_indication)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.numSpotArea_indication)
        Me.GroupBox5.Location = New System.Drawing.Point(64, 56)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(232, 88)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "No. Fields Required to Substantiate Dim\Bright Indication"
        '
        'numCentreArea_indication
        '
        Me.numCentreArea_indication.BackColor = System.Drawing.SystemColors.Info
        Me.numCentreArea_indication.Location = New System.Drawing.Point(56, 40)
        Me.numCentreArea_indication.LowerLimit = 0
        Me.numCentreArea_indication.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCentreArea_indication.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCentreArea_indication.Name = "numCentreArea_indication"
        Me.numCentreArea_indication.Size = New System.Drawing.Size(56, 21)
        Me.numCentreArea_indication.TabIndex = 58
        Me.numCentreArea_indication.Units = Nothing
        Me.numCentreArea_indication.UpperLimit = 0
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(128, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 32)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Spot Area"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 32)
        Me.Label48.TabIndex = 44
        Me.Label48.Text = "Centre Area"
        '
        'numSpotArea_indication
        '
        Me.numSpotArea_indication.BackColor = System.Drawing.SystemColors.Info
        Me.numSpotArea_indication.Location = New System.Drawing.Point(168, 40)
        Me.numSpotArea_indication.LowerLimit = 0
        Me.numSpotArea_indication.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSpotArea_indication.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSpotArea_indication.Name = "numSpotArea_indication"
        Me.numSpotArea_indication.Size = New System.Drawing.Size(56, 21)
        Me.numSpotArea_indication.TabIndex = 58
        Me.numSpotArea_indication.Units = Nothing
        Me.numSpotArea_indication.UpperLimit = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.numTempColWord0)
        Me.GroupBox2.Controls.Add(Me.numTempColWord2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.numTempColWord3)
        Me.GroupBox2.Controls.Add(Me.numTempColWord1)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(64, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 96)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "'ctv"
        Me.GroupBox2.Text = "Set Colour Temperature Parameters  (ºC )"
        '
        'numTempColWord0
        '
        Me.numTempColWord0.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord0.Location = New System.Drawing.Point(64, 24)
        Me.numTempColWord0.LowerLimit = 0
        Me.numTempColWord0.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord0.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord0.Name = "numTempColWord0"
        Me.numTempColWord0.Size = New System.Drawing.Size(64, 22)
        Me.numTempColWord0.TabIndex = 52
        Me.numTempColWord0.Units = Nothing
        Me.numTempColWord0.UpperLimit = 0
        '
        'numTempColWord2
        '
        Me.numTempColWord2.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord2.Location = New System.Drawing.Point(64, 56)
        Me.numTempColWord2.LowerLimit = 0
        Me.numTempColWord2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord2.Name = "numTempColWord2"
        Me.numTempColWord2.Size = New System.Drawing.Size(64, 22)
        Me.numTempColWord2.TabIndex = 52
        Me.numTempColWord2.Units = Nothing
        Me.numTempColWord2.UpperLimit = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 32)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Yellow Start"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 32)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "Red Start"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(168, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 32)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "Yellow End"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(168, 56)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 32)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "Red End"
        '
        'numTempColWord3
        '
        Me.numTempColWord3.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord3.Location = New System.Drawing.Point(224, 56)
        Me.numTempColWord3.LowerLimit = 0
        Me.numTempColWord3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord3.Name = "numTempColWord3"
        Me.numTempColWord3.Size = New System.Drawing.Size(64, 22)
        Me.numTempColWord3.TabIndex = 52
        Me.numTempColWord3.Units = Nothing
        Me.numTempColWord3.UpperLimit = 0
        '
        'numTempColWord1
        '
        Me.numTempColWord1.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord1.Location = New System.Drawing.Point(224, 24)
        Me.numTempColWord1.LowerLimit = 0
        Me.numTempColWord1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord1.Name = "numTempColWord1"
        Me.numTempColWord1.Size = New System.Drawing.Size(64, 22)
        Me.numTempColWord1.TabIndex = 52
        Me.numTempColWord1.Units = Nothing
        Me.numTempColWord1.UpperLimit = 0
        '
        'btnDisplayMTF
        '
        Me.btnDisplayMTF.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnDisplayMTF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayMTF.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayMTF.ForeColor = System.Drawing.Color.IndianRed
        Me.btnDisplayMTF.Location = New System.Drawing.Point(64, 0)
        Me.btnDisplayMTF.Name = "btnDisplayMTF"
        Me.btnDisplayMTF.Size = New System.Drawing.Size(592, 16)
        Me.btnDisplayMTF.TabIndex = 72
        Me.btnDisplayMTF.Text = "Display MTF"
        '
        'tabDisplaySettings
        '
        Me.tabDisplaySettings.BackColor = System.Drawing.Color.White
        Me.tabDisplaySettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDisplaySettings.Controls.Add(Me.grpCameraLanguage)
        Me.tabDisplaySettings.Controls.Add(Me.btnLoadInitFile)
        Me.tabDisplaySettings.Controls.Add(Me.btnGenInitFile)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayPermWrite)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayTempWrite)
        Me.tabDisplaySettings.Controls.Add(Me.cmbDisplaySettings)
        Me.tabDisplaySettings.Controls.Add(Me.grpAuthorisation)
        Me.tabDisplaySettings.Controls.Add(Me.grpShowOnCameraDisplay)
        Me.tabDisplaySettings.Controls.Add(Me.grpTempUnits)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayRestoreDefault)
        Me.tabDisplaySettings.Controls.Add(Me.btnCopyDisplaySettings)
        Me.tabDisplaySettings.Controls.Add(Me.grpScreenColourSettings)
        Me.tabDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDisplaySettings.Location = New System.Drawing.Point(4, 27)
        Me.tabDisplaySettings.Name = "tabDisplaySettings"
        Me.tabDisplaySettings.Size = New System.Drawing.Size(750, 460)
        Me.tabDisplaySettings.TabIndex = 6
        Me.tabDisplaySettings.Text = "Display"
        '
        'grpCameraLanguage
        '
        Me.grpCameraLanguage.Controls.Add(Me.PicFlagOther)
        Me.grpCameraLanguage.Controls.Add(Me.PicFlagGerman)
        Me.grpCameraLanguage.Controls.Add(Me.PicFlagFrench)
        Me.grpCameraLanguage.Controls.Add(Me.PicFlagEnglish)
        Me.grpCameraLanguage.Controls.Add(Me.optLanguageOther)
        Me.grpCameraLanguage.Controls.Add(Me.optLanguageGerman)
        Me.grpCameraLanguage.Controls.Add(Me.optLanguageEnglish)
        Me.grpCameraLanguage.Controls.Add(Me.optLanguageFrench)
        Me.grpCameraLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCameraLanguage.Location = New System.Drawing.Point(344, 304)
        Me.grpCameraLanguage.Name = "grpCameraLanguage"
        Me.grpCameraLanguage.Size = New System.Drawing.Size(168, 120)
        Me.grpCameraLanguage.TabIndex = 67
        Me.grpCameraLanguage.TabStop = False
        Me.grpCameraLanguage.Tag = "'ctv"
        Me.grpCameraLanguage.Text = "Camera Language"
        '
        'PicFlagOther
        '
        Me.PicFlagOther.BackColor = System.Drawing.Color.White
        Me.PicFlagOther.Image = CType(resources.GetObject("PicFlagOther.Image"), System.Drawing.Image)
        Me.PicFlagOther.Location = New System.Drawing.Point(120, 96)
        Me.PicFlagOther.Name = "PicFlagOther"
        Me.PicFlagOther.Size = New System.Drawing.Size(32, 16)
        Me.PicFlagOther.TabIndex = 6
        Me.PicFlagOther.TabStop = False
        Me.PicFlagOther.Tag = "'ctv"
        '
        'PicFlagGerman
        '
        Me.PicFlagGerman.BackColor = System.Drawing.Color.White
        Me.PicFlagGerman.Image = CType(resources.GetObject("PicFlagGerman.Image"), System.Drawing.Image)
        Me.PicFlagGerman.Location = New System.Drawing.Point(120, 72)
        Me.PicFlagGerman.Name = "PicFlagGerman"
        Me.PicFlagGerman.Size = New System.Drawing.Size(32, 16)
        Me.PicFlagGerman.TabIndex = 5
        Me.PicFlagGerman.TabStop = False
        Me.PicFlagGerman.Tag = "'ctv"
        '
        'PicFlagFrench
        '
        Me.PicFlagFrench.BackColor = System.Drawing.Color.White
        Me.PicFlagFrench.Image = CType(resources.GetObject("PicFlagFrench.Image"), System.Drawing.Image)
        Me.PicFlagFrench.Location = New System.Drawing.Point(120, 48)
        Me.PicFlagFrench.Name = "PicFlagFrench"
        Me.PicFlagFrench.Size = New System.Drawing.Size(32, 16)
        Me.PicFlagFrench.TabIndex = 4
        Me.PicFlagFrench.TabStop = False
        Me.PicFlagFrench.Tag = "'ctv"
        '
        'PicFlagEnglish
        '
        Me.PicFlagEnglish.BackColor = System.Drawing.Color.White
        Me.PicFlagEnglish.Image = CType(resources.GetObject("PicFlagEnglish.Image"), System.Drawing.Image)
        Me.PicFlagEnglish.Location = New System.Drawing.Point(120, 24)
        Me.PicFlagEnglish.Name = "PicFlagEnglish"
        Me.PicFlagEnglish.Size = New System.Drawing.Size(32, 16)
        Me.PicFlagEnglish.TabIndex = 3
        Me.PicFlagEnglish.TabStop = False
        Me.PicFlagEnglish.Tag = "'ctv"
        '
        'optLanguageOther
        '
        Me.optLanguageOther.Enabled = False
        Me.optLanguageOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLanguageOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLanguageOther.Location = New System.Drawing.Point(8, 96)
        Me.optLanguageOther.Name = "optLanguageOther"
        Me.optLanguageOther.Size = New System.Drawing.Size(80, 16)
        Me.optLanguageOther.TabIndex = 2
        Me.optLanguageOther.Tag = "'ctv"
        Me.optLanguageOther.Text = "Other"
        '
        'optLanguageGerman
        '
        Me.optLanguageGerman.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLanguageGerman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLanguageGerman.Location = New System.Drawing.Point(8, 72)
        Me.optLanguageGerman.Name = "optLanguageGerman"
        Me.optLanguageGerman.Size = New System.Drawing.Size(80, 16)
        Me.optLanguageGerman.TabIndex = 1
        Me.optLanguageGerman.Tag = "'ctv"
        Me.optLanguageGerman.Text = "German"
        '
        'optLanguageEnglish
        '
        Me.optLanguageEnglish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLanguageEnglish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLanguageEnglish.Location = New System.Drawing.Point(8, 24)
        Me.optLanguageEnglish.Name = "optLanguageEnglish"
        Me.optLanguageEnglish.Size = New System.Drawing.Size(80, 16)
        Me.optLanguageEnglish.TabIndex = 0
        Me.optLanguageEnglish.Tag = "'ctv"
        Me.optLanguageEnglish.Text = "English"
        '
        'optLanguageFrench
        '
        Me.optLanguageFrench.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLanguageFrench.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLanguageFrench.Location = New System.Drawing.Point(8, 48)
        Me.optLanguageFrench.Name = "optLanguageFrench"
        Me.optLanguageFrench.Size = New System.Drawing.Size(80, 16)
        Me.optLanguageFrench.TabIndex = 0
        Me.optLanguageFrench.Tag = "'ctv"
        Me.optLanguageFrench.Text = "French"
        '
        'btnLoadInitFile
        '
        Me.btnLoadInitFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLoadInitFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadInitFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadInitFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadInitFile.Location = New System.Drawing.Point(616, 392)
        Me.btnLoadInitFile.Name = "btnLoadInitFile"
        Me.btnLoadInitFile.Size = New System.Drawing.Size(128, 24)
        Me.btnLoadInitFile.TabIndex = 66
        Me.btnLoadInitFile.Text = "Load CSV File"
        '
        'btnGenInitFile
        '
        Me.btnGenInitFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGenInitFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGenInitFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGenInitFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenInitFile.Location = New System.Drawing.Point(8, 392)
        Me.btnGenInitFile.Name = "btnGenInitFile"
        Me.btnGenInitFile.Size = New System.Drawing.Size(136, 24)
        Me.btnGenInitFile.TabIndex = 65
        Me.btnGenInitFile.Text = "Generate CSV File"
        '
        'btnDisplayPermWrite
        '
        Me.btnDisplayPermWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisplayPermWrite.BalloonContent = Nothing
        Me.btnDisplayPermWrite.BalloonTitle = Nothing
        Me.btnDisplayPermWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayPermWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayPermWrite.Location = New System.Drawing.Point(616, 312)
        Me.btnDisplayPermWrite.Name = "btnDisplayPermWrite"
        Me.btnDisplayPermWrite.Size = New System.Drawing.Size(128, 32)
        Me.btnDisplayPermWrite.TabIndex = 63
        Me.btnDisplayPermWrite.Text = "Permanently apply to Camera"
        '
        'btnDisplayTempWrite
        '
        Me.btnDisplayTempWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisplayTempWrite.BalloonContent = Nothing
        Me.btnDisplayTempWrite.BalloonTitle = Nothing
        Me.btnDisplayTempWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayTempWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayTempWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayTempWrite.Location = New System.Drawing.Point(8, 312)
        Me.btnDisplayTempWrite.Name = "btnDisplayTempWrite"
        Me.btnDisplayTempWrite.Size = New System.Drawing.Size(136, 32)
        Me.btnDisplayTempWrite.TabIndex = 62
        Me.btnDisplayTempWrite.Text = "Temporarily apply to Camera"
        '
        'cmbDisplaySettings
        '
        Me.cmbDisplaySettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisplaySettings.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbDisplaySettings.Items.AddRange(New Object() {"Factory Display Settings", "Customer Display Settings"})
        Me.cmbDisplaySettings.Location = New System.Drawing.Point(264, 8)
        Me.cmbDisplaySettings.Name = "cmbDisplaySettings"
        Me.cmbDisplaySettings.Size = New System.Drawing.Size(243, 28)
        Me.cmbDisplaySettings.TabIndex = 61
        '
        'grpAuthorisation
        '
        Me.grpAuthorisation.Controls.Add(Me.chZoomImageScrollAuth)
        Me.grpAuthorisation.Controls.Add(Me.chUnallocated7Auth)
        Me.grpAuthorisation.Controls.Add(Me.chUnallocated6Auth)
        Me.grpAuthorisation.Controls.Add(Me.chUnallocated5Auth)
        Me.grpAuthorisation.Controls.Add(Me.chUnallocated4Auth)
        Me.grpAuthorisation.Controls.Add(Me.chDemoModeAuth)
        Me.grpAuthorisation.Controls.Add(Me.ch9HzOperationAuth)
        Me.grpAuthorisation.Controls.Add(Me.chButtonMenuAuth)
        Me.grpAuthorisation.Controls.Add(Me.chAuthZoomx4)
        Me.grpAuthorisation.Controls.Add(Me.chAuthZoomx2)
        Me.grpAuthorisation.Controls.Add(Me.chAuthSpot)
        Me.grpAuthorisation.Controls.Add(Me.chAuthAmbient)
        Me.grpAuthorisation.Controls.Add(Me.chAuthDate)
        Me.grpAuthorisation.Controls.Add(Me.chModeSymbolAuthorisation)
        Me.grpAuthorisation.Controls.Add(Me.chIRColourSchemeAuthorisation)
        Me.grpAuthorisation.Controls.Add(Me.chIRImageScrollAuthorisation)
        Me.grpAuthorisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAuthorisation.ForeColor = System.Drawing.Color.Black
        Me.grpAuthorisation.Location = New System.Drawing.Point(232, 48)
        Me.grpAuthorisation.Name = "grpAuthorisation"
        Me.grpAuthorisation.Size = New System.Drawing.Size(280, 256)
        Me.grpAuthorisation.TabIndex = 29
        Me.grpAuthorisation.TabStop = False
        Me.grpAuthorisation.Text = "Authorisation"
        '
        'chZoomImageScrollAuth
        '
        Me.chZoomImageScrollAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chZoomImageScrollAuth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chZoomImageScrollAuth.Location = New System.Drawing.Point(144, 32)
        Me.chZoomImageScrollAuth.Name = "chZoomImageScrollAuth"
        Me.chZoomImageScrollAuth.Size = New System.Drawing.Size(128, 16)
        Me.chZoomImageScrollAuth.TabIndex = 87
        Me.chZoomImageScrollAuth.Text = "Zoom Colour Scroll"
        '
        'chUnallocated7Auth
        '
        Me.chUnallocated7Auth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUnallocated7Auth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUnallocated7Auth.Location = New System.Drawing.Point(144, 200)
        Me.chUnallocated7Auth.Name = "chUnallocated7Auth"
        Me.chUnallocated7Auth.Size = New System.Drawing.Size(128, 16)
        Me.chUnallocated7Auth.TabIndex = 86
        Me.chUnallocated7Auth.Text = "Unallocated 7"
        '
        'chUnallocated6Auth
        '
        Me.chUnallocated6Auth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUnallocated6Auth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUnallocated6Auth.Location = New System.Drawing.Point(144, 176)
        Me.chUnallocated6Auth.Name = "chUnallocated6Auth"
        Me.chUnallocated6Auth.Size = New System.Drawing.Size(128, 16)
        Me.chUnallocated6Auth.TabIndex = 85
        Me.chUnallocated6Auth.Text = "Unallocated 6"
        '
        'chUnallocated5Auth
        '
        Me.chUnallocated5Auth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUnallocated5Auth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUnallocated5Auth.Location = New System.Drawing.Point(144, 152)
        Me.chUnallocated5Auth.Name = "chUnallocated5Auth"
        Me.chUnallocated5Auth.Size = New System.Drawing.Size(128, 16)
        Me.chUnallocated5Auth.TabIndex = 84
        Me.chUnallocated5Auth.Text = "Unallocated 5"
        '
        'chUnallocated4Auth
        '
        Me.chUnallocated4Auth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUnallocated4Auth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUnallocated4Auth.Location = New System.Drawing.Point(144, 128)
        Me.chUnallocated4Auth.Name = "chUnallocated4Auth"
        Me.chUnallocated4Auth.Size = New System.Drawing.Size(128, 16)
        Me.chUnallocated4Auth.TabIndex = 83
        Me.chUnallocated4Auth.Text = "Unallocated 4"
        '
        'chDemoModeAuth
        '
        Me.chDemoModeAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDemoModeAuth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chDemoModeAuth.Location = New System.Drawing.Point(144, 104)
        Me.chDemoModeAuth.Name = "chDemoModeAuth"
        Me.chDemoModeAuth.Size = New System.Drawing.Size(128, 16)
        Me.chDemoModeAuth.TabIndex = 82
        Me.chDemoModeAuth.Text = "DEMO MODE"
        '
        'ch9HzOperationAuth
        '
        Me.ch9HzOperationAuth.Cursor = System.Windows.Forms.Cursors.No
        Me.ch9HzOperationAuth.Enabled = False
        Me.ch9HzOperationAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch9HzOperationAuth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch9HzOperationAuth.ForeColor = System.Drawing.Color.Red
        Me.ch9HzOperationAuth.Location = New System.Drawing.Point(144, 80)
        Me.ch9HzOperationAuth.Name = "ch9HzOperationAuth"
        Me.ch9HzOperationAuth.Size = New System.Drawing.Size(128, 16)
        Me.ch9HzOperationAuth.TabIndex = 81
        Me.ch9HzOperationAuth.Text = "9Hz Operation"
        '
        'chButtonMenuAuth
        '
        Me.chButtonMenuAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chButtonMenuAuth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chButtonMenuAuth.Location = New System.Drawing.Point(144, 56)
        Me.chButtonMenuAuth.Name = "chButtonMenuAuth"
        Me.chButtonMenuAuth.Size = New System.Drawing.Size(128, 16)
        Me.chButtonMenuAuth.TabIndex = 80
        Me.chButtonMenuAuth.Text = "Button Menu"
        '
        'chAuthZoomx4
        '
        Me.chAuthZoomx4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthZoomx4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAuthZoomx4.Location = New System.Drawing.Point(8, 56)
        Me.chAuthZoomx4.Name = "chAuthZoomx4"
        Me.chAuthZoomx4.Size = New System.Drawing.Size(128, 16)
        Me.chAuthZoomx4.TabIndex = 69
        Me.chAuthZoomx4.Tag = "'ctv"
        Me.chAuthZoomx4.Text = "Zoom x4"
        '
        'chAuthZoomx2
        '
        Me.chAuthZoomx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthZoomx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAuthZoomx2.Location = New System.Drawing.Point(8, 32)
        Me.chAuthZoomx2.Name = "chAuthZoomx2"
        Me.chAuthZoomx2.Size = New System.Drawing.Size(128, 16)
        Me.chAuthZoomx2.TabIndex = 0
    End Sub
End Class
End Namespace
