' Sets up the engineering form when it loads and fills each tab from the camera when that tab is
' selected. Load sets spinner limits, fills the combos, attaches count-to-voltage conversions, and
' then refreshes the current tab. Checks on TicBuild.Config.model decide which colour themes,
' brightness levels and mode items and controls are offered. refreshTabs picks one read method for
' the selected tab; each uses the ParameterStore it is given, or reads fresh parameters from the
' camera when that store is Nothing. After reading, refreshTabs calls validateChildControls so
' that spinners and voltage trackers re-check their new values, and each tab change also leaves
' kill-pixel mode and resets the RTC source option.
Option Explicit On
Imports System.IO.Ports

Imports UsbRegistration

Imports Utilities
Imports TicControlLibrary
Imports Utilities.Conversion

Namespace TIC
    Partial Public Class frmEngineering
        Inherits System.Windows.Forms.Form

        Private Sub frmEngineering_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            ' The menu tick follows the log's current state, so it is correct before the user
            ' touches it.
            mItmEnableLog.Checked = Log.Enabled()

            ' Limits and conversions are set before refreshTabs writes Counts and Value into the
            ' spinners. The combos are filled first too, because refreshTabs reads
            ' cmbDisplaySettings.SelectedIndex, which initialiseCombos sets to 0.
            iniRange()
            initialiseCombos()
            iniVoltageConversions()
            ' Passing Nothing as the store makes the read method for the selected tab fetch fresh
            ' parameters from the camera.
            refreshTabs(engineeringTab, Nothing)

            ' The P7225 and P7250 have no mode 2 controls, in line with initialiseCombos, which
            ' adds a "Mode 2" item only for the P7130 and P7109. Any other model gets the mode 2
            ' controls enabled here but no "Mode 2" combo item.
            If TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then
                grpMode2.Enabled = False
                rdShort_int_mode_2.Enabled = False
                rdLong_int_mode_2.Enabled = False
                FidMode2.Enabled = False
                SkimMode2.Enabled = False
            Else
                grpMode2.Enabled = True
                rdShort_int_mode_2.Enabled = True
                rdLong_int_mode_2.Enabled = True
                FidMode2.Enabled = True
                SkimMode2.Enabled = True
            End If

            'UlisSensor Mode0,Mode1 and Mode2 values were plotted incorrectly
            'on CamDCU online display system so We have removed the mode 3
            'configuration from the Investigators 
            grpMode3.Enabled = False
            rdShort_int_mode_3.Enabled = False
            rdLong_int_mode_3.Enabled = False
            FidMode3.Enabled = False
            SkimMode3.Enabled = False

        End Sub

        ''' <summary>
        ''' The colour themes the P7225 and P7250 offer, in the order of their combo items.
        ''' </summary>
        Private availableThemes As New ArrayList

        ''' <summary>
        ''' Populate the combos with the enum values of the colours available
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub initialiseCombos()

            Dim colourValues As System.Array
            Dim colour As Integer
            Dim iScenario As Integer

            'get the colour theme string names and add it to the combo
            Dim palette As New ColourPalette

            'restrict the colour Themes on the P7225 and P7250
            If TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then
                ' The combo lists themes in the order added here, not in enum order, so a combo
                ' index is not an enum value; display reads and writes map it through availableThemes.
                availableThemes.Add(ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT)

                availableThemes.Add(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT)

                availableThemes.Add(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT)

                availableThemes.Add(ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT)
                availableThemes.Add(ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT)

                ' Combo position i shows availableThemes(i). For example, position 2 is
                ' NIGHTSEEKER_RED_WHITEHOT whatever that member's enum value is.
                For Each availableTheme As ColourPalette.COLOUR_THEMES In availableThemes
                    cmbColourThemes.Items.Add(palette.getColourThemeString(availableTheme))
                Next

            Else
                ' Every other model first lists all themes in enum order and then removes the four
                ' NIGHTSEEKER entries by their display string. Removing an entry shifts every
                ' later item down one place. From the first removed entry onward, a combo position
                ' no longer matches that theme's position in the enum.
                colourValues = System.Enum.GetValues(GetType(ColourPalette.COLOUR_THEMES))
                For Each colour In colourValues
                    cmbColourThemes.Items.Add(palette.getColourThemeString(CType(colour, ColourPalette.COLOUR_THEMES)))
                Next

                cmbColourThemes.Items.Remove(palette.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT))
                cmbColourThemes.Items.Remove(palette.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT))
                cmbColourThemes.Items.Remove(palette.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT))
                cmbColourThemes.Items.Remove(palette.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT))

            End If

            'get the display settings and add them to the combo
            Dim colourValues1 As System.Array

            'get the text colour string names and add it to the combo
            Dim display As New DisplaySettings
            ' Text colours are all added in enum order with nothing removed, so each combo
            ' position matches the enum's position order.
            colourValues1 = System.Enum.GetValues(GetType(DisplaySettings.COLOUR))
            For Each colour1 As Integer In colourValues1
                cmbTextColour.Items.Add(display.getTextColourString(CType(colour1, DisplaySettings.COLOUR)))
            Next

            'get the brightness setting and add them to the combo
            If TicBuild.Config.model = "P7130" Or TicBuild.Config.model = "P7109" Then
                ' Only the P7130 and P7109 get brightness 0, so the combo index differs by model.
                ' On those models the item at index 3 is brightness 3; on the others index 3 holds
                ' brightness 4.
                cmbBrightness.Items.Add(0)
            End If

            For iScenario = 1 To 7
                cmbBrightness.Items.Add(iScenario)
            Next

            ' Index 0 is brightness 0 on the P7130 and P7109 and brightness 1 on every other
            ' model.
            cmbBrightness.SelectedIndex = 0

            'add items to combobox of mode change
            cmbModeChange.Items.Add("Mode 0")
            ' Modes 0 and 1 are offered on every model. Their combo index equals the mode number,
            ' which readCalibrationSettings and readModeSettings rely on.
            cmbModeChange.Items.Add("Mode 1")

            'add items to selecting mode combobox in Mode Tab
            cmbModes.Items.Add("Mode 0")
            cmbModes.Items.Add("Mode 1")

            If TicBuild.Config.model = "P7130" Or TicBuild.Config.model = "P7109" Then
                cmbModeChange.Items.Add("Mode 2")
                cmbModes.Items.Add("Mode 2")
            End If

            ' cmbDisplaySettings gets no items in this file. Index 0 makes refreshTabs pass False
            ' to readDisplaySettings; only index 1 passes True.
            cmbDisplaySettings.SelectedIndex = 0

        End Sub

        ''' <summary>
        ''' Each spinner gets its own conversion object. The main Fid and Skimming spinners share a
        ''' conversion class with their per-mode spinners, so the same counts give the same voltage
        ''' on both tabs. The mode 3 spinners get conversions even though Load disables them.
        ''' </summary>
        Public Sub iniVoltageConversions()
            'create the conversions for the parent control.
            Me.numVfid.ConversionType = New Utilities.Conversion.Fid
            Me.numVSkimming.ConversionType = New Utilities.Conversion.Skimming
            Me.numPeltier_set_point.ConversionType = New Utilities.Conversion.Peltier
            Me.numUlis_30deg_ref_val.ConversionType = New Utilities.Conversion.UlisRefPoint

            'create conversions for the new tab on the ulis.
            Me.FidMode0.ConversionType = New Utilities.Conversion.Fid
            Me.FidMode1.ConversionType = New Utilities.Conversion.Fid
            Me.FidMode2.ConversionType = New Utilities.Conversion.Fid
            Me.FidMode3.ConversionType = New Utilities.Conversion.Fid
            Me.SkimMode0.ConversionType = New Utilities.Conversion.Skimming
            Me.SkimMode1.ConversionType = New Utilities.Conversion.Skimming
            Me.SkimMode2.ConversionType = New Utilities.Conversion.Skimming
            Me.SkimMode3.ConversionType = New Utilities.Conversion.Skimming

        End Sub

        ''' <summary>
        ''' The selected tab is re-read, kill-pixel mode is left and the RTC option is reset only
        ''' when firstLoad is False. Before that, tab changes do nothing here.
        ''' </summary>
        Private Sub tabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles engineeringTab.SelectedIndexChanged

            Dim objTabControl As TabControl

            objTabControl = CType(sender, TabControl)

            If firstLoad = False Then
                refreshTabs(objTabControl, Nothing)
                exitKillPixelRequired()
                exitRTCRequired()
            End If


        End Sub

        ''' <summary>
        ''' Limits are in the spinners' own units. The Fid, skimming, Peltier and ULIS reference
        ''' spinners are set through the helper methods below rather than directly.
        ''' </summary>
        Public Sub iniRange()
            iniVFidSpinner()
            iniVskimSpinner()
            iniPeltierSpinner()
            iniUlis_30deg_refSpinner()

            'add range for Dynamic calibration rate 1-4
            numDynCalRate1.UpperLimit = CInt("500")
            ' CInt turns the literal "500" into 500. readCalibrationSettings doubles the camera's
            ' rate before showing it, so a stored rate of 250 shows as 500, the upper limit.
            numDynCalRate1.LowerLimit = CInt("0")
            numDynCalRate1.Units = "(s)"
            numDynCalRate2.UpperLimit = CInt("500")
            numDynCalRate2.LowerLimit = CInt("0")
            numDynCalRate2.Units = "(s)"
            numDynCalRate3.UpperLimit = CInt("500")
            numDynCalRate3.LowerLimit = CInt("0")
            numDynCalRate3.Units = "(s)"
            numDynCalRate4.UpperLimit = CInt("500")
            numDynCalRate4.LowerLimit = CInt("0")
            numDynCalRate4.Units = "(s)"

            'add range for filter modes and minimum dynamic range
            numSpatialFilterMode.UpperLimit = 4
            numSpatialFilterMode.LowerLimit = 1

            numTemporalFilterMode.UpperLimit = 8
            numTemporalFilterMode.LowerLimit = 1

            numGammaFilterMode.UpperLimit = 3
            numGammaFilterMode.LowerLimit = 1

            numMinDynamicRange.UpperLimit = 20
            numMinDynamicRange.LowerLimit = 1

            'add range for Equalisation Threshold (note: in the DSP Tab)
            numEqualisationThreshold.UpperLimit = 100
            numEqualisationThreshold.LowerLimit = 0

            'add range for Histogram Range High(%) and Low(%) (note: in DSP Tab)
            numHistogramRangeHigh.UpperLimit = 100
            numHistogramRangeHigh.LowerLimit = 0

            numHistogramRangeLow.UpperLimit = 100
            numHistogramRangeLow.LowerLimit = 0

            'add range for Saturated Pixel A and B (note: in the DSP Tab)
            numSaturatedPixelA.UpperLimit = 100
            numSaturatedPixelA.LowerLimit = 0

            numSaturatedPixelB.UpperLimit = 100
            numSaturatedPixelB.LowerLimit = 0

            'add range for Zone Size A and B (note: in the DSP Tab)
            numZoneSizeA.UpperLimit = 8
            numZoneSizeA.LowerLimit = 0

            numZoneSizeB.UpperLimit = 8
            numZoneSizeB.LowerLimit = 0

            'add range for central area indication heatfinder (mode2) min and max 0-255 (note: in DSP Tab)
            numCentreArea_indication.UpperLimit = 255
            numCentreArea_indication.LowerLimit = 0

            'add range for spot area indication heatfinder (mode2) min and max 0-255 (note: in DSP Tab)
            numSpotArea_indication.UpperLimit = 255
            numSpotArea_indication.LowerLimit = 0

            'add range for these 6 Up/Low Threshold (note: in the Mode Tab)
            numMode0_Upper_Threshold.UpperLimit = 65535
            numMode0_Upper_Threshold.LowerLimit = 0

            numMode1_Upper_Threshold.UpperLimit = 65535
            numMode1_Upper_Threshold.LowerLimit = 0

            numMode2_Upper_Threshold.UpperLimit = 65535
            numMode2_Upper_Threshold.LowerLimit = 0

            numMode0_Return_Threshold.UpperLimit = 65535
            numMode0_Return_Threshold.LowerLimit = 0

            numMode1_Return_Threshold.UpperLimit = 65535
            numMode1_Return_Threshold.LowerLimit = 0

            numMode2_Return_Threshold.UpperLimit = 65535
            numMode2_Return_Threshold.LowerLimit = 0

            'Ethernet Address Range and Serial Number 
            'adding range for Mac 6 ethenet address in Network tab MODIFICATION UM002
            numMACaddress_byte0_MSB.UpperLimit = 255
            numMACaddress_byte0_MSB.LowerLimit = 0

            numMACaddress_byte1.UpperLimit = 255
            numMACaddress_byte1.LowerLimit = 0
            numMACaddress_byte2.UpperLimit = 255
            numMACaddress_byte2.LowerLimit = 0
            numMACaddress_byte3.UpperLimit = 255
            numMACaddress_byte3.LowerLimit = 0
            numMACaddress_byte4.UpperLimit = 255
            numMACaddress_byte4.LowerLimit = 0
            numMACaddress_byte5_LSB.UpperLimit = 255
            numMACaddress_byte5_LSB.LowerLimit = 0


            'add range for ip 4 address in Network tab MODIFICATION UM002
            numIPaddress_byte0_MSB.UpperLimit = 255
            numIPaddress_byte0_MSB.LowerLimit = 0

            numIPaddress_byte1.UpperLimit = 255
            numIPaddress_byte1.LowerLimit = 0
            numIPaddress_byte2.UpperLimit = 255
            numIPaddress_byte2.LowerLimit = 0
            numIPaddress_byte3_LSB.UpperLimit = 255
            numIPaddress_byte3_LSB.LowerLimit = 0

            'add range for Camera Serial Number (note: in System Tab)
            numSerialNum.UpperLimit = 65535
            ' The serial number's lower limit is 1, unlike most other spinners here, which start
            ' at 0.
            numSerialNum.LowerLimit = 1

            'add range for Target Temp Point 1 & 2 in Calibration Tab and Temperature Tab

            numCalibColdTemp.UpperLimit = 255
            numCalibColdTemp.LowerLimit = 0

            numCalibHotTemp.UpperLimit = 255
            numCalibHotTemp.LowerLimit = 0

            ' The Peltier too-hot limit stops at 205, while the calibration and heatsink
            ' temperatures here go up to 255.
            numPeltier_too_hot_temp.UpperLimit = 205
            numPeltier_too_hot_temp.LowerLimit = 0

            numHeatsink_too_hot_temp.UpperLimit = 255
            numHeatsink_too_hot_temp.LowerLimit = 0

            'add range for Humidity threshold Reset and warning in Temperature Tab
            numHumidityWarningThreshold.UpperLimit = 100
            numHumidityWarningThreshold.LowerLimit = 0

            numHumidityResetThreshold.UpperLimit = 100
            numHumidityResetThreshold.LowerLimit = 0

            'Temp capture values (note: in Temperature Tab)
            numTempColWord0.UpperLimit = &HFFFF
            numTempColWord0.LowerLimit = &H0
            numTempColWord1.UpperLimit = &HFFFF
            numTempColWord1.LowerLimit = &H0
            numTempColWord2.UpperLimit = &HFFFF
            numTempColWord2.LowerLimit = &H0
            numTempColWord3.UpperLimit = &HFFFF
            numTempColWord3.LowerLimit = &H0

        End Sub

        ''' <summary>
        ''' A store of Nothing makes each read method fetch its own parameters from the camera. A
        ''' non-Nothing store is passed on to the calibration, DSP, display, system, temperature and
        ''' network reads; the pixel, mode and time reads never receive it.
        ''' </summary>
        Private Sub refreshTabs(ByVal objTabControl As TabControl, ByVal store As ParameterStore)

            'refresh the form from commandoutput not from input
            Me.Refresh()

            ' A disconnected camera disables the selected tab and shows a popup, but the tab's
            ' read method still runs. Any other state leaves the tab's Enabled flag unchanged.
            Try
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
                    objTabControl.SelectedTab.Enabled = False
                    TicMessage.PopupErrorMsgBox(frmConnect.CAMERA_DISCONNECTED, POPUP_MSG_TIME)
                ElseIf ConnectionState.CurrentState = ConnectionState.State.connected Then
                    objTabControl.SelectedTab.Enabled = True
                End If

                'note: controls will be disabled if camera is disconnected.

                If objTabControl.SelectedTab Is Me.tabCalibration Then
                    ' Only the calibration read is guarded against a missing command object.
                    If Not (Notify.TicCmdObj Is Nothing) Then
                        readCalibrationSettings(store)
                    End If
                ElseIf objTabControl.SelectedTab Is Me.tabPixel Then
                    readPixelCorrectionSettings()
                ElseIf objTabControl.SelectedTab Is Me.tabDSP Then
                    readDspSettings(store)
                ElseIf objTabControl.SelectedTab Is Me.tabDisplaySettings Then
                    ' IIf returns True only when the second display-settings item is selected.
                    readDisplaySettings(store, IIf(cmbDisplaySettings.SelectedIndex = 1, True, False))
                ElseIf objTabControl.SelectedTab Is Me.tabMode Then
                    readModeSettings()
                ElseIf objTabControl.SelectedTab Is Me.tabSystem Then
                    readSystemSettings(store)
                ElseIf objTabControl.SelectedTab Is Me.tabTemp Then
                    readTemperatureSettings(store)
                ElseIf objTabControl.SelectedTab Is Me.tabNetwork Then
                    readNetworkSettings(store)
                ElseIf objTabControl.SelectedTab Is Me.tabTimeDate Then
                    readTimeDate()
                End If

                'refresh the current tab for any child tab control object * VERY IMPORTANT*
                validateChildControls(objTabControl)

                ' Only a ValmeRixException is caught here. It restores the cursor and shows the
                ' exception text in a message box.
                Windows.Forms.Cursor.Current = Cursors.Default
            Catch ex As ValmeRixException
                Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End Sub

        ''' <summary>
        ''' Only two levels are checked: the selected tab's direct children and their children. A
        ''' spinner or tracker placed directly on the tab, or nested deeper than that, is not
        ''' revalidated.
        ''' </summary>
        Private Sub validateChildControls(ByVal objTabControl As TabControl)

            Dim obcontrol As Control
            Dim objcontrolSecond As Control
            Dim spinner As TicControlLibrary.TicSpinner
            Dim tracker As TicControlLibrary.VoltageTracker

            For Each objcontrolSecond In objTabControl.SelectedTab.Controls

                For Each obcontrol In objcontrolSecond.Controls

                    If TypeOf obcontrol Is TicControlLibrary.TicSpinner Then
                        spinner = CType(obcontrol, TicControlLibrary.TicSpinner)
                        spinner.doValidate()
                    ElseIf TypeOf obcontrol Is TicControlLibrary.VoltageTracker Then
                        tracker = CType(obcontrol, TicControlLibrary.VoltageTracker)
                        tracker.doValidate()
                    End If

                Next

            Next

        End Sub

        ''' <summary>
        ''' FIDIni runs on the main Fid spinner and on all four per-mode spinners, mode 3 included,
        ''' even though Load disables mode 3.
        ''' </summary>
        Private Sub iniVFidSpinner()
            Me.numVfid.FIDIni()
            Me.FidMode0.FIDIni()
            Me.FidMode1.FIDIni()
            Me.FidMode2.FIDIni()
            Me.FidMode3.FIDIni()
        End Sub

        ''' <summary>
        ''' SkimIni runs on the main skimming spinner and on all four per-mode spinners, mode 3
        ''' included.
        ''' </summary>
        Private Sub iniVskimSpinner()
            Me.numVSkimming.SkimIni()
            Me.SkimMode0.SkimIni()
            Me.SkimMode1.SkimIni()
            Me.SkimMode2.SkimIni()
            Me.SkimMode3.SkimIni()
        End Sub

        ''' <summary>
        ''' The Peltier set point runs from 0 to 3330 mV. With a tick frequency of 1000, the track
        ''' bar shows ticks at 0, 1000, 2000 and 3000 mV, and arrow keys move 1000 mV.
        ''' </summary>
        Private Sub iniPeltierSpinner()
            Me.numPeltier_set_point.MilliVoltsMax = CInt("3330")
            Me.numPeltier_set_point.MilliVoltsMin = CInt("0")
            Me.numPeltier_set_point.TrackBarTickFrequency = 1000
            Me.numPeltier_set_point.TrackBarSmallChange = 1000
            Me.numPeltier_set_point.TrackBarLargeChange = 2000
        End Sub

        ''' <summary>
        ''' The ULIS 30-degree reference is limited to 1535–2077 mV, a span of 542 mV, with ticks
        ''' and small steps every 100 mV.
        ''' </summary>
        Private Sub iniUlis_30deg_refSpinner()
            Me.numUlis_30deg_ref_val.MilliVoltsMax = CInt("2077")
            Me.numUlis_30deg_ref_val.MilliVoltsMin = CInt("1535")
            Me.numUlis_30deg_ref_val.TrackBarTickFrequency = 100
            Me.numUlis_30deg_ref_val.TrackBarSmallChange = 100
            Me.numUlis_30deg_ref_val.TrackBarLargeChange = 200
        End Sub

        ''' <summary>
        ''' A new DataSet is built on each read. Binding uses the member name "Kill Pixel Table", so
        ''' it works only if the table returned by getKilledPixelDataSet has that TableName.
        ''' </summary>
        Private Sub readPixelCorrectionSettings()
            Dim pixelCorrector As New PixelCorrection(Notify.TicCmdObj)
            Dim pixelDataSet As New DataSet

            Try
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The fetched table is kept in the form field killPixelTable as well as bound to
                ' the grid.
                killPixelTable = pixelCorrector.getKilledPixelDataSet()
                pixelDataSet.Tables.Add(killPixelTable)

                killPixDataGrid.SetDataBinding(pixelDataSet, "Kill Pixel Table")
                Windows.Forms.Cursor.Current = Cursors.Default

            Catch exSiLab As ValmeRixException
                Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox("Could not retrieve killed pixel information.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try

            ' The form is repainted whether or not the read succeeded.
            Me.Refresh()
        End Sub

        ''' <summary>
        ''' The dead-pixel read is slow, so it runs only when the button is clicked, never on a tab
        ''' change. The binding needs the returned table to be named "Dead Pixel Table".
        ''' </summary>
        Private Sub readDeadpix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles readDeadpix.Click

            Dim pixelCorrector As New PixelCorrection(Notify.TicCmdObj)
            Dim pixelDataSet As New DataSet

            Dim result As MsgBoxResult
            Dim infoText As String

            infoText = "Reading Dead Pixels may take a while..."
            ' DefaultButton2 makes No the default answer, so pressing Enter cancels the read.
            result = MsgBox(infoText, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "Are you sure?")
            If result = MsgBoxResult.No Then
                Exit Sub
            End If

            Try
                Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' Repainting before the long call clears the closed confirmation dialog from the
                ' screen.
                Me.Refresh()
                deadPixelTable = pixelCorrector.getDeadPixelDataSet()
                pixelDataSet.Tables.Add(deadPixelTable)

                deadPixDataGrid.SetDataBinding(pixelDataSet, "Dead Pixel Table")

                ' The success popup stays for 1000 ms.
                TicMessage.PopupMsgBox("Dead Pixels successfully read.", 1000)
                Windows.Forms.Cursor.Current = Cursors.Default

            Catch exSiLab As ValmeRixException
                Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox("Could not retrieve dead pixel information.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Catch ex As Exception
                Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox(LocRM.GetString("SoftwareError"), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try

        End Sub

        ''' <summary>
        ''' An enabled cmdExitCorrection button is taken as the sign that kill-pixel mode is active.
        ''' The function never assigns a return value, so it returns False.
        ''' </summary>
        Private Function exitKillPixelRequired() As Boolean
            If Me.cmdExitCorrection.Enabled = True Then
                exitKillPixelMode()
            End If

        End Function

        ''' <summary>
        ''' Checking optComputer resets the RTC source option on every tab change. The function
        ''' returns False.
        ''' </summary>
        Private Function exitRTCRequired() As Boolean
            optComputer.Checked = True
        End Function

        ''' <summary>
        ''' modeParams is always read fresh from the camera, even when a store is given. Only the
        ''' calibration and temperature parameters come from the store.
        ''' </summary>
        Private Sub readCalibrationSettings(ByVal store As ParameterStore)

            Dim calParams As CalibrationParameters
            Dim tempParams As TemperatureParameters
            Dim modeParams As New ModeParameters

            modeParams.refresh()

            If store Is Nothing Then

                calParams = New CalibrationParameters
                tempParams = New TemperatureParameters
                tempParams.refresh()
                calParams.refresh()

            Else
                calParams = store.CalibrationParameters
                tempParams = store.TemperatureParameters
            End If

            'mode change
            lblCurrentMode.Text = "Currently in Mode " + modeParams.CurrentMode.ToString
            ' The combo index is used as the mode number, which holds only because the items are
            ' added in order Mode 0, Mode 1, Mode 2. A mode with no item (3 on every model, 2
            ' outside P7130 and P7109) leaves the combo's selection as it was. cmbModes in
            ' readModeSettings follows the same rule.
            If modeParams.CurrentMode < cmbModeChange.Items.Count Then cmbModeChange.SelectedIndex = modeParams.CurrentMode

            'Calibration Tab
            'Update Calibration values when mode changed
            'Begin MODIFICATION FL002
            Select Case modeParams.CurrentMode
                ' A CurrentMode outside 0 to 3 matches no case, so the Fid, skimming and
                ' integration controls keep their previous values.
                Case Is = 0
                    numVfid.Counts = modeParams.Vfid_mode0
                    numVSkimming.Counts = modeParams.Vskimming_mode0
                    ' Both integration buttons are set explicitly, so the pair stays consistent
                    ' even if the two buttons are in different containers.
                    optCalIntLong.Checked = modeParams.Long_integration_mode_0
                    optCalIntShort.Checked = Not modeParams.Long_integration_mode_0
                Case Is = 1
                    numVfid.Counts = modeParams.Vfid_mode1
                    numVSkimming.Counts = modeParams.Vskimming_mode1
                    optCalIntLong.Checked = modeParams.Long_integration_mode_1
                    optCalIntShort.Checked = Not modeParams.Long_integration_mode_1
                Case Is = 2
                    numVfid.Counts = modeParams.Vfid_mode2
                    numVSkimming.Counts = modeParams.Vskimming_mode2
                    optCalIntLong.Checked = modeParams.Long_integration_mode_2
                    optCalIntShort.Checked = Not modeParams.Long_integration_mode_2
                Case Is = 3
                    numVfid.Counts = modeParams.Vfid_mode3
                    numVSkimming.Counts = modeParams.Vskimming_mode3
                    optCalIntLong.Checked = modeParams.Long_integration_mode_3
                    optCalIntShort.Checked = Not modeParams.Long_integration_mode_3
            End Select
            'End MODIFICATION  FL002

            'Begin MODIFICATION  FL004
            chFactAutoMode.Checked = modeParams.Sensitivity_mode_auto
            ' Auto sensitivity mode disables the manual calibration controls, and manual mode
            ' enables them.
            enableCalibration(Not chFactAutoMode.Checked)
            'End MODIFICATION FL004

            numPeltier_set_point.Counts = modeParams.Peltier_set_point
            'Begin MODIFICATION FL012
            numDynCalRate1.Value = calParams.Dynamic_rate_one * 2
            numDynCalRate2.Value = calParams.Dynamic_rate_two * 2
            numDynCalRate3.Value = calParams.Dynamic_rate_three * 2
            numDynCalRate4.Value = calParams.Dynamic_rate_four * 2
            'End MODIFICATION FL012

            'Begin MODIFICATION FL013
            numCalibColdTemp.Value = tempParams.Target_temp_first_point
            numCalibHotTemp.Value = tempParams.Target_temp_second_point
            'End MODIFICATION FL013

            'Begin Modification UM004
            ' shutter motor update
            If calParams.ShutterMotor = SHUTTER_MOTOR_SOLENOID Then
                radbtnShutterMotorSolenoid.Checked = True
                radbtnShutterMotorPiezo.Checked = False
            Else
                radbtnShutterMotorSolenoid.Checked = False
                radbtnShutterMotorPiezo.Checked = True
            End If

            Me.Refresh()
        End Sub

        ''' <summary>
        ''' Thresholds and set points go into editable spinners, while the measured temperatures
        ''' below are shown only as label text.
        ''' </summary>
        Private Sub readTemperatureSettings(ByVal store As ParameterStore)

            Dim tempParams As TemperatureParameters

            If store Is Nothing Then
                tempParams = New TemperatureParameters()
                tempParams.refresh()
            Else
                tempParams = store.TemperatureParameters
            End If

            'Temperature Tab
            numUlis_30deg_ref_val.Counts = tempParams.Ulis_30deg_ref_val
            numPeltier_too_hot_temp.Value = tempParams.Peltier_too_hot_temp
            numHeatsink_too_hot_temp.Value = tempParams.Heatsink_too_hot_temp

            numHumidityWarningThreshold.Value = tempParams.HumidityWarningThreshold
            numHumidityResetThreshold.Value = tempParams.HumidityResetThreshold

            chPeltier_on.Checked = tempParams.Peltier_on

            'Read temperatures

            lblTarget_temp_first_point.Text = CStr(tempParams.Target_temp_first_point)
            lblTarget_temp_second_point.Text = CStr(tempParams.Target_temp_second_point)
            lblLensTemp.Text = CStr(tempParams.LensTemp)
            lblSensorTemp.Text = CStr(tempParams.SensorTemp)
            lblSinkTemp.Text = CStr(tempParams.HeatsinkTemp)
            lblSpotTemp.Text = CStr(tempParams.SpotTemp)
            lblAmbTemp.Text = CStr(tempParams.AmbientTemp)
            lblCalTemp.Text = CStr(tempParams.Calibration_Temp)

            ch_isPowerDown.Checked = tempParams.isPowerDown
            ch_isDisplayWarning.Checked = tempParams.isDisplayWarning
            ch_isDisplayThermometer.Checked = tempParams.isDisplayThermometer

        End Sub

        ''' <summary>
        ''' readModeSettings takes no store, so every visit to the Mode tab reads the mode
        ''' parameters and the build status from the camera again.
        ''' </summary>
        Private Sub readModeSettings()
            Dim modeParams As New ModeParameters
            modeParams.refresh()

            FidMode0.Counts = modeParams.Vfid_mode0
            FidMode1.Counts = modeParams.Vfid_mode1
            FidMode2.Counts = modeParams.Vfid_mode2
            FidMode3.Counts = modeParams.Vfid_mode3

            SkimMode0.Counts = modeParams.Vskimming_mode0
            SkimMode1.Counts = modeParams.Vskimming_mode1
            SkimMode2.Counts = modeParams.Vskimming_mode2
            SkimMode3.Counts = modeParams.Vskimming_mode3

            ' Only one button of each pair is set. The other clears only through normal
            ' radio-button grouping, which needs both buttons in the same container with AutoCheck
            ' on.
            If modeParams.Long_integration_mode_0 Then
                rdLong_int_mode_0.Checked = True
            Else
                rdShort_int_mode_0.Checked = True
            End If

            If modeParams.Long_integration_mode_1 Then
                rdLong_int_mode_1.Checked = True
            Else
                rdShort_int_mode_1.Checked = True
            End If

            If modeParams.Long_integration_mode_2 Then
                rdLong_int_mode_2.Checked = True
            Else
                rdShort_int_mode_2.Checked = True
            End If

            If modeParams.Long_integration_mode_3 Then
                rdLong_int_mode_3.Checked = True
            Else
                rdShort_int_mode_3.Checked = True
            End If

            'Begin MODIFICATION FL004
            chSensitivity_mode_auto.Checked = modeParams.Sensitivity_mode_auto
            ' Auto sensitivity mode disables the per-mode controls, in the same way as
            ' enableCalibration on the Calibration tab.
            enableModes(Not chSensitivity_mode_auto.Checked)
            'End MODIFICATION FL004

            'add select mode index in ComboBox(cmbModes) of Mode Tab
            If modeParams.CurrentMode < cmbModes.Items.Count Then cmbModes.SelectedIndex = modeParams.CurrentMode

            'add read DSP flag and AutoReset flag MODIFICATION UM003/UM004
            Dim buildStatus As TicBuildStatus
            ' The build status is fetched directly through Notify.TicCmdObj without a null check,
            ' unlike the guarded calibration read.
            buildStatus = Notify.TicCmdObj.getBuildStatus

            chDspPolling.Checked = buildStatus.DspPollingActive
            chDspReset.Checked = buildStatus.DspAutoReset
        End Sub


    End Class
End Namespace
