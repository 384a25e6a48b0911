Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Sets up the rest of the Display tab, the Pixel and Network tabs and the two timers. It takes
    ''' up chAuthZoomx2 where Part3 stops and ends part-way through numIPaddress_byte3_LSB, which
    ''' Part5 finishes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.chAuthZoomx2.Tag = "'ctv"
        Me.chAuthZoomx2.Text = "Zoom x2"
        '
        'chAuthSpot
        '
        Me.chAuthSpot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthSpot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAuthSpot.Location = New System.Drawing.Point(8, 80)
        Me.chAuthSpot.Name = "chAuthSpot"
        Me.chAuthSpot.Size = New System.Drawing.Size(128, 16)
        Me.chAuthSpot.TabIndex = 70
        Me.chAuthSpot.Text = "Spot Function"
        '
        'chAuthAmbient
        '
        Me.chAuthAmbient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthAmbient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAuthAmbient.Location = New System.Drawing.Point(8, 104)
        Me.chAuthAmbient.Name = "chAuthAmbient"
        Me.chAuthAmbient.Size = New System.Drawing.Size(128, 16)
        Me.chAuthAmbient.TabIndex = 71
        Me.chAuthAmbient.Text = "Ambient Function"
        '
        'chAuthDate
        '
        Me.chAuthDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAuthDate.Location = New System.Drawing.Point(8, 128)
        Me.chAuthDate.Name = "chAuthDate"
        Me.chAuthDate.Size = New System.Drawing.Size(128, 16)
        Me.chAuthDate.TabIndex = 72
        Me.chAuthDate.Text = "Date and Time"
        '
        'chModeSymbolAuthorisation
        '
        Me.chModeSymbolAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chModeSymbolAuthorisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chModeSymbolAuthorisation.Location = New System.Drawing.Point(8, 152)
        Me.chModeSymbolAuthorisation.Name = "chModeSymbolAuthorisation"
        Me.chModeSymbolAuthorisation.Size = New System.Drawing.Size(128, 16)
        Me.chModeSymbolAuthorisation.TabIndex = 73
        Me.chModeSymbolAuthorisation.Text = "Mode Symbol"
        '
        'chIRColourSchemeAuthorisation
        '
        Me.chIRColourSchemeAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chIRColourSchemeAuthorisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chIRColourSchemeAuthorisation.Location = New System.Drawing.Point(8, 176)
        Me.chIRColourSchemeAuthorisation.Name = "chIRColourSchemeAuthorisation"
        Me.chIRColourSchemeAuthorisation.Size = New System.Drawing.Size(128, 16)
        Me.chIRColourSchemeAuthorisation.TabIndex = 74
        Me.chIRColourSchemeAuthorisation.Text = "IR Colour Scheme"
        '
        'chIRImageScrollAuthorisation
        '
        Me.chIRImageScrollAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chIRImageScrollAuthorisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chIRImageScrollAuthorisation.Location = New System.Drawing.Point(8, 200)
        Me.chIRImageScrollAuthorisation.Name = "chIRImageScrollAuthorisation"
        Me.chIRImageScrollAuthorisation.Size = New System.Drawing.Size(128, 16)
        Me.chIRImageScrollAuthorisation.TabIndex = 75
        Me.chIRImageScrollAuthorisation.Text = "IR Image Scroll"
        '
        'grpShowOnCameraDisplay
        '
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chButtonMenu)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chZoomx4)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chDateTimeVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSpotTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chAmbTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chTempBarVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSplash)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chUSDate)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chZoomx2)
        Me.grpShowOnCameraDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShowOnCameraDisplay.ForeColor = System.Drawing.Color.Black
        Me.grpShowOnCameraDisplay.Location = New System.Drawing.Point(8, 48)
        Me.grpShowOnCameraDisplay.Name = "grpShowOnCameraDisplay"
        Me.grpShowOnCameraDisplay.Size = New System.Drawing.Size(216, 256)
        Me.grpShowOnCameraDisplay.TabIndex = 28
        Me.grpShowOnCameraDisplay.TabStop = False
        Me.grpShowOnCameraDisplay.Text = "Show on Camera Display"
        '
        'chButtonMenu
        '
        Me.chButtonMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chButtonMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chButtonMenu.Location = New System.Drawing.Point(8, 224)
        Me.chButtonMenu.Name = "chButtonMenu"
        Me.chButtonMenu.Size = New System.Drawing.Size(200, 16)
        Me.chButtonMenu.TabIndex = 8
        Me.chButtonMenu.Text = "Button Menu"
        '
        'chZoomx4
        '
        Me.chZoomx4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chZoomx4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chZoomx4.Location = New System.Drawing.Point(8, 200)
        Me.chZoomx4.Name = "chZoomx4"
        Me.chZoomx4.Size = New System.Drawing.Size(200, 16)
        Me.chZoomx4.TabIndex = 7
        Me.chZoomx4.Text = "Zoom x4 Disable"
        '
        'chDateTimeVisible
        '
        Me.chDateTimeVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDateTimeVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chDateTimeVisible.Location = New System.Drawing.Point(8, 32)
        Me.chDateTimeVisible.Name = "chDateTimeVisible"
        Me.chDateTimeVisible.Size = New System.Drawing.Size(200, 16)
        Me.chDateTimeVisible.TabIndex = 0
        Me.chDateTimeVisible.Text = "Date and Time"
        '
        'chSpotTempVisible
        '
        Me.chSpotTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSpotTempVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSpotTempVisible.Location = New System.Drawing.Point(8, 56)
        Me.chSpotTempVisible.Name = "chSpotTempVisible"
        Me.chSpotTempVisible.Size = New System.Drawing.Size(200, 16)
        Me.chSpotTempVisible.TabIndex = 1
        Me.chSpotTempVisible.Text = "Spot Temperature Sensor"
        '
        'chAmbTempVisible
        '
        Me.chAmbTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAmbTempVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAmbTempVisible.Location = New System.Drawing.Point(8, 80)
        Me.chAmbTempVisible.Name = "chAmbTempVisible"
        Me.chAmbTempVisible.Size = New System.Drawing.Size(200, 16)
        Me.chAmbTempVisible.TabIndex = 2
        Me.chAmbTempVisible.Text = "Ambient Temperature Sensor"
        '
        'chTempBarVisible
        '
        Me.chTempBarVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chTempBarVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chTempBarVisible.Location = New System.Drawing.Point(8, 104)
        Me.chTempBarVisible.Name = "chTempBarVisible"
        Me.chTempBarVisible.Size = New System.Drawing.Size(200, 16)
        Me.chTempBarVisible.TabIndex = 3
        Me.chTempBarVisible.Text = "Training Bar"
        '
        'chSplash
        '
        Me.chSplash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSplash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSplash.Location = New System.Drawing.Point(8, 128)
        Me.chSplash.Name = "chSplash"
        Me.chSplash.Size = New System.Drawing.Size(200, 16)
        Me.chSplash.TabIndex = 4
        Me.chSplash.Text = "Custom Splash"
        '
        'chUSDate
        '
        Me.chUSDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUSDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUSDate.Location = New System.Drawing.Point(8, 152)
        Me.chUSDate.Name = "chUSDate"
        Me.chUSDate.Size = New System.Drawing.Size(200, 16)
        Me.chUSDate.TabIndex = 5
        Me.chUSDate.Text = "US Date Format"
        '
        'chZoomx2
        '
        Me.chZoomx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chZoomx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chZoomx2.Location = New System.Drawing.Point(8, 176)
        Me.chZoomx2.Name = "chZoomx2"
        Me.chZoomx2.Size = New System.Drawing.Size(200, 16)
        Me.chZoomx2.TabIndex = 6
        Me.chZoomx2.Text = "Zoom x2 Disable"
        '
        'grpTempUnits
        '
        Me.grpTempUnits.Controls.Add(Me.optCelUnits)
        Me.grpTempUnits.Controls.Add(Me.optFahrUnits)
        Me.grpTempUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTempUnits.ForeColor = System.Drawing.Color.Black
        Me.grpTempUnits.Location = New System.Drawing.Point(152, 304)
        Me.grpTempUnits.Name = "grpTempUnits"
        Me.grpTempUnits.Size = New System.Drawing.Size(184, 64)
        Me.grpTempUnits.TabIndex = 30
        Me.grpTempUnits.TabStop = False
        Me.grpTempUnits.Text = "Temperature Units"
        '
        'optCelUnits
        '
        Me.optCelUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCelUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCelUnits.Location = New System.Drawing.Point(8, 32)
        Me.optCelUnits.Name = "optCelUnits"
        Me.optCelUnits.Size = New System.Drawing.Size(80, 16)
        Me.optCelUnits.TabIndex = 0
        Me.optCelUnits.Text = "Celsius"
        '
        'optFahrUnits
        '
        Me.optFahrUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optFahrUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFahrUnits.Location = New System.Drawing.Point(88, 32)
        Me.optFahrUnits.Name = "optFahrUnits"
        Me.optFahrUnits.Size = New System.Drawing.Size(88, 16)
        Me.optFahrUnits.TabIndex = 1
        Me.optFahrUnits.Text = "Fahrenheit"
        '
        'btnDisplayRestoreDefault
        '
        Me.btnDisplayRestoreDefault.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDisplayRestoreDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayRestoreDefault.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayRestoreDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayRestoreDefault.Location = New System.Drawing.Point(8, 352)
        Me.btnDisplayRestoreDefault.Name = "btnDisplayRestoreDefault"
        Me.btnDisplayRestoreDefault.Size = New System.Drawing.Size(136, 32)
        Me.btnDisplayRestoreDefault.TabIndex = 64
        Me.btnDisplayRestoreDefault.Text = "Restore Defaults"
        '
        'btnCopyDisplaySettings
        '
        Me.btnCopyDisplaySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCopyDisplaySettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopyDisplaySettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCopyDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyDisplaySettings.Location = New System.Drawing.Point(616, 352)
        Me.btnCopyDisplaySettings.Name = "btnCopyDisplaySettings"
        Me.btnCopyDisplaySettings.Size = New System.Drawing.Size(128, 32)
        Me.btnCopyDisplaySettings.TabIndex = 68
        Me.btnCopyDisplaySettings.Text = "Permanently Save as Customer Settings"
        '
        'grpScreenColourSettings
        '
        Me.grpScreenColourSettings.Controls.Add(Me.lblUpper)
        Me.grpScreenColourSettings.Controls.Add(Me.lblLower)
        Me.grpScreenColourSettings.Controls.Add(Me.numUpper)
        Me.grpScreenColourSettings.Controls.Add(Me.numLower)
        Me.grpScreenColourSettings.Controls.Add(Me.lblOnsetTemperatures)
        Me.grpScreenColourSettings.Controls.Add(Me.cmbColourThemes)
        Me.grpScreenColourSettings.Controls.Add(Me.cmbTextColour)
        Me.grpScreenColourSettings.Controls.Add(Me.lblColourTheme)
        Me.grpScreenColourSettings.Controls.Add(Me.lblTextColour)
        Me.grpScreenColourSettings.Controls.Add(Me.cmbBrightness)
        Me.grpScreenColourSettings.Controls.Add(Me.lblBrightness)
        Me.grpScreenColourSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScreenColourSettings.ForeColor = System.Drawing.Color.Black
        Me.grpScreenColourSettings.Location = New System.Drawing.Point(520, 48)
        Me.grpScreenColourSettings.Name = "grpScreenColourSettings"
        Me.grpScreenColourSettings.Size = New System.Drawing.Size(224, 256)
        Me.grpScreenColourSettings.TabIndex = 31
        Me.grpScreenColourSettings.TabStop = False
        Me.grpScreenColourSettings.Text = "Screen Colour Settings"
        '
        'lblUpper
        '
        Me.lblUpper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpper.Location = New System.Drawing.Point(8, 194)
        Me.lblUpper.Name = "lblUpper"
        Me.lblUpper.Size = New System.Drawing.Size(48, 16)
        Me.lblUpper.TabIndex = 7
        Me.lblUpper.Text = "Upper"
        '
        'lblLower
        '
        Me.lblLower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLower.Location = New System.Drawing.Point(8, 222)
        Me.lblLower.Name = "lblLower"
        Me.lblLower.Size = New System.Drawing.Size(48, 16)
        Me.lblLower.TabIndex = 9
        Me.lblLower.Text = "Lower"
        '
        'numUpper
        '
        Me.numUpper.BackColor = System.Drawing.SystemColors.Info
        Me.numUpper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUpper.Location = New System.Drawing.Point(64, 192)
        Me.numUpper.LowerLimit = 0
        Me.numUpper.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numUpper.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numUpper.Name = "numUpper"
        Me.numUpper.Size = New System.Drawing.Size(56, 21)
        Me.numUpper.TabIndex = 8
        Me.numUpper.Units = Nothing
        Me.numUpper.UpperLimit = 0
        '
        'numLower
        '
        Me.numLower.BackColor = System.Drawing.SystemColors.Info
        Me.numLower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLower.Location = New System.Drawing.Point(64, 220)
        Me.numLower.LowerLimit = 0
        Me.numLower.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numLower.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numLower.Name = "numLower"
        Me.numLower.Size = New System.Drawing.Size(56, 21)
        Me.numLower.TabIndex = 10
        Me.numLower.Units = Nothing
        Me.numLower.UpperLimit = 0
        '
        'lblOnsetTemperatures
        '
        Me.lblOnsetTemperatures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnsetTemperatures.Location = New System.Drawing.Point(8, 168)
        Me.lblOnsetTemperatures.Name = "lblOnsetTemperatures"
        Me.lblOnsetTemperatures.Size = New System.Drawing.Size(208, 16)
        Me.lblOnsetTemperatures.TabIndex = 6
        Me.lblOnsetTemperatures.Text = "Onset Temperatures (ºC)"
        '
        'cmbColourThemes
        '
        Me.cmbColourThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColourThemes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColourThemes.Location = New System.Drawing.Point(8, 40)
        Me.cmbColourThemes.Name = "cmbColourThemes"
        Me.cmbColourThemes.Size = New System.Drawing.Size(208, 23)
        Me.cmbColourThemes.TabIndex = 1
        '
        'cmbTextColour
        '
        Me.cmbTextColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTextColour.Location = New System.Drawing.Point(8, 88)
        Me.cmbTextColour.Name = "cmbTextColour"
        Me.cmbTextColour.Size = New System.Drawing.Size(208, 23)
        Me.cmbTextColour.TabIndex = 3
        '
        'lblColourTheme
        '
        Me.lblColourTheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColourTheme.Location = New System.Drawing.Point(8, 24)
        Me.lblColourTheme.Name = "lblColourTheme"
        Me.lblColourTheme.Size = New System.Drawing.Size(208, 16)
        Me.lblColourTheme.TabIndex = 0
        Me.lblColourTheme.Text = "Colour Theme"
        '
        'lblTextColour
        '
        Me.lblTextColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextColour.Location = New System.Drawing.Point(8, 72)
        Me.lblTextColour.Name = "lblTextColour"
        Me.lblTextColour.Size = New System.Drawing.Size(208, 16)
        Me.lblTextColour.TabIndex = 2
        Me.lblTextColour.Text = "Text Colour"
        '
        'cmbBrightness
        '
        Me.cmbBrightness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrightness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBrightness.Location = New System.Drawing.Point(8, 136)
        Me.cmbBrightness.Name = "cmbBrightness"
        Me.cmbBrightness.Size = New System.Drawing.Size(80, 23)
        Me.cmbBrightness.TabIndex = 5
        '
        'lblBrightness
        '
        Me.lblBrightness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrightness.Location = New System.Drawing.Point(8, 120)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(208, 16)
        Me.lblBrightness.TabIndex = 4
        Me.lblBrightness.Text = "Brightness"
        '
        'tabPixel
        '
        Me.tabPixel.Controls.Add(Me.readDeadpix)
        Me.tabPixel.Controls.Add(Me.deadPixDataGrid)
        Me.tabPixel.Controls.Add(Me.grpEdit)
        Me.tabPixel.Controls.Add(Me.grpPixCorrection)
        Me.tabPixel.Controls.Add(Me.killPixDataGrid)
        Me.tabPixel.Controls.Add(Me.txtDeadPixelSummary)
        Me.tabPixel.BackColor = System.Drawing.Color.White
        Me.tabPixel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPixel.Location = New System.Drawing.Point(4, 27)
        Me.tabPixel.Name = "tabPixel"
        Me.tabPixel.Size = New System.Drawing.Size(750, 460)
        Me.tabPixel.TabIndex = 1
        Me.tabPixel.Text = "Pixel Correction"
        '
        'readDeadpix
        '
        Me.readDeadpix.BackColor = System.Drawing.Color.LightSteelBlue
        Me.readDeadpix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.readDeadpix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.readDeadpix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.readDeadpix.Location = New System.Drawing.Point(504, 312)
        Me.readDeadpix.Name = "readDeadpix"
        Me.readDeadpix.Size = New System.Drawing.Size(232, 32)
        Me.readDeadpix.TabIndex = 5
        Me.readDeadpix.Text = "Read Dead Pixels"
        '
        'deadPixDataGrid
        '
        Me.deadPixDataGrid.CaptionText = "Dead Pixels"
        Me.deadPixDataGrid.DataMember = ""
        Me.deadPixDataGrid.Enabled = False
        Me.deadPixDataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deadPixDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.deadPixDataGrid.Location = New System.Drawing.Point(504, 8)
        Me.deadPixDataGrid.Name = "deadPixDataGrid"
        Me.deadPixDataGrid.ReadOnly = True
        Me.deadPixDataGrid.Size = New System.Drawing.Size(232, 296)
        Me.deadPixDataGrid.TabIndex = 4
        '
        'grpEdit
        '
        Me.grpEdit.Controls.Add(Me.Label5)
        Me.grpEdit.Controls.Add(Me.numCols)
        Me.grpEdit.Controls.Add(Me.btnKillPixel)
        Me.grpEdit.Controls.Add(Me.Label4)
        Me.grpEdit.Controls.Add(Me.numRows)
        Me.grpEdit.Controls.Add(Me.pnlMoveCursor)
        Me.grpEdit.Controls.Add(Me.btnReview)
        Me.grpEdit.Enabled = False
        Me.grpEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEdit.ForeColor = System.Drawing.Color.Black
        Me.grpEdit.Location = New System.Drawing.Point(8, 88)
        Me.grpEdit.Name = "grpEdit"
        Me.grpEdit.Size = New System.Drawing.Size(232, 296)
        Me.grpEdit.TabIndex = 2
        Me.grpEdit.TabStop = False
        Me.grpEdit.Text = "Edit Pixel"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Column"
        '
        'numCols
        '
        Me.numCols.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCols.Location = New System.Drawing.Point(64, 52)
        Me.numCols.Maximum = New Decimal(New Integer() {319, 0, 0, 0})
        Me.numCols.Name = "numCols"
        Me.numCols.Size = New System.Drawing.Size(64, 21)
        Me.numCols.TabIndex = 3
        Me.numCols.Value = New Decimal(New Integer() {159, 0, 0, 0})
        '
        'btnKillPixel
        '
        Me.btnKillPixel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnKillPixel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKillPixel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnKillPixel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKillPixel.Location = New System.Drawing.Point(8, 248)
        Me.btnKillPixel.Name = "btnKillPixel"
        Me.btnKillPixel.Size = New System.Drawing.Size(216, 40)
        Me.btnKillPixel.TabIndex = 6
        Me.btnKillPixel.Text = "Kill Pixel"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Row"
        '
        'numRows
        '
        Me.numRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRows.Location = New System.Drawing.Point(64, 24)
        Me.numRows.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.numRows.Name = "numRows"
        Me.numRows.Size = New System.Drawing.Size(64, 21)
        Me.numRows.TabIndex = 1
        Me.numRows.Value = New Decimal(New Integer() {119, 0, 0, 0})
        '
        'pnlMoveCursor
        '
        Me.pnlMoveCursor.Controls.Add(Me.pnlNorth)
        Me.pnlMoveCursor.Controls.Add(Me.pnlSouth)
        Me.pnlMoveCursor.Controls.Add(Me.pnlEast)
        Me.pnlMoveCursor.Controls.Add(Me.pnlWest)
        Me.pnlMoveCursor.Controls.Add(Me.Panel1)
        Me.pnlMoveCursor.Location = New System.Drawing.Point(40, 92)
        Me.pnlMoveCursor.Name = "pnlMoveCursor"
        Me.pnlMoveCursor.Size = New System.Drawing.Size(152, 144)
        Me.pnlMoveCursor.TabIndex = 5
        '
        'pnlNorth
        '
        Me.pnlNorth.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlNorth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlNorth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlNorth.Location = New System.Drawing.Point(56, 0)
        Me.pnlNorth.Name = "pnlNorth"
        Me.pnlNorth.Size = New System.Drawing.Size(40, 48)
        Me.pnlNorth.TabIndex = 0
        '
        'pnlSouth
        '
        Me.pnlSouth.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlSouth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSouth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlSouth.Location = New System.Drawing.Point(56, 96)
        Me.pnlSouth.Name = "pnlSouth"
        Me.pnlSouth.Size = New System.Drawing.Size(40, 48)
        Me.pnlSouth.TabIndex = 1
        '
        'pnlEast
        '
        Me.pnlEast.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlEast.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlEast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlEast.Location = New System.Drawing.Point(104, 48)
        Me.pnlEast.Name = "pnlEast"
        Me.pnlEast.Size = New System.Drawing.Size(48, 48)
        Me.pnlEast.TabIndex = 2
        '
        'pnlWest
        '
        Me.pnlWest.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlWest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlWest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlWest.Location = New System.Drawing.Point(0, 48)
        Me.pnlWest.Name = "pnlWest"
        Me.pnlWest.Size = New System.Drawing.Size(48, 48)
        Me.pnlWest.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1.Location = New System.Drawing.Point(56, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(40, 48)
        Me.Panel1.TabIndex = 4
        '
        'btnReview
        '
        Me.btnReview.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnReview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReview.Location = New System.Drawing.Point(144, 24)
        Me.btnReview.Name = "btnReview"
        Me.btnReview.Size = New System.Drawing.Size(80, 52)
        Me.btnReview.TabIndex = 4
        Me.btnReview.Text = "Review Pixel"
        '
        'grpPixCorrection
        '
        Me.grpPixCorrection.Controls.Add(Me.cmdExitCorrection)
        Me.grpPixCorrection.Controls.Add(Me.cmdEnterCorrection)
        Me.grpPixCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPixCorrection.ForeColor = System.Drawing.Color.Black
        Me.grpPixCorrection.Location = New System.Drawing.Point(8, 8)
        Me.grpPixCorrection.Name = "grpPixCorrection"
        Me.grpPixCorrection.Size = New System.Drawing.Size(232, 72)
        Me.grpPixCorrection.TabIndex = 1
        Me.grpPixCorrection.TabStop = False
        Me.grpPixCorrection.Text = "Kill Pixel Mode"
        '
        'cmdExitCorrection
        '
        Me.cmdExitCorrection.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdExitCorrection.BalloonContent = Nothing
        Me.cmdExitCorrection.BalloonTitle = Nothing
        Me.cmdExitCorrection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExitCorrection.Enabled = False
        Me.cmdExitCorrection.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExitCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExitCorrection.Location = New System.Drawing.Point(120, 24)
        Me.cmdExitCorrection.Name = "cmdExitCorrection"
        Me.cmdExitCorrection.Size = New System.Drawing.Size(104, 40)
        Me.cmdExitCorrection.TabIndex = 1
        Me.cmdExitCorrection.Text = "Exit Kill Pixel Mode"
        '
        'cmdEnterCorrection
        '
        Me.cmdEnterCorrection.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdEnterCorrection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEnterCorrection.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdEnterCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnterCorrection.Location = New System.Drawing.Point(8, 24)
        Me.cmdEnterCorrection.Name = "cmdEnterCorrection"
        Me.cmdEnterCorrection.Size = New System.Drawing.Size(104, 40)
        Me.cmdEnterCorrection.TabIndex = 0
        Me.cmdEnterCorrection.Text = "Enter Kill Pixel Mode"
        '
        'killPixDataGrid
        '
        Me.killPixDataGrid.CaptionText = "Killed Pixels"
        Me.killPixDataGrid.DataMember = ""
        Me.killPixDataGrid.Enabled = False
        Me.killPixDataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.killPixDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.killPixDataGrid.Location = New System.Drawing.Point(256, 8)
        Me.killPixDataGrid.Name = "killPixDataGrid"
        Me.killPixDataGrid.ReadOnly = True
        Me.killPixDataGrid.Size = New System.Drawing.Size(232, 408)
        Me.killPixDataGrid.TabIndex = 3
        '
        'txtDeadPixelSummary
        '
        Me.txtDeadPixelSummary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeadPixelSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeadPixelSummary.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtDeadPixelSummary.Location = New System.Drawing.Point(504, 352)
        Me.txtDeadPixelSummary.Name = "txtDeadPixelSummary"
        Me.txtDeadPixelSummary.ReadOnly = True
        Me.txtDeadPixelSummary.Size = New System.Drawing.Size(232, 64)
        Me.txtDeadPixelSummary.TabIndex = 6
        Me.txtDeadPixelSummary.Text = ""
        '
        'tabNetwork
        '
        Me.tabNetwork.Controls.Add(Me.GroupBox4)
        Me.tabNetwork.Controls.Add(Me.GroupBox22)
        Me.tabNetwork.BackColor = System.Drawing.Color.White
        Me.tabNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabNetwork.Location = New System.Drawing.Point(4, 27)
        Me.tabNetwork.Name = "tabNetwork"
        Me.tabNetwork.Size = New System.Drawing.Size(750, 460)
        Me.tabNetwork.TabIndex = 7
        Me.tabNetwork.Text = "Network"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnTempNetworkApply)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte3_LSB)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte2)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte1)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte0_MSB)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte5_LSB)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte4)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte3)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte2)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte1)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte0_MSB)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.Label63)
        Me.GroupBox4.Controls.Add(Me.btnNetworkApply)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(96, 104)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(320, 264)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Network Address"
        '
        'btnTempNetworkApply
        '
        Me.btnTempNetworkApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTempNetworkApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempNetworkApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTempNetworkApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTempNetworkApply.Location = New System.Drawing.Point(8, 176)
        Me.btnTempNetworkApply.Name = "btnTempNetworkApply"
        Me.btnTempNetworkApply.Size = New System.Drawing.Size(304, 32)
        Me.btnTempNetworkApply.TabIndex = 61
        Me.btnTempNetworkApply.Text = "Temporarily apply to Camera"
        '
        'numIPaddress_byte3_LSB
        '
        Me.numIPaddress_byte3_LSB.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte3_LSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte3_LSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte3_LSB.Location = New System.Drawing.Point(176, 128)
        '
        'timerCursor
        '
        Me.timerCursor.Interval = 250
        '
        'timerRTC
        '
        Me.timerRTC.Interval = 1000

    End Sub

#End Region

End Class
End Namespace
