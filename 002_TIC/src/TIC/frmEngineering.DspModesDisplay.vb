' Backs the DSP, camera-mode and display-settings tabs of the engineering form, moving values
' between the form's controls and the camera through TicCmdObj. Each read routine fills the
' controls either from a ParameterStore snapshot or, when none is given, from fresh values. Each
' write handler first checks its controls for out-of-range values, sends the values, and then
' reads them back so the tab shows what was applied. The form-level settings object is shared:
' readDisplaySettings loads it and writeDisplaySettings edits and compiles it, so a read must come
' before a write. A ValmeRixException carrying NAK_RECEIVED is reported as "Value out of range";
' any other ValmeRixException is shown in full.
Imports System.IO.IsolatedStorage
Imports TicVariableClass
Imports TicControlLibrary
Imports Utilities.TicBuild


Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the DSP tab's controls. With no store it builds a new DSPParameters and calls
    ''' refresh() before reading it; otherwise it uses the store's DSPParameters as they are.
    ''' btnDspWrite_Click calls this with Nothing after writing, so the controls show the values
    ''' read back rather than the values typed in.
    ''' </summary>
    Private Sub readDspSettings(ByVal store As ParameterStore)
        Dim DSPpar As DSPParameters
        If store Is Nothing Then
            DSPpar = New DSPParameters
            DSPpar.refresh()
        Else
            DSPpar = store.DSPParameters
        End If

        numCentreArea_indication.Value = DSPpar.CentreArea_indication
        numSpotArea_indication.Value = DSPpar.SpotArea_indication

        numMinDynamicRange.Value = DSPpar.Min_Dynamic_Range
        numEqualisationThreshold.Value = DSPpar.Equalisation_Threshold
        numHistogramRangeHigh.Value = DSPpar.Histogram_Range_High
        numHistogramRangeLow.Value = DSPpar.Histogram_Range_Low

        numSaturatedPixelA.Value = DSPpar.Saturated_Pixel_A
        numSaturatedPixelB.Value = DSPpar.Saturated_Pixel_B

        numZoneSizeA.Value = DSPpar.ZoneSize_A
        numZoneSizeB.Value = DSPpar.ZoneSize_B

        numMode0_Upper_Threshold.Value = DSPpar.Mode0_upper_threshold
        numMode0_Return_Threshold.Value = DSPpar.Mode0_return_threshold

        numMode1_Upper_Threshold.Value = DSPpar.Mode1_upper_threshold
        numMode1_Return_Threshold.Value = DSPpar.Mode1_return_threshold

        numMode2_Upper_Threshold.Value = DSPpar.Mode2_upper_threshold
        numMode2_Return_Threshold.Value = DSPpar.Mode2_return_threshold

        ch_enable_dead_pixel_correction.Checked = DSPpar.Enable_dead_pixel_correction
        ch_enable_range_optimisation.Checked = DSPpar.Enable_range_optimisation
        ch_use_correction_tables.Checked = DSPpar.Use_correction_tables

        numGammaFilterMode.Value = DSPpar.Gamma_filter_mode_setting
        numTemporalFilterMode.Value = DSPpar.Temporal_filter_mode_setting
        numSpatialFilterMode.Value = DSPpar.Spatial_filter_mode_setting

        ch_GammaFilterEnabled.Checked = DSPpar.GammaFilterEnabled
        ch_spatialFilterEnabled.Checked = DSPpar.SpatialFilterEnabled
        ch_temporalFilterEnabled.Checked = DSPpar.TemporalFilterEnabled

        numTempColWord0.Value = DSPpar.ColourTempParameterWord0
        numTempColWord1.Value = DSPpar.ColourTempParameterWord1
        numTempColWord2.Value = DSPpar.ColourTempParameterWord2
        numTempColWord3.Value = DSPpar.ColourTempParameterWord3

    End Sub

    ''' <summary>
    ''' Sends the integration, FID and skim values for all four modes in one pass. It then sends the
    ''' bias levels for one mode only: the mode reported by ModeParameters.
    ''' </summary>
    Private Sub btnModeWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModeWrite.Click
        Dim modeParams As New ModeParameters

        Try
            ' The write stops before anything is sent if any of the eight FID or skim controls is
            ' in its error state.
            If FidMode0.IsOutofRange Or FidMode1.IsOutofRange Or FidMode2.IsOutofRange Or FidMode3.IsOutofRange Or _
                SkimMode0.IsOutofRange Or SkimMode1.IsOutofRange Or SkimMode2.IsOutofRange Or SkimMode3.IsOutofRange Then
                btnModeWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnModeWrite.BalloonContent = "Change value(s) that are showing error state."
                btnModeWrite.showBalloonHelp()
                Exit Sub
            End If

            ' CurrentMode is read here, before any command is sent, so the bias levels below use
            ' the mode the camera was in when the button was pressed.
            modeParams.refresh()
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            TicCmdObj.setIntegrationAllModes(rdLong_int_mode_0.Checked, rdLong_int_mode_1.Checked, rdLong_int_mode_2.Checked, rdLong_int_mode_3.Checked)
            TicCmdObj.setFIDAllModes(FidMode0.Counts, FidMode1.Counts, FidMode2.Counts, FidMode3.Counts)
            TicCmdObj.setSKIMAllModes(SkimMode0.Counts, SkimMode1.Counts, SkimMode2.Counts, SkimMode3.Counts)

            ' Picks the FID/skim pair for the current mode. For example, CurrentMode 2 sends
            ' FidMode2, SkimMode2 and the Peltier set point. A mode outside 0 to 3 matches no
            ' case, so no bias levels are sent.
            Select Case modeParams.CurrentMode
                Case 0
                    TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode0.Counts), Convert.ToInt32(SkimMode0.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 1
                    TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode1.Counts), Convert.ToInt32(SkimMode1.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 2
                    TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode2.Counts), Convert.ToInt32(SkimMode2.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 3
                    TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode3.Counts), Convert.ToInt32(SkimMode3.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
            End Select

            Windows.Forms.Cursor.Current = Cursors.Default
            ' Reads the mode settings back, so the tab shows what the camera accepted.
            readModeSettings()
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
        Catch caughtEx As ValmeRixException
            ' The exception skips the earlier cursor reset, so the cursor has to be restored here.
            Windows.Forms.Cursor.Current = Cursors.Default
            If caughtEx.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(caughtEx.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The combo's SelectedIndex is sent unchanged as the camera mode number, so the order of the
    ''' combo items must follow the camera's mode numbering.
    ''' </summary>
    Private Sub btnModesApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModesApply.Click

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            TicCmdObj.setCameraMode(cmbModes.SelectedIndex)
            Windows.Forms.Cursor.Current = Cursors.Default
            readModeSettings()
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
        Catch caughtEx As ValmeRixException
            Windows.Forms.Cursor.Current = Cursors.Default
            If caughtEx.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(caughtEx.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Passes the three checkbox states straight to setSensitivity and does no checking of its own.
    ''' </summary>
    Private Sub btnModesSensitivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModesSensitivity.Click
        setSensitivity(chSensitivity_mode_auto.Checked, chDspPolling.Checked, chDspReset.Checked)
    End Sub

    ''' <summary>
    ''' Checks every DSP control, packs six enable checkboxes into one flag value, and sends all
    ''' twenty values as one ordered list. It then sends the filters, flags and colour-temperature
    ''' words through their own setters, and finally reads everything back.
    ''' </summary>
    Private Sub btnDspWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDspWrite.Click
        Dim DSPparams As New ArrayList
        Dim byte19 As Integer = 0

        Dim outOfRange As Boolean = False

        ' The four groups check every DSP control. Once outOfRange is True, the Not outOfRange
        ' guard keeps later groups from changing it, and any single control in its error state
        ' blocks the whole write.
        If Not outOfRange And (numCentreArea_indication.IsOutofRange Or _
                numSpotArea_indication.IsOutofRange Or numSpatialFilterMode.IsOutofRange Or _
                numTemporalFilterMode.IsOutofRange Or numGammaFilterMode.IsOutofRange) Then
            outOfRange = True
        End If

        If Not outOfRange And (numMode0_Upper_Threshold.IsOutofRange Or _
                numMode1_Upper_Threshold.IsOutofRange Or numMode2_Upper_Threshold.IsOutofRange Or _
                numMode2_Return_Threshold.IsOutofRange Or numMode1_Return_Threshold.IsOutofRange Or _
                numMode0_Return_Threshold.IsOutofRange) Then
            outOfRange = True
        End If

        If Not outOfRange And (numTempColWord0.IsOutofRange Or _
                numTempColWord1.IsOutofRange Or numTempColWord2.IsOutofRange Or _
                numTempColWord3.IsOutofRange) Then
            outOfRange = True
        End If

        If Not outOfRange And (numHistogramRangeHigh.IsOutofRange Or _
                numHistogramRangeLow.IsOutofRange Or numSaturatedPixelA.IsOutofRange Or _
                numSaturatedPixelB.IsOutofRange Or numZoneSizeA.IsOutofRange Or _
                numZoneSizeB.IsOutofRange Or numMinDynamicRange.IsOutofRange Or _
                numEqualisationThreshold.IsOutofRange) Then
            outOfRange = True
        End If

        If outOfRange = True Then
            btnDspWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnDspWrite.BalloonContent = "Change value(s) that are showing error state."
            btnDspWrite.showBalloonHelp()
            Exit Sub
        End If

        ' Each checkbox sets one bit: correction tables 1, dead pixel 2, range optimisation 4,
        ' spatial 8, temporal 16, gamma 32. For example, correction tables plus spatial filter
        ' gives 1 + 8 = 9. The value always falls between 0 and 63.
        byte19 += IIf(ch_use_correction_tables.Checked = True, 1, 0)
        byte19 += IIf(ch_enable_dead_pixel_correction.Checked = True, 2, 0)
        byte19 += IIf(ch_enable_range_optimisation.Checked = True, 4, 0)
        byte19 += IIf(ch_spatialFilterEnabled.Checked = True, 8, 0)
        byte19 += IIf(ch_temporalFilterEnabled.Checked = True, 16, 0)
        byte19 += IIf(ch_GammaFilterEnabled.Checked = True, 32, 0)

        ' setDspParameters receives the values in the order they are added. The upper thresholds
        ' go in as mode 0, 1, 2, and the return thresholds go in reversed as mode 2, 1, 0. The
        ' flag value is the seventeenth entry, between the area indications and the three filter
        ' modes.
        DSPparams.Add(Convert.ToInt32(numMode0_Upper_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numMode1_Upper_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numMode2_Upper_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numMode2_Return_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numMode1_Return_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numMode0_Return_Threshold.Value))
        DSPparams.Add(Convert.ToInt32(numHistogramRangeHigh.Value))
        DSPparams.Add(Convert.ToInt32(numHistogramRangeLow.Value))
        DSPparams.Add(Convert.ToInt32(numSaturatedPixelA.Value))
        DSPparams.Add(Convert.ToInt32(numSaturatedPixelB.Value))
        DSPparams.Add(Convert.ToInt32(numZoneSizeA.Value))
        DSPparams.Add(Convert.ToInt32(numZoneSizeB.Value))
        DSPparams.Add(Convert.ToInt32(numMinDynamicRange.Value))
        DSPparams.Add(Convert.ToInt32(numEqualisationThreshold.Value))
        DSPparams.Add(Convert.ToInt32(numCentreArea_indication.Value))
        DSPparams.Add(Convert.ToInt32(numSpotArea_indication.Value))
        DSPparams.Add(byte19)
        DSPparams.Add(Convert.ToInt32(numSpatialFilterMode.Value))
        DSPparams.Add(Convert.ToInt32(numTemporalFilterMode.Value))
        DSPparams.Add(Convert.ToInt32(numGammaFilterMode.Value))


        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The colour-temperature words are not part of the list, so setColourTempParameters is
            ' the only call here that sends them. The filter settings and enable flags are sent
            ' both inside the list and through their own setters.
            TicCmdObj.setDspParameters(DSPparams)
            TicCmdObj.setSpatialFilter(ch_spatialFilterEnabled.Checked, Convert.ToInt32(numSpatialFilterMode.Value))
            TicCmdObj.setTemporalFilter(ch_temporalFilterEnabled.Checked, Convert.ToInt32(numTemporalFilterMode.Value))
            TicCmdObj.setGamma(ch_GammaFilterEnabled.Checked, Convert.ToInt32(numGammaFilterMode.Value))
            TicCmdObj.setDeadPixelStatus(ch_enable_dead_pixel_correction.Checked)
            TicCmdObj.setRangeOptimisation(ch_enable_range_optimisation.Checked)
            TicCmdObj.setCorrectionTable(ch_use_correction_tables.Checked)
            TicCmdObj.setColourTempParameters(Convert.ToInt32(numTempColWord0.Value), Convert.ToInt32(numTempColWord1.Value), Convert.ToInt32(numTempColWord2.Value), Convert.ToInt32(numTempColWord3.Value))
            Windows.Forms.Cursor.Current = Cursors.Default
            ' Passing Nothing makes readDspSettings build and refresh a new DSPParameters, so the
            ' controls show the values as read back.
            readDspSettings(Nothing)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
        Catch caughtEx As ValmeRixException
            Windows.Forms.Cursor.Current = Cursors.Default
            If caughtEx.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(caughtEx.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Loads the display settings into the controls and into the form-level settings field, which
    ''' writeDisplaySettings later edits. The customer flag also sets up the authorisation group and
    ''' the copy button.
    ''' </summary>
    Private Sub readDisplaySettings(ByVal store As ParameterStore, ByVal customer As Boolean)

        ' Customer settings show the authorisation flags read-only and hide the copy button.
        ' Factory settings make the flags editable and offer the copy to the customer set.
        If customer Then
            btnCopyDisplaySettings.Visible = False
            grpAuthorisation.Enabled = False
            grpAuthorisation.BackColor = Color.WhiteSmoke
        Else
            grpAuthorisation.Enabled = True
            grpAuthorisation.BackColor = Color.White
            btnCopyDisplaySettings.Visible = True
            btnCopyDisplaySettings.Text = "Permanently Save as Customer Settings"
        End If

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' With no store the settings come from the camera for the chosen set, customer or
            ' factory; otherwise the store's snapshot is used.
            If store Is Nothing Then
                settings = TicCmdObj.getDisplaySettings(customer)
            Else
                settings = store.DisplaySettings
            End If

            chDateTimeVisible.Checked = settings.DateTime
            chAmbTempVisible.Checked = settings.AmbientSensor
            chSpotTempVisible.Checked = settings.SpotSensor
            chTempBarVisible.Checked = settings.TempBar
            chSplash.Checked = settings.CustomSplash
            chUSDate.Checked = settings.DateFormatUS

            optCelUnits.Checked = IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE, True, False)
            optFahrUnits.Checked = IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.FAHRENHEIT, True, False)
            optLanguageEnglish.Checked = IIf(settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.ENGLISH, True, False)
            optLanguageFrench.Checked = IIf(settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.FRENCH, True, False)
            optLanguageGerman.Checked = IIf(settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.GERMAN, True, False)
            optLanguageOther.Checked = IIf(settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.OTHER, True, False)

            ' The colour theme value is used directly as the combo index, so the combo items must
            ' follow the camera's theme numbering; the P7225 and P7250 list availableThemes instead.
            If Config.model = "P7225" Or Config.model = "P7250" Then
                ' On these models IndexOf returns -1 if the camera's theme is not in
                ' availableThemes, which leaves the combo with no selection.
                cmbColourThemes.SelectedIndex = availableThemes.IndexOf(settings.ColourTheme)
            Else
                cmbColourThemes.SelectedIndex = settings.ColourTheme
            End If
            ' The combo lists the colours in enum order: white is index 0 and black index 1.
            cmbTextColour.SelectedIndex = IIf(settings.TextColour = DisplaySettings.COLOUR.BLACK, 1, 0)
            ' On these models brightness is counted from 1, so brightness 1 shows as index 0.
            ' writeDisplaySettings adds the 1 back.
            If Config.model = "P7225" Or Config.model = "P7250" Then
                cmbBrightness.SelectedIndex = settings.Brightness - 1
            Else
                cmbBrightness.SelectedIndex = settings.Brightness
            End If

            chZoomx2.Checked = settings.ZoomX2
            chZoomx4.Checked = settings.ZoomX4
            chButtonMenu.Checked = settings.ButtonMenu

            chAuthAmbient.Checked = settings.AmbientSensorAuthorisation
            chAuthDate.Checked = settings.DateTimeAuthorisation
            chAuthSpot.Checked = settings.SpotSensorAuthorisation

            chAuthZoomx2.Checked = settings.ZoomX2Authorisation
            chAuthZoomx4.Checked = settings.ZoomX4Authorisation
            chModeSymbolAuthorisation.Checked = settings.ModeSymbolAuthorisation
            chIRColourSchemeAuthorisation.Checked = settings.IRColourSchemeAuthorisation
            chIRImageScrollAuthorisation.Checked = settings.IRImageScrollAuthorisation

            ' Each visibility checkbox can be changed only when its matching authorisation flag is
            ' set.
            chDateTimeVisible.Enabled = settings.DateTimeAuthorisation
            chAmbTempVisible.Enabled = settings.AmbientSensorAuthorisation
            chSpotTempVisible.Enabled = settings.SpotSensorAuthorisation

            ' The zoom checkboxes are shown ticked when their authorisation is off and unticked
            ' when it is on. This replaces the ZoomX2 and ZoomX4 values loaded above.
            chZoomx2.Enabled = settings.ZoomX2Authorisation
            chZoomx2.Checked = Not settings.ZoomX2Authorisation
            chZoomx4.Enabled = settings.ZoomX4Authorisation
            chZoomx4.Checked = Not settings.ZoomX4Authorisation
            chButtonMenu.Enabled = settings.ButtonMenuAuthorisation

            chZoomImageScrollAuth.Checked = settings.ZoomImageScrollAuthorisation
            chButtonMenuAuth.Checked = settings.ButtonMenuAuthorisation
            ch9HzOperationAuth.Checked = settings.Camera9HzOperationAuthorisation
            chDemoModeAuth.Checked = settings.DEMOMODEAuthorisation

            chUnallocated4Auth.Checked = settings.Spare4Authorisation
            chUnallocated5Auth.Checked = settings.Spare5Authorisation
            chUnallocated6Auth.Checked = settings.Spare6Authorisation
            chUnallocated7Auth.Checked = settings.Spare7Authorisation

            Windows.Forms.Cursor.Current = Cursors.Default

        Catch caughtEx As ValmeRixException
            Windows.Forms.Cursor.Current = Cursors.Default
            ' Unlike the write handlers, a failed read does not treat NAK_RECEIVED separately;
            ' every ValmeRixException is shown in full.
            MsgBox(caughtEx.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub


    ''' <summary>
    ''' Combo index 0 selects the factory set (customer False); any other index selects the customer
    ''' set.
    ''' </summary>
    Private Sub btnDisplayTempWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayTempWrite.Click
        TempStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, False, True))
    End Sub

    Private Sub btnDisplayPermWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayPermWrite.Click
        PermStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, False, True))
    End Sub

    ''' <summary>
    ''' Uses the opposite set from the one selected in the combo. With factory selected (index 0),
    ''' the current values are stored permanently as the customer settings.
    ''' </summary>
    Private Sub btnCopyDisplaySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDisplaySettings.Click
        PermStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, True, False))
    End Sub

    ''' <summary>
    ''' Writes the settings and then calls saveSettings for the same set. The factory set also gets
    ''' a balloon explaining that its values will not show on the camera. refreshTabs then reloads
    ''' the engineering tab.
    ''' </summary>
    Private Sub PermStoreDisplaySettings(ByVal customer As Boolean)
        ' Refreshing the form first lets it finish repainting before the write, which can block
        ' the interface.
        Me.Refresh()
        writeDisplaySettings(customer)
        saveSettings(customer)
        If customer = False Then
            btnDisplayPermWrite.BalloonTitle = "Factory Settings"
            btnDisplayPermWrite.BalloonContent = "These settings will not be visually shown on the Camera." & vbCrLf & _
                "For this task switch to Customer Settings."
            btnDisplayPermWrite.showBalloonHelp()
        End If
        refreshTabs(engineeringTab, Nothing)
    End Sub

    ''' <summary>
    ''' Works like PermStoreDisplaySettings but skips saveSettings, so it only writes the settings
    ''' without the save step.
    ''' </summary>
    Private Sub TempStoreDisplaySettings(ByVal customer As Boolean)
        Me.Refresh()
        writeDisplaySettings(customer)
        If customer = False Then
            btnDisplayTempWrite.BalloonTitle = "Factory Settings"
            btnDisplayTempWrite.BalloonContent = "These settings will not be visually shown on the Camera." & vbCrLf & _
                "For this task switch to Customer Settings."
            btnDisplayTempWrite.showBalloonHelp()
        End If
        refreshTabs(engineeringTab, Nothing)
    End Sub

    ''' <summary>
    ''' Copies the controls into the shared settings object that readDisplaySettings loaded, turns
    ''' it into a payload with compile(), and sends it for the chosen set. Any field not assigned
    ''' here keeps the value from the last read.
    ''' </summary>
    Private Sub writeDisplaySettings(ByVal customer As Boolean)

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            settings.AmbientSensor = chAmbTempVisible.Checked
            ' This undoes the offset applied on read for these models: index 0 is sent as
            ' brightness 1.
            If Config.model = "P7225" Or Config.model = "P7250" Then
                settings.Brightness = cmbBrightness.SelectedIndex + 1
            Else
                settings.Brightness = cmbBrightness.SelectedIndex
            End If
            ' On other models the combo index is stored as the theme number, including -1 when
            ' nothing is selected. On the two listed models the index is mapped through
            ' availableThemes, and when nothing is selected the theme read earlier is left as it
            ' was.
            If Not (Config.model = "P7225" Or Config.model = "P7250") Then
                settings.ColourTheme = cmbColourThemes.SelectedIndex
            ElseIf cmbColourThemes.SelectedIndex >= 0 Then
                settings.ColourTheme = availableThemes(cmbColourThemes.SelectedIndex)
            End If
            settings.CustomSplash = chSplash.Checked
            settings.DateFormatUS = chUSDate.Checked
            settings.DateTime = chDateTimeVisible.Checked
            settings.SpotSensor = chSpotTempVisible.Checked
            settings.TempBar = chTempBarVisible.Checked
            ' The temperature unit is Fahrenheit whenever the Celsius option is not checked.
            settings.TempUnits = IIf(optCelUnits.Checked = True, DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)
            If optLanguageEnglish.Checked = True Then
                settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.ENGLISH
            ElseIf optLanguageFrench.Checked = True Then
                settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.FRENCH
            ElseIf optLanguageGerman.Checked = True Then
                settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.GERMAN
            Else
                settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.ENGLISH
            End If
            ' Index 1 is black and any other index, including none, is white.
            settings.TextColour = IIf(cmbTextColour.SelectedIndex = 1, DisplaySettings.COLOUR.BLACK, DisplaySettings.COLOUR.WHITE)
            settings.ZoomX2Authorisation = Not chZoomx2.Checked
            settings.ZoomX4Authorisation = Not chZoomx4.Checked
            settings.ZoomX2 = False
            settings.ZoomX4 = False
            settings.ButtonMenu = chButtonMenu.Checked

            settings.IRColourSchemeAuthorisation = chIRColourSchemeAuthorisation.Checked
            settings.IRImageScrollAuthorisation = chIRImageScrollAuthorisation.Checked
            settings.ModeSymbolAuthorisation = chModeSymbolAuthorisation.Checked
            settings.AmbientSensorAuthorisation = chAuthAmbient.Checked
            settings.DateTimeAuthorisation = chAuthDate.Checked
            settings.SpotSensorAuthorisation = chAuthSpot.Checked
            settings.ZoomX2Authorisation = chAuthZoomx2.Checked
            settings.ZoomX4Authorisation = chAuthZoomx4.Checked
            settings.ZoomImageScrollAuthorisation = chZoomImageScrollAuth.Checked
            settings.ButtonMenuAuthorisation = chButtonMenuAuth.Checked
            settings.Camera9HzOperationAuthorisation = ch9HzOperationAuth.Checked
            settings.DEMOMODEAuthorisation = chDemoModeAuth.Checked
            settings.Spare4Authorisation = chUnallocated4Auth.Checked
            settings.Spare5Authorisation = chUnallocated5Auth.Checked
            settings.Spare6Authorisation = chUnallocated6Auth.Checked
            settings.Spare7Authorisation = chUnallocated7Auth.Checked

            ' compile() turns the edited settings into the payload that setDisplaySettings sends
            ' for the customer or factory set.
            TicCmdObj.setDisplaySettings(customer, settings.compile())
            Windows.Forms.Cursor.Current = Cursors.Default
            ' This popup only confirms that the camera answered; the tab is refreshed later by the
            ' caller through refreshTabs.
            TicMessage.PopupMsgBox("Acknowledged by Camera.", 1000)

        Catch caughtEx As ValmeRixException
            Windows.Forms.Cursor.Current = Cursors.Default

            If caughtEx.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(caughtEx.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try

    End Sub

End Class
End Namespace
