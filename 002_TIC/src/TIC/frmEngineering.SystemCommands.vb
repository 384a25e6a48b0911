' Handles the engineering form's buttons and menu items that send one-off commands to the camera
' through Notify.TicCmdObj. These cover resetting stored records, saving settings, resetting or
' erasing the target, entering bootloader mode, applying temperature, calibration,
' dynamic-calibration, serial-number and histogram settings, and entering or leaving kill-pixel
' mode. Most handlers follow one pattern: check the range-checked inputs and show balloon help if
' any fail, show the wait cursor, issue the commands, restore the cursor and show a short timed
' popup. Camera failures arrive as ValmeRixException and are reported in a message box. Handlers
' share state with the rest of the class: SaveSettingsPending, userEnabledHistogram, and
' Utilities.TicBuild.Config.enteredBootloaderMode, which btnBootloader_Click sets and
' btnResetMicro_Click reads and clears.
Imports TIC.SystemSettings
Imports System.Drawing.Imaging
Imports System.IO
Imports TicControlLibrary
Imports UsbRegistration

Namespace TIC

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one reset command for each ticked checkbox, in the fixed order below, and reports
    ''' success only if at least one box was ticked. With nothing ticked, no command is sent and the
    ''' error popup is shown instead. If a command throws, the commands before it have already
    ''' reached the camera and the later ones are skipped.
    ''' </summary>
    Private Sub btnResetRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetRecords.Click
        Dim somethingWasChecked As Object = False

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If chResetCounter.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetRuntimeCounter()
            End If
            If chResetAmbient.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestAmbientTemp()
            End If
            If chResetHeatsink.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestHeatsinkTemp()
            End If
            If chResetHumidity.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestHumidity()
            End If
            If chResetInternal.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestInternalTemp()
            End If

            If chResetLensTemp.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestLensTemp()
            End If

            If chResetSensorTemp.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetHighestSensorTemp()
            End If

            If chResetColdStarts.Checked Then
                somethingWasChecked = True
                Notify.TicCmdObj.resetNoColdStarts()
            End If

            ' The cursor is restored before the popup so the wait cursor does not stay up while
            ' the message is displayed.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            If somethingWasChecked = True Then

                TicMessage.PopupMsgBox("Requested records have been reset.", 1000)
            Else
                TicMessage.PopupErrorMsgBox("No Record Selected.", 3000)
            End If

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' Only ValmeRixException is caught. The cursor is reset first so the error box is not
            ' shown under the wait cursor.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    ''' <summary>
    ''' Clears every record with a single status-report default command instead of the individual
    ''' reset calls used in btnResetRecords_Click. The False argument is passed through unchanged.
    ''' </summary>
    Private Sub btnResetAllRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetAllRecords.Click

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Notify.TicCmdObj.iniStatusReportDefault(False)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("All records have been reset.", 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    ''' <summary>
    ''' Persists both the current settings and the display settings on the camera, in that order.
    ''' SaveSettingsPending is cleared only after both calls return, so a failed save leaves the
    ''' pending flag as it was. Called by btnSave_Click.
    ''' </summary>
    Private Sub saveCurrentSettings()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Notify.TicCmdObj.saveCurrentSettings()
            Notify.TicCmdObj.saveDisplaySettings(True)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            TicMessage.PopupMsgBox("Saved", 1000)
            SaveSettingsPending.State = False

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation in a custom dialog and acts only when its button text is "Yes". After
    ''' the reset, the path depends on the bootloader flag set by btnBootloader_Click. In normal
    ''' mode the user waits out a power-up countdown before the baud rate is queried. In bootloader
    ''' mode there is no wait and the flag is cleared.
    ''' </summary>
    Private Sub btnResetMicro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetMicro.Click
        Dim userMsg As New frmUserMessageSecondsTimeout
        Dim message As New frmCustomMsgBox

        ' In bootloader mode the confirmation dialog is cut to a height of 112 pixels before it is
        ' shown.
        If Utilities.TicBuild.Config.enteredBootloaderMode Then
            message.Size = New Size(message.Width, 112)
        End If
        message.ShowDialog()
        If message.btnPressed = "Yes" Then
            Try
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Notify.TicCmdObj.resetTarget()
                TicMessage.PopupMsgBox("Micro Reset.", 1000)

                If Not Utilities.TicBuild.Config.enteredBootloaderMode Then
                    ' The dialog's power-up wait becomes the countdown length in seconds.
                    ' Convert.ToByte requires the value to lie between 0 and 255.
                    userMsg.userSeconds = Convert.ToByte(message.numCameraPowerUpWait.Value)
                    userMsg.userMessage = "Please wait CAMERA powering up..."
                    userMsg.lblSecsCount.Location = New Point(380, userMsg.lblSecsCount.Location.Y)
                    userMsg.Size = New Size(454, userMsg.Height)
                    userMsg.ShowDialog()
                    ' The image download baud rate is queried and indicated only after the
                    ' countdown dialog closes, so the camera has had the wait time to power up
                    ' after the reset.
                    GuiFactory.getInstance.queryImageDownloadBaudRate()
                    GuiFactory.getInstance.indicateImageDownloadBaudrate()
                Else
                    ' Clearing the flag makes the next micro reset take the normal path with the
                    ' power-up wait.
                    Utilities.TicBuild.Config.enteredBootloaderMode = False
                End If

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


            Catch ex As ValmeRixException
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

            End Try
        End If
        ' Both dialogs are disposed whether or not the user confirmed the reset.
        userMsg.Dispose()
        message.Dispose()
    End Sub

    ''' <summary>
    ''' Asks with No as the default button, sends the erase command, then blocks on a 20-second
    ''' countdown dialog while the memory erases. If the erase command throws, the countdown is
    ''' never shown.
    ''' </summary>
    Private Sub btnEraseDSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEraseDSP.Click
        Dim userMsg As New frmUserMessageSecondsTimeout

        If (MsgBox("Erase the DSP’s program memory?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Are you sure?") = MsgBoxResult.Yes) Then
            Try
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Notify.TicCmdObj.eraseDspProgramMemory()

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                TicMessage.PopupMsgBox("Erase Request Sent.", 1000)
                userMsg.userSeconds = 20
                userMsg.userMessage = "Please wait for MEMORY to erase ..."
                ' Fixed label position and dialog size lay out this particular message on one
                ' line.
                userMsg.lblSecsCount.Location = New Point(384, 8)
                userMsg.Size = New Size(480, 40)
                userMsg.ShowDialog()

            Catch ex As ValmeRixException
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Exit Sub

            End Try
        End If
        userMsg = Nothing
    End Sub

    ''' <summary>
    ''' Starts the external programmer unless a process with that name is already running, then
    ''' switches the camera into bootloader mode. Success is recorded in enteredBootloaderMode,
    ''' which btnResetMicro_Click uses to skip its power-up wait.
    ''' </summary>
    Private Sub btnBootloader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBootloader.Click
        If (MsgBox("Enter Bootloader Mode?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Are you sure?") = MsgBoxResult.Yes) Then
            ' The programmer's path is a setting: TIC_PIC_PROGRAMMER, else its usual install path.
            Dim picProgrammer As String = Environment.GetEnvironmentVariable("TIC_PIC_PROGRAMMER")
            ' GetEnvironmentVariable returns Nothing when the variable is unset, and in VB Nothing
            ' compares equal to "", so an unset variable and an empty one both fall back to the
            ' default path.
            If picProgrammer = "" Then picProgrammer = "C:\Program Files\P1618QP\P1618QP.exe"
            Try
                If Not GuiFactory.getInstance.IsProcessRunning("P1618QP") Then
                    ' Shell throws FileNotFoundException when the path does not exist. That jumps
                    ' straight to the matching catch, so the bootloader command is not sent and
                    ' the flag stays False.
                    Shell(picProgrammer, AppWinStyle.MinimizedFocus)
                Else
                    TicMessage.PopupMsgBox("Already running PIC18F/PIC16F Quick Programmer", 1000)
                End If

                ' Sent whether the programmer was just started or was already running.
                Notify.TicCmdObj.setBootloaderMode()

                TicMessage.PopupMsgBox("Successfully Entered Bootloader Mode", 1000)
                Utilities.TicBuild.Config.enteredBootloaderMode = True

            Catch FileNotFoundEx As FileNotFoundException
                ' The message names the resolved path, whether it came from the environment
                ' variable or the default.
                MsgBox("PIC18F/PIC16F Quick Programmer could not be executed from " & picProgrammer, MsgBoxStyle.Exclamation, "File not Found")

            Catch ex As ValmeRixException
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks the five temperature and humidity inputs, sends the Peltier and humidity settings,
    ''' then re-reads the temperature settings so the controls show what the camera now holds. Any
    ''' out-of-range field stops the handler before anything is sent.
    ''' </summary>
    Private Sub btnApplyTempSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplyTempSettings.Click
        Try
            If numUlis_30deg_ref_val.IsOutofRange = True Or numPeltier_too_hot_temp.IsOutofRange = True Or numHeatsink_too_hot_temp.IsOutofRange = True _
                Or numHumidityWarningThreshold.IsOutofRange = True Or numHumidityResetThreshold.IsOutofRange = True Then

                ' one or more entered value(s) are out of range

                btnApplyTempSettings.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnApplyTempSettings.BalloonContent = "Change value(s) that are showing error state."

                btnApplyTempSettings.showBalloonHelp()

                Exit Sub
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The too-hot limits are sent as whole numbers converted from the control values,
            ' while the 30-degree reference is sent in its raw Counts form.
            Notify.TicCmdObj.setPeltierController(chPeltier_on.Checked, Convert.ToInt32(numPeltier_too_hot_temp.Value), _
                                                                        Convert.ToInt32(numHeatsink_too_hot_temp.Value), numUlis_30deg_ref_val.Counts)

            ' Sent only after the Peltier command returns. If the Peltier command throws, the
            ' humidity thresholds are not sent.
            Notify.TicCmdObj.setHumidityThreshold(Convert.ToInt32(numHumidityWarningThreshold.Value), Convert.ToInt32(numHumidityResetThreshold.Value))
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Passing Nothing makes the settings be read back from the camera, so rejected or
            ' adjusted values become visible.
            readTemperatureSettings(Nothing)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As ValmeRixException
            ' A NAK reply means the camera refused a value, so the user sees a plain range message
            ' instead of the exception text.
            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the serial number, then derives a MAC address from it and sends it together with the
    ''' camera's current IP address and MPEG4 streaming flag, so those two stay unchanged while the
    ''' MAC follows the serial. The product type chosen in the modal dialog feeds the MAC
    ''' generation, and macByteOption stays 0 here. The result is saved on the camera and a status
    ''' report update is forced.
    ''' </summary>
    Private Sub btnSerialNumApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSerialNumApply.Click
        Dim hexArray As New ArrayList
        Dim hexMacAddress As New ArrayList
        Dim ipAddress As DSPParameters
        Dim MPEG_IsEnabled As Boolean
        Dim macByteOption As Byte = 0
        Dim prodType As Byte = 0
        Dim frmProdType As New frmMACaddressProductType

        If numSerialNum.IsOutofRange = True Then
            ' the entered value is out of range
            btnSerialNumApply.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnSerialNumApply.BalloonContent = "Change value(s) that are showing error state."
            btnSerialNumApply.showBalloonHelp()

            Exit Sub
        End If

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            frmProdType.ShowDialog()
            ' CByte requires the chosen product type to lie between 0 and 255.
            prodType = CByte(frmProdType.productType)

            Notify.TicCmdObj.setSerialNumber(Convert.ToInt32(numSerialNum.Value))

            ' refresh reads the current network parameters so the IP bytes can be sent back as
            ' they are, most significant byte first.
            ipAddress = New DSPParameters
            ipAddress.refresh()

            hexArray.Add(ipAddress.IP_address_byte0_MSB)
            hexArray.Add(ipAddress.IP_address_byte1)
            hexArray.Add(ipAddress.IP_address_byte2)
            hexArray.Add(ipAddress.IP_address_byte3_LSB)
            MPEG_IsEnabled = ipAddress.MPEG4StreamingVideo

            ' hexMacAddress starts empty here and is the list that setMAC_IP_Address receives on
            ' the next line.
            Utilities.Network.MacAddress.generateMACfromSerialNum(Convert.ToInt32(numSerialNum.Value), hexMacAddress, macByteOption, prodType)
            Notify.TicCmdObj.setMAC_IP_Address(hexMacAddress, hexArray, MPEG_IsEnabled)

            ' Saving makes the new serial number and MAC persist. The forced status report then
            ' refreshes what the rest of the program shows.
            Notify.TicCmdObj.saveCurrentSettings()
            Notify.TicCmdObj.forceStatusReportUpdate()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("Saved", 1000)

        Catch ex As ValmeRixException

            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try
    End Sub


    ''' <summary>
    ''' Passes True through to the shared streaming routine.
    ''' </summary>
    Private Sub btnStreamingVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStreamingVideo.Click
        ControlMPEG4Streaming(True)
    End Sub

    ''' <summary>
    ''' Passes True through to the shared network address routine.
    ''' </summary>
    Private Sub btnNetworkApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNetworkApply.Click
        SetNetworkAddress(True)
    End Sub

    ''' <summary>
    ''' Sends the show-histogram command. userEnabledHistogram is set only after the command
    ''' succeeds, so it keeps matching the camera when the command fails.
    ''' </summary>
    Private Sub btnDisplayHistogram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayHistogram.Click

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Notify.TicCmdObj.histogram(True, True)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("Histogram Displayed", 1000)

            userEnabledHistogram = True

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try
    End Sub

    Private Sub btnRemoveHistogram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveHistogram.Click

        removeHistorgram()

    End Sub

    ''' <summary>
    ''' Sends the same histogram command with False to hide the histogram. userEnabledHistogram is
    ''' cleared only after the camera accepts the command.
    ''' </summary>
    Private Sub removeHistorgram()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Notify.TicCmdObj.histogram(False, True)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("Histogram Removed", 1000)

            userEnabledHistogram = False

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Puts the camera into kill-pixel mode, enables the pixel grids and edit group, and swaps the
    ''' enter and exit buttons so only one of them is usable. It then reviews the pixel at the
    ''' current row and column. If the mode command throws, none of the controls change.
    ''' </summary>
    Private Sub cmdEnterCorrection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnterCorrection.Click
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Notify.TicCmdObj.enterKillPixelMode()
            deadPixDataGrid.Enabled = True
            killPixDataGrid.Enabled = True
            grpEdit.Enabled = True
            cmdExitCorrection.Enabled = True
            cmdEnterCorrection.Enabled = False

            ' The pixel is reviewed only after the camera is in kill-pixel mode, using the row and
            ' column already on screen.
            reviewPixel(Convert.ToInt32(numRows.Value), Convert.ToInt32(numCols.Value))

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("Entered Kill Pixel Mode", 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    Private Sub cmdExitCorrection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExitCorrection.Click
        exitKillPixelMode()
    End Sub

    ''' <summary>
    ''' Mirror of cmdEnterCorrection_Click: leaves kill-pixel mode and disables the editing
    ''' controls. On failure only a timed popup is shown and the controls stay enabled, so the user
    ''' can try to exit again.
    ''' </summary>
    Private Sub exitKillPixelMode()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Notify.TicCmdObj.exitKillPixelMode()
            deadPixDataGrid.Enabled = False
            killPixDataGrid.Enabled = False
            grpEdit.Enabled = False
            cmdExitCorrection.Enabled = False
            cmdEnterCorrection.Enabled = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupMsgBox("Exited Kill Pixel Mode", 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TicMessage.PopupErrorMsgBox("Could not exit kill pixel mode", 3000)

        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        saveCurrentSettings()
    End Sub

    ''' <summary>
    ''' Runs only after a Yes answer, with No as the default button. It restores the micro's
    ''' hard-coded defaults and then has UpdateCameraDefaults apply its defaults.
    ''' </summary>
    Private Sub btnRestoreFactoryDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestoreFactoryDefaults.Click
        Try

            If (MsgBox("Restore Micro Defaults from Program Memory?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Are you sure?") = MsgBoxResult.Yes) Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Notify.TicCmdObj.restoreHardCodedDefaults()

                Dim UpdateCameraDefaults As New UpdateCameraDefaults
                UpdateCameraDefaults.defaults()

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                TicMessage.PopupMsgBox("Factory Defaults Restored", 1000)
            End If
        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    ''' <summary>
    ''' Each of the four rates must be in range and even, and each is halved before sending. For
    ''' example, rates 10, 20, 40, 80 go to the camera as 5, 10, 20, 40, while a rate of 7 is
    ''' stopped by the balloon and nothing is sent.
    ''' </summary>
    Private Sub btnUpdateDynCalRate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateDynCalRate.Click
        Try
            If numDynCalRate1.IsOutofRange = True Or numDynCalRate2.IsOutofRange = True Or numDynCalRate3.IsOutofRange = True Or numDynCalRate4.IsOutofRange Then
                ' one or more entered value(s) are out of range
                btnUpdateDynCalRate.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnUpdateDynCalRate.BalloonContent = "Change value(s) that are showing error state."
                btnUpdateDynCalRate.showBalloonHelp()

                Exit Sub
            ElseIf numDynCalRate1.Value Mod 2 <> 0 Or numDynCalRate2.Value Mod 2 <> 0 Or numDynCalRate3.Value Mod 2 <> 0 Or numDynCalRate4.Value Mod 2 <> 0 Then
                ' DAC writes must happen in steps of 2 step: 2 to allow the microtime (for DSP) and the microtime+1 for the uPIC
                btnUpdateDynCalRate.BalloonTitle = "Cannot Proceed Rate(s) must be in steps of " & 2.ToString() & " only"
                btnUpdateDynCalRate.BalloonContent = "Change appropraite rate(s)."
                btnUpdateDynCalRate.showBalloonHelp()

                Exit Sub
            Else
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' Halving an even value is exact, so Convert.ToInt32 does no rounding here.
                Notify.TicCmdObj.setDynamicCalRate(Convert.ToInt32(numDynCalRate1.Value / 2), Convert.ToInt32(numDynCalRate2.Value / 2), Convert.ToInt32(numDynCalRate3.Value / 2), Convert.ToInt32(numDynCalRate4.Value / 2))

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                ' This confirmation uses a 200 ms popup instead of the 1000 ms used elsewhere.
                TicMessage.PopupMsgBox("Successfully Applied.", 200)
            End If

        Catch ex As ValmeRixException
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    ''' <summary>
    ''' Sends the three bias levels in their raw Counts form, then the integration time, which is
    ''' long when optCalIntLong is checked and short otherwise. It then reads the calibration
    ''' settings back from the camera. If the bias command throws, the integration time is not sent.
    ''' </summary>
    Private Sub btnCalibVoltsWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalibVoltsWrite.Click

        Try

            If numVfid.IsOutofRange = True Or numVSkimming.IsOutofRange = True Or numPeltier_set_point.IsOutofRange = True Then
                ' one or more entered value(s) are out of range
                btnCalibVoltsWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnCalibVoltsWrite.BalloonContent = "Change value(s) that are showing error state."
                btnCalibVoltsWrite.showBalloonHelp()

                Exit Sub
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Notify.TicCmdObj.setBiasLevels(Convert.ToInt32(numVfid.Counts), Convert.ToInt32(numVSkimming.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
            Notify.TicCmdObj.setIntegrationTime(optCalIntLong.Checked)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            readCalibrationSettings(Nothing)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try
    End Sub

    Private Sub killPixDataGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles killPixDataGrid.MouseDown
        If e.Button = MouseButtons.Right And Me.cmdEnterCorrection.Enabled = True Then
        End If
    End Sub


    ''' <summary>
    ''' Passing Nothing makes refreshTabs read the engineering tab's settings from the camera.
    ''' </summary>
    Private Sub mItemRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItemRefresh.Click
        refreshTabs(engineeringTab, Nothing)
        TicMessage.PopupMsgBox("Settings read from the Camera.", 1000)
    End Sub

    ''' <summary>
    ''' Loads an XML settings file into a ParameterStore and fills the engineering tab from that
    ''' store instead of from the camera. Any exception during load or refresh is reduced to a
    ''' single "could not open" message.
    ''' </summary>
    Private Sub mItemOpenFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItemOpenFile.Click
        Dim openDialog As New OpenFileDialog
        Dim userSelectedFile As DialogResult
        Dim settings As New ParameterStore
        Dim xmlSettings As New XmlSettings

        openDialog.RestoreDirectory = True
        openDialog.DefaultExt = "xml"
        openDialog.Title = "Open Settings File"
        openDialog.Filter = "XML files (*.xml)|*.xml"

        userSelectedFile = openDialog.ShowDialog()

        If userSelectedFile = System.Windows.Forms.DialogResult.OK Then
            ' The form is repainted after the file dialog closes, before the load starts.
            Me.Refresh()
            Try
                xmlSettings.load(openDialog.FileName.ToString, settings)
                refreshTabs(engineeringTab, settings)
                MsgBox("Settings Loaded.", MsgBoxStyle.Information, "Settings")
            Catch ex As Exception
                MsgBox("Could not open selected file", MsgBoxStyle.Exclamation, "Error")
            End Try

        End If
    End Sub

End Class

End Namespace
