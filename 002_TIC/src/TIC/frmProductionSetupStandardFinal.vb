Imports TicControlLibrary
Imports Utilities

Namespace TIC
Public Class frmProductionSetupStandardFinal

    'Timer used to show the running message test on the screen
    Private formatTimer As TicTimer
    ' Resource Manager for Localized Strings
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    'Button handler to start the serial number test
    Private Sub btnFinalTestStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestStart.Click

        Dim frmSerialNum As New frmProductionSerialNumTest

        'Display tests required on the screen
        enableControls(False)

        Try
            ' The old verdict is hidden while the test reruns so it cannot be mistaken for the new
            ' result.
            btnStartVerdict.Visible = False
            frmSerialNum.ShowDialog()
            'Checks the verdict the user has entered
            If frmSerialNum.TestVerdict Then
                Test.Pass.passTest(btnStartVerdict)
            Else
                Test.Fail.failTest(btnStartVerdict)
            End If
        Catch excError As ValmeRixException
            MsgBox(excError.ToString(), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Error")
            Test.Fail.failTest(btnStartVerdict)
        End Try
        enableControls(True)

    End Sub

    'Button handler to start the Self Test test
    Private Sub btnFinalTestSelfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestSelfTest.Click

        Dim frmSelfTest As New frmProductionSelfTest
        btnSelfTestVerdict.Visible = False
        'Display tests required on the screen
        enableControls(False)

        frmSelfTest.ShowDialog()
        If frmSelfTest.Pass Then
            Test.Pass.passTest(btnSelfTestVerdict)
        Else
            Test.Fail.failTest(btnSelfTestVerdict)
        End If
        enableControls(True)

    End Sub

    'Button handler to start the measure focus test
    Private Sub btnFinalTestFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestFocus.Click

        ' general purpose
        Dim retVal As Boolean

        ' codes to trap
        Dim excError As Exception

        ' dialog instance to capture test results
        Dim dialog As New frmProductionMeasureFocusTest

        ' get a video player
        Dim player As New VideoPlayer

        ' reset verdict button
        btnFocusVerdict.Visible = False

        ' disable spatial filter mode 1 (temp)
        Try
            ' Any exception here counts as failure, and the focus test is then skipped entirely.
            setSpatialFilterMode2(False)
            retVal = True
        Catch excError
            retVal = False
        End Try

        ' do not start test unless you can zoom
        If (retVal) Then
            ' first ensure player
            player.launch()
            ' Controls stay enabled unless the zoom in succeeds.
            If (zoom(True)) Then
                ' ok, disable controls
                enableControls(False)

                ' start test
                dialog.ShowDialog()

                ' check results
                If (dialog.TestResult) Then
                    retVal = True
                Else
                    retVal = False
                End If

                ' enable controls
                enableControls(True)
            Else
                ' failed to zoom
                retVal = False
            End If

            ' ensure zoom out
            zoom(False)

            ' enable spatial filter mode 2
            If (retVal) Then
                ' Mode 2 is restored whatever the outcome; the verdict is a pass only when the zoom,
                ' the focus test and the restore all succeeded.
                Try
                    setSpatialFilterMode2(True)
                    retVal = True
                Catch excError
                    retVal = False
                End Try
            Else
                retVal = False
                Try
                    setSpatialFilterMode2(True)
                Catch excError
                End Try
            End If
        End If

        If (retVal) Then
            Test.Pass.passTest(btnFocusVerdict)
        Else
            Test.Fail.failTest(btnFocusVerdict)
        End If

    End Sub

    ''' <summary>
    ''' Disabling sets spatial filter mode 1 and enabling sets mode 2; settings are always sent to
    ''' the camera and then saved to the local settings file.
    ''' </summary>
    Public Sub setSpatialFilterMode2(ByVal spatialFilterMode2 As Boolean)
        Dim params As New ArrayList
        Dim valid_params As Integer = 0
        Dim dspParams As New DSPParameters
        dspParams.refresh()


        ' enable/disable params
        If (dspParams.Spatial_filter_mode_setting = 1) And (spatialFilterMode2 = False) Then
            ' A disable request when the camera is already in mode 1 returns here, so nothing is
            ' sent, saved or shown.
            Exit Sub
        End If

        ' The order of the entries in this list is the layout that setDspParameters receives; keep
        ' it when adding fields.
        params.Add(dspParams.Mode0_upper_threshold)
        params.Add(dspParams.Mode1_upper_threshold)
        params.Add(dspParams.Mode2_upper_threshold)
        params.Add(dspParams.Mode2_return_threshold)
        params.Add(dspParams.Mode1_return_threshold)
        params.Add(dspParams.Mode0_return_threshold)
        params.Add(dspParams.Histogram_Range_High)
        params.Add(dspParams.Histogram_Range_Low)
        params.Add(dspParams.Saturated_Pixel_A)
        params.Add(dspParams.Saturated_Pixel_B)
        params.Add(dspParams.ZoneSize_A)
        params.Add(dspParams.ZoneSize_B)
        params.Add(dspParams.Min_Dynamic_Range)
        params.Add(dspParams.Equalisation_Threshold)
        params.Add(dspParams.CentreArea_indication)
        params.Add(dspParams.SpotArea_indication)

        ' Flags word built from weighted bits, for example correction tables on, dead pixel
        ' correction on and spatial filter on give 1 + 2 + 8 = 11.
        valid_params += IIf(dspParams.Use_correction_tables, 1, 0)
        valid_params += IIf(dspParams.Enable_dead_pixel_correction, 2, 0)
        valid_params += IIf(dspParams.Enable_range_optimisation, 4, 0)

        If (spatialFilterMode2 = False) Then
            dspParams.SpatialFilterEnabled = False
        Else
            dspParams.SpatialFilterEnabled = True
        End If

        ' The spatial filter bit is read after the new state is set, so it reflects the requested
        ' state and not the stored one.
        valid_params += IIf(dspParams.SpatialFilterEnabled, 8, 0)
        valid_params += IIf(dspParams.TemporalFilterEnabled, 16, 0)
        valid_params += IIf(dspParams.GammaFilterEnabled, 32, 0)
        params.Add(valid_params)

        If (spatialFilterMode2 = False) Then
            dspParams.Spatial_filter_mode_setting = 1
        Else
            dspParams.Spatial_filter_mode_setting = 2
        End If
        params.Add(dspParams.Spatial_filter_mode_setting)
        params.Add(dspParams.Temporal_filter_mode_setting)
        params.Add(dspParams.Gamma_filter_mode_setting)

        ' mod 6
        ' mod 7
        If (spatialFilterMode2 = False) Then
            TicMessage.PopupMsgBox("Spatial filter disabled", 1000)
        Else
            TicMessage.PopupMsgBox("Spatial filter enabled", 1000)
        End If

        ' The DSP parameters go first, then the spatial filter state, and the save comes last.
        Notify.TicCmdObj.setDspParameters(params)
        Notify.TicCmdObj.setSpatialFilter(dspParams.SpatialFilterEnabled, dspParams.Spatial_filter_mode_setting)
        ' store default params in local file
        Notify.TicCmdObj.saveCurrentSettings()

    End Sub

    'Zooms the display in or out
    Public Function zoom(ByVal zoomIn As Boolean) As Boolean

        Dim retval As Boolean

        Try
            ' DEAD PIXEL TEST MOD 12 %%'
            Dim displayset As DisplaySettings
            Dim params As ArrayList

            ' get display settings and set them
            displayset = Notify.TicCmdObj.getDisplaySettings(True)

            ' ensure zoom X2
            displayset.ZoomX2 = zoomIn
            ' X4 is always forced off, so zooming in gives X2 and zooming out clears both.
            displayset.ZoomX4 = False

            ' set acq setting
            ' mod 6
            params = displayset.compile
            Notify.TicCmdObj.setDisplaySettings(True, params)

            ' end mod 12
            Cursor.Current = Cursors.Default
            If (zoomIn) Then
                TicMessage.PopupMsgBox("Zooming In...", 1000)
            Else
                TicMessage.PopupMsgBox("Zooming Out...", 1000)
            End If

            retval = True
        Catch excError As ValmeRixException
            If (zoomIn) Then
                TicMessage.PopupErrorMsgBox("Failed to Zoom In", 4000)
            Else
                TicMessage.PopupErrorMsgBox("Failed to Zoom Out", 4000)
            End If
            retval = False
        End Try

        Return retval

    End Function

    'Button handler to start the download image test
    Private Sub btnFinalTestDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestDownload.Click

        Dim frmDownloadImage As New frmProductionDownloadImageTest
        btnDownloadVerdict.Visible = False

        'Display tests required on the screen
        enableControls(False)

        frmDownloadImage.ShowDialog()
        If frmDownloadImage.Pass Then
            Test.Pass.passTest(btnDownloadVerdict)
        Else
            Test.Fail.failTest(btnDownloadVerdict)
        End If
        enableControls(True)

    End Sub

    'Disables/Enables the Buttons on the screen
    Public Sub enableControls(ByVal enable As Boolean)

        btnFinalTestStart.Enabled = enable
        btnFinalTestDownload.Enabled = enable
        btnFinalTestClearImg1.Enabled = enable
        btnFinalTestClearImg2.Enabled = enable
        btnFinalTestSelfTest.Enabled = enable
        btnFinalTestDownload.Enabled = enable
        btnFinalTestFocus.Enabled = enable
        btnFinalTestStatusReport.Enabled = enable
        ' Exit is included so the screen cannot be closed while a test dialog runs.
        btnExit.Enabled = enable

    End Sub

    'Button handler to close the Final test
    Private Sub TicButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim tDSetting As ModeParameters
        Dim tForm As frmSCfidSettingError
        Dim usbstate As Boolean
        ' The stored setting is checked only when USB is connected and the model is P7225 or
        ' P7250; other setups close at once.
        usbstate = Eeprom.isUSBState() ' will be true when plugged in
        If (usbstate = True And (Utilities.TicBuild.Config.model = "P7225" Or Utilities.TicBuild.Config.model = "P7250")) Then
            tDSetting = New ModeParameters()
            tDSetting.refresh()
            ' Any value other than 16383 opens the setting error form.
            If (tDSetting.Vfid_mode0 <> UpdateCameraDefaults.SC_MODE0_FID) Then
                ' check for and reset VFID
                tForm = New frmSCfidSettingError
                ' Retry is hidden, so only the continue option is offered, and it is moved to sit
                ' alone.
                tForm.btnRetry.Visible = False
                tForm.btnContinueAnyway.Location = New Point(112, tForm.btnContinueAnyway.Location.Y)
                tForm.ShowDialog()
                ' If the form still reports Retry, exit is cancelled and this screen stays open.
                If (tForm.Retry = True) Then
                    tDSetting = Nothing
                    tForm = Nothing
                    Exit Sub
                End If
                tForm = Nothing
            End If
            tDSetting = Nothing
        End If
        Me.Close()

    End Sub

    'Button handler to start the test status report
    Private Sub btnViewStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestStatusReport.Click

        Dim frmStatReport As New frmStatusReport
        btnStatusRportVerdict.Visible = False
        'Display tests required on the screen
        enableControls(False)

        frmStatReport.ShowDialog()
        ' The status report always gives a pass once its dialog is closed.
        Test.Pass.passTest(btnStatusRportVerdict)
        enableControls(True)

    End Sub

    'Button handler clear the images
    Private Sub btnFinalTestClearImg2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestClearImg2.Click
        clearImages(btnClearVerdict2)
    End Sub

    'Button handler clear the images
    Private Sub btnFinalTestClearImg1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestClearImg1.Click
        clearImages(btnClearVerdict1)
    End Sub

    Private Sub clearImages(ByVal verdictButton As Button)
        Try
            verdictButton.Visible = False
            'Display tests required on the screen
            enableControls(False)

            TicMessage.PopupMsgBox("This may take a while....", 1000)
            Cursor.Current = Cursors.WaitCursor

            ' mod 7 scare tactic
            Dim imageCount As Integer = Notify.TicCmdObj.getnumPics()
            ' The picture count is read again after each erase, so the loop ends when the camera
            ' reports none. A camera with no pictures still passes.
            While (imageCount > 0)
                Notify.TicCmdObj.eraseDSPImage(1)
                imageCount = Notify.TicCmdObj.getnumPics()
            End While
            ' end mod 7

            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Images Cleared", 1000)

            Test.Pass.passTest(verdictButton)

        Catch excError As ValmeRixException
            Test.Fail.failTest(verdictButton)
            Cursor.Current = Cursors.Default
            MsgBox(excError.ToString(), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Error")
        Finally
            enableControls(True)
        End Try
    End Sub

End Class
End Namespace
