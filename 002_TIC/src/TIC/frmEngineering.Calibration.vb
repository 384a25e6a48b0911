' Drives the engineering form's camera actions: restoring display defaults, dynamic and factory
' calibration, saving calibration temperatures, auto sensitivity, killing, restoring and reviewing
' pixels, and loading network and build status into controls. Most handlers share one pattern: set
' the wait cursor, call TicCmdObj, restore the cursor, and on ValmeRixException show the exception
' text in a message box. Pixel review starts from several places: the Review button, the four
' direction panels (repeated by timerCursor while held), the grid's context menu and the row and
' column spinners. All of them go through reviewPixel, which acts only while the pixel tab is
' selected. The firstLoad flag is cleared by the first VisibleChanged and keeps the spinner
' handlers from sending reviews while the form loads.
Imports System.Threading
Imports System.ComponentModel

Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "Event Handlers"

    ''' <summary>
    ''' Saves one of the two display setting sets, chosen by customer, on the camera. A
    ''' ValmeRixException is reported here and not rethrown, so callers cannot tell whether the save
    ''' worked.
    ''' </summary>
    Public Sub saveSettings(ByVal customer As Boolean)
        Try
            Cursor.Current = Cursors.WaitCursor
            TicCmdObj.saveDisplaySettings(customer)
            Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Restores both display default sets (False, then True) and reloads the False set into
    ''' settings before the controls are filled again. That order makes readDisplaySettings and
    ''' writeDisplaySettings work from the restored values.
    ''' </summary>
    Private Sub btnDisplayRestoreDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayRestoreDefault.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            TicCmdObj.restoreDisplayDefaults(False)
            TicCmdObj.restoreDisplayDefaults(True)

            settings = TicCmdObj.getDisplaySettings(False)

            ' The flag is True only when the second combo entry (index 1) is selected; index 0 or
            ' no selection (-1) passes False.
            readDisplaySettings(Nothing, CBool(IIf(cmbDisplaySettings.SelectedIndex = 1, True, False)))

            writeDisplaySettings(False)

            Cursor.Current = Cursors.Default

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub btnDynamicCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDynamicCal.Click

        Try
            Cursor.Current = Cursors.WaitCursor

            TicCmdObj.forceDynamicCal()

            Cursor.Current = Cursors.Default
            ' The popup appears only when forceDynamicCal returns without throwing.
            TicMessage.PopupMsgBox("Acknowledged by Camera.", 1000)

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Runs a factory calibration in this order: check ranges, read the current mode, confirm, set
    ''' temperatures, process the scene sequence, exit calibration, report dead pixels, then run the
    ''' reset-micro handler. A failure before the scene is processed ends the sub without exiting
    ''' calibration, while a failure during processing calls exitCalibration first.
    ''' </summary>
    Private Sub btnFactoryCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactoryCal.Click

        Dim engCalibration As FactoryCalibrationTest
        Dim stat As TicCommands.CAL_STATUS
        Dim deadPixelArray As ArrayList
        Dim deadPixelGroupCnt As Integer
        Dim deadPixelCnt As Integer
        Dim deadPixelPntr As Integer
        Dim ParamStore As New ModeParameters

        ' Or evaluates both checks; if either temperature is out of range, the balloon is shown
        ' and nothing is sent to the camera.
        If numCalibColdTemp.IsOutofRange Or numCalibHotTemp.IsOutofRange Then
            btnFactoryCal.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnFactoryCal.BalloonContent = "Change value(s) that are showing error state."
            btnFactoryCal.showBalloonHelp()
            Exit Sub
        End If

        ' Reads the camera's current mode once. The warning, the prompt and both calibration calls
        ' all use this same value.
        ParamStore.refresh()
        'warn camera is in mode 0 (permanent factory mode)
        If ParamStore.CurrentMode = 0 Then
            TicMessage.PopupMsgBox("WARNING: Mode 0 Calibration Rates ALWAYS Saved Permanently.", 2000)
        End If

        ' Cancel or closing the box skips the whole sequence, with no camera calls.
        If MsgBoxResult.Ok = MsgBox("Start Factory Calibration for Mode " & CInt(ParamStore.CurrentMode) & " ?", MsgBoxStyle.OkCancel, "Factory Calibration") Then

            If userEnabledHistogram Then
                removeHistorgram()
            End If

            Me.Refresh()

            Cursor.Current = Cursors.WaitCursor

            Try
                ' Temperatures are sent before the test object is built, so the calibration uses
                ' the values now in the spinners. If either step throws, calibration was never
                ' entered and nothing needs to be exited.
                TicCmdObj.setCalibTemps(CInt(numCalibColdTemp.Value), CInt(numCalibHotTemp.Value))
                engCalibration = New FactoryCalibrationTest(FactoryCalibrationTest.Test_Type.engineering)
            Catch s As ValmeRixException
                Cursor.Current = Cursors.Default
                Log.write("Failed to enter Calibration Mode")
                MsgBox("Failed to enter Calibration Mode" & vbCrLf & "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End Try

            Try
                stat = engCalibration.processSceneSeq(ParamStore.CurrentMode)
                If stat <> TicCommands.CAL_STATUS.DSP_OK Then
                    Dim temperr_str As String = "Calibration Failed "
                    ' Any status other than DSP_OK and DSP_BUSY gets the dead-pixel wording. For
                    ' example, DSP_ERROR yields "Calibration Failed because there were too many
                    ' dead pixels."
                    temperr_str = temperr_str & IIf(stat = TicCommands.CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", "because there were too many dead pixels.")
                    MsgBox(temperr_str, MsgBoxStyle.Exclamation, "Error")
                    engCalibration.exitCalibration()
                    Exit Sub
                End If
            Catch s As ValmeRixException
                Cursor.Current = Cursors.Default
                Log.write("Failed to Process Scene")
                MsgBox("Failed to Process Scene" & vbCrLf & "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
                engCalibration.exitCalibration()
                Exit Sub
            End Try

            Try
                ' stat is tested with whatever value it holds after the query. DSP_BUSY and
                ' DSP_ERROR are reported only when the query returns True.
                If engCalibration.exitCalibrationQuery(stat, ParamStore.CurrentMode) Then
                    If stat = TicCommands.CAL_STATUS.DSP_BUSY Or stat = TicCommands.CAL_STATUS.DSP_ERROR Then
                        Dim temperr_str As String = "Calibration Failed "
                        temperr_str = temperr_str & IIf(stat = TicCommands.CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", "because there were too many dead pixels.")
                        MsgBox(temperr_str, MsgBoxStyle.Exclamation, "Error")
                    End If
                End If
            Catch s As ValmeRixException
                ' If the query throws, the code waits one second and then exits calibration
                ' directly through TicCmdObj. It reports the returned status with the same wording
                ' as above.
                Thread.Sleep(1000)
                stat = TicCmdObj.exitCalibration()
                If stat = TicCommands.CAL_STATUS.DSP_BUSY Or stat = TicCommands.CAL_STATUS.DSP_ERROR Then
                    Dim temperr_str As String = "Calibration Failed "
                    temperr_str = temperr_str & IIf(stat = TicCommands.CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", "because there were too many dead pixels.")
                    MsgBox(temperr_str, MsgBoxStyle.Exclamation, "Error")
                End If
            End Try

            Try
                deadPixelArray = TicCmdObj.getDeadPixelCount()
                ' Element 0 is a status (0 means success), 1 is a group count, 2 and 3 are the
                ' high and low bytes of a 16-bit count, and 4 is a further count. For example,
                ' elements 2 and 3 of 1 and 44 give 256*1+44 = 300.
                deadPixelGroupCnt = CInt(deadPixelArray(1))
                deadPixelCnt = CInt((256 * deadPixelArray(2)) + (deadPixelArray(3)))
                deadPixelPntr = CInt(deadPixelArray(4))

                ' The popup appears after the counts are already read, so it only informs the user
                ' and does not wait on the camera.
                TicMessage.PopupMsgBox("Retrieving Dead Pixel Count", 2000)

                If deadPixelArray(0) = 0 Then
                    ' The reported count is deadPixelGroupCnt plus deadPixelCnt (for example 2 +
                    ' 300 = 302), and the group line shows deadPixelPntr.
                    MsgBox("Dead Pixel Count = " & CStr(deadPixelGroupCnt + deadPixelCnt) & vbCrLf & "Dead Pixel Groups = " & CStr(deadPixelPntr), MsgBoxStyle.Information, "Dead Pixel Count")
                Else
                    MsgBox("DSP error: dead pixel count could not be returned.", MsgBoxStyle.Exclamation, "Dead Pixel Count")
                End If
            Catch ex As ValmeRixException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try

            ' Calls the reset-micro handler directly with no sender or arguments. It is reached
            ' whether the dead-pixel step worked or failed, but not after the earlier Exit Sub
            ' paths.
            btnResetMicro_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Stores the cold and hot temperatures without starting a calibration. On failure it shows a
    ''' fixed message instead of the exception text.
    ''' </summary>
    Private Sub btnTempSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempSave.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            TicCmdObj.setCalibTemps(CInt(numCalibColdTemp.Value), CInt(numCalibHotTemp.Value))
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Data Saved.", 1000)

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox("Failed to save Temperature data.", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' The notice label is shown exactly when the calibration groups are disabled.
    ''' </summary>
    Private Sub enableCalibration(ByVal state As Boolean)
        grpFactCal.Enabled = state
        grpCalVolts.Enabled = state
        grpChangeMode.Enabled = state
        lblCalib.Visible = Not state
    End Sub

    ''' <summary>
    ''' lblModesNotice is visible exactly while the mode, bias and integration groups are disabled.
    ''' </summary>
    Private Sub enableModes(ByVal state As Boolean)
        lblModesNotice.Visible = Not state
        grpModes.Enabled = state
        grpBias0.Enabled = state
        grpBias1.Enabled = state
        grpBias2.Enabled = state
        grpBias3.Enabled = state
        grpInt0.Enabled = state
        grpInt1.Enabled = state
        grpInt2.Enabled = state
        grpInt3.Enabled = state
    End Sub

    Private Sub frmEngineering_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' The histogram is removed and the RTC and kill-pixel states are exited before the save
        ' prompt, so they stay exited even if the user then cancels the close.
        If userEnabledHistogram Then
            removeHistorgram()
        End If
        exitRTCRequired()
        exitKillPixelRequired()

        If SaveSettingsPending.State Then
            ' DefaultButton2 makes No the default. Yes saves, and a ValmeRixException during the
            ' save cancels the close. No clears the pending flag so the question is not asked
            ' again. Cancel keeps the form open.
            Dim response As Integer = MsgBox(LocRM.GetString("SaveChanges"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, LocRM.GetString("ApplicationName"))
            If response = MsgBoxResult.Yes Then
                Try
                    Me.Refresh()
                    saveCurrentSettings()
                Catch ex As ValmeRixException
                    Cursor.Current = Cursors.Default
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    e.Cancel = True
                    Exit Sub
                End Try
            ElseIf response = MsgBoxResult.No Then
                SaveSettingsPending.State = False
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' After a successful save and after No the close goes ahead. The form is shown as a dialog,
        ' which closing only hides, so the same instance and its state can be shown again; unlike a
        ' dialog hidden by hand, a closed one gives back the windows it disabled.

    End Sub

    Private Sub frmEngineering_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' The first visibility change only clears firstLoad. Every later change to visible
        ' refreshes the tabs from the camera. Clearing firstLoad also enables the spinner
        ' handlers.
        If Me.Visible And Not firstLoad Then
            refreshTabs(engineeringTab, Nothing)
        End If

        If firstLoad Then
            firstLoad = False
        End If

    End Sub

    ''' <summary>
    ''' Reads the build status so the current DSP polling and auto-reset flags are sent back
    ''' unchanged; only the enable flag comes from the checkbox.
    ''' </summary>
    Private Sub btnCalAutoSense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalAutoSense.Click

        Try
            Dim stats As TicBuildStatus = TicCmdObj.getBuildStatus()
            setSensitivity(chFactAutoMode.Checked, stats.DspPollingActive, stats.DspAutoReset)
        Catch s As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(s.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Callers that omit the DSP flags send True for both. After a successful set, the tabs are
    ''' refreshed before the mode status is recorded, and an exception from either of those is
    ''' caught here as well.
    ''' </summary>
    Private Sub setSensitivity(ByVal enable As Boolean, Optional ByVal dspPolling As Boolean = True, Optional ByVal dspReset As Boolean = True)

        Try
            Cursor.Current = Cursors.WaitCursor

            TicCmdObj.setAutoSensitivity(enable, dspPolling, dspReset)

            Cursor.Current = Cursors.Default

            refreshTabs(engineeringTab, Nothing)
            TicCmdObj.setSensitivityModeStatus(enable)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Hovering selects the row under the mouse and stores its row (grid column 1) and column (grid
    ''' column 2) in pixelLocation as X and Y. The context-menu handlers use that location. Any
    ''' exception here is swallowed, so hovering never shows an error.
    ''' </summary>
    Private Sub killPixDataGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles killPixDataGrid.MouseMove

        Dim grd As System.Windows.Forms.DataGrid = CType(sender, DataGrid)
        Dim hti As DataGrid.HitTestInfo = grd.HitTest(e.X, e.Y)

        Dim row As Integer
        Dim column As Integer

        Try
            ' Header rows (-1) and space below the last row are ignored, which leaves the previous
            ' selection and pixelLocation unchanged.
            If (hti.Row >= 0 And hti.Row < killPixelTable.Rows.Count) Then 'make sure user isn't pointing at column header (-1) or blank grid space

                If previousRow >= 0 Then
                    ' Clearing the previous row keeps only the row under the mouse highlighted.
                    killPixDataGrid.UnSelect(previousRow)
                End If

                killPixDataGrid.Select(hti.Row)

                row = CInt(killPixDataGrid.Item(hti.Row, 1))
                column = CInt(killPixDataGrid.Item(hti.Row, 2))

                pixelLocation = New Point(row, column)

                previousRow = hti.Row

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnKillPixel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKillPixel.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Kills the pixel at the spinner position, then rereads the pixel correction settings
            ' so the table shows the change.
            TicCmdObj.killPixel(CInt(numRows.Value), CInt(numCols.Value))
            readPixelCorrectionSettings()
            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Pixel Killed", 1000)

        Catch ex As ValmeRixException
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub btnReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReview.Click

        reviewPixel(CInt(numRows.Value), CInt(numCols.Value))

    End Sub

    Private Sub pnlNorth_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlNorth.MouseUp

        ' Release stops the repeat timer if it is running; if the timer is not enabled, the
        ' release steps the cursor once instead.
        If timerCursor.Enabled Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else 'button clicked once
            moveCursor(CURSOR_POSITION.NORTH)
        End If

    End Sub

    Private Sub pnlNorth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlNorth.MouseDown

        ' Records the direction for timerCursor_Tick and starts the repeat while the panel is
        ' held. The other three panels work the same way.
        curCursorDirection = CURSOR_POSITION.NORTH
        timerCursor.Enabled = True 'button held down
        timerCursor.Start()

    End Sub

    Private Sub pnlSouth_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSouth.MouseUp

        If timerCursor.Enabled Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.SOUTH)
        End If

    End Sub

    Private Sub pnlSouth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSouth.MouseDown

        curCursorDirection = CURSOR_POSITION.SOUTH
        timerCursor.Enabled = True
        timerCursor.Start()

    End Sub

    Private Sub pnlEast_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEast.MouseUp

        If timerCursor.Enabled Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.EAST)
        End If

    End Sub

    Private Sub pnlEast_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEast.MouseDown

        curCursorDirection = CURSOR_POSITION.EAST
        timerCursor.Enabled = True
        timerCursor.Start()

    End Sub

    Private Sub pnlWest_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlWest.MouseUp

        If timerCursor.Enabled Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.WEST)
        End If

    End Sub

    Private Sub pnlWest_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlWest.MouseDown

        curCursorDirection = CURSOR_POSITION.WEST
        timerCursor.Enabled = True 'button held down
        timerCursor.Start()

    End Sub

    Private Sub timerCursor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerCursor.Tick
        ' Each tick steps one pixel in the last direction pressed.
        moveCursor(curCursorDirection)
    End Sub

    ''' <summary>
    ''' NORTH and SOUTH change the row by -1 and +1, and EAST and WEST change the column by +1 and
    ''' -1. For example, row 10, column 20 moving WEST reviews row 10, column 19.
    ''' </summary>
    Private Sub moveCursor(ByVal pos As CURSOR_POSITION)

        Try
            Select Case pos
                Case CURSOR_POSITION.NORTH
                    reviewPixel(CInt(numRows.Value - 1), CInt(numCols.Value))
                Case CURSOR_POSITION.SOUTH
                    reviewPixel(CInt(numRows.Value + 1), CInt(numCols.Value))
                Case CURSOR_POSITION.EAST
                    reviewPixel(CInt(numRows.Value), CInt(numCols.Value + 1))
                Case CURSOR_POSITION.WEST
                    reviewPixel(CInt(numRows.Value), CInt(numCols.Value - 1))
                Case Else
            End Select
        Catch ex As ArgumentException 'IAE means user has reached end of display

        End Try

    End Sub

    Private Sub reviewPixel(ByVal row As Integer, ByVal col As Integer)

        ' On any other tab the call does nothing, including timer ticks and spinner changes.
        If engineeringTab.SelectedTab Is tabPixel Then

            Try
                ' Assigning these values raises numRows_ValueChanged or numCols_ValueChanged after
                ' first load, which calls reviewPixel again with the updated values. The recursion
                ' stops because an unchanged value raises no event. A pixel beyond the display's
                ' edge throws ArgumentOutOfRangeException here, before anything is sent.
                numRows.Value = row
                numCols.Value = col
                Cursor.Current = Cursors.WaitCursor
                ' Because of the nested calls, changing both values can send more than one review;
                ' the outermost call sends last, with the requested row and column.
                TicCmdObj.reviewPixel(row, col)
                Cursor.Current = Cursors.Default

            Catch ex As ValmeRixException
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try

        End If

    End Sub

    Private Sub mnuGoTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoTo.Click

        Me.Refresh()
        ' Reviews the pixel last hovered in the grid. Refresh repaints the form after the menu
        ' closes and before the camera call.
        reviewPixel(pixelLocation.X, pixelLocation.Y)

    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click

        Me.Refresh()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Restores the last hovered pixel, then rereads the correction settings so the table
            ' drops it.
            TicCmdObj.restorePixel(pixelLocation.X, pixelLocation.Y)
            readPixelCorrectionSettings()
            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Restored", 1000)

        Catch ex As ValmeRixException
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub numCols_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCols.ValueChanged
        ' The handler is skipped until firstLoad is cleared, so spinner changes made during
        ' loading send no reviews.
        If Not firstLoad Then 'these numericupdowns tend to reset themselves on load and trigger this event
            reviewPixel(CInt(numRows.Value), CInt(numCols.Value)) 'this allows user to enter numbers by hand
        End If
    End Sub

    Private Sub numRows_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRows.ValueChanged
        If Not firstLoad Then
            reviewPixel(CInt(numRows.Value), CInt(numCols.Value))
        End If
    End Sub

    ''' <summary>
    ''' With no store, fresh DSPParameters are refreshed from the camera. With a store, its
    ''' DSPParameters are used as they stand, without a refresh.
    ''' </summary>
    Private Sub readNetworkSettings(ByVal store As ParameterStore)

        Dim network As DSPParameters

        If store Is Nothing Then
            network = New DSPParameters
        Else
            network = store.DSPParameters
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            If store Is Nothing Then
                network.refresh()
            End If

            ' MAC bytes fill the spinners from byte0 (most significant) to byte5 (least
            ' significant). The IP bytes follow the same order from byte0 to byte3.
            numMACaddress_byte0_MSB.Value = network.Mac_address_byte0_MSB
            numMACaddress_byte1.Value = network.Mac_address_byte1
            numMACaddress_byte2.Value = network.Mac_address_byte2
            numMACaddress_byte3.Value = network.Mac_address_byte3
            numMACaddress_byte4.Value = network.Mac_address_byte4
            numMACaddress_byte5_LSB.Value = network.Mac_address_byte5_LSB
            numIPaddress_byte0_MSB.Value = network.IP_address_byte0_MSB
            numIPaddress_byte1.Value = network.IP_address_byte1
            numIPaddress_byte2.Value = network.IP_address_byte2
            numIPaddress_byte3_LSB.Value = network.IP_address_byte3_LSB
            chMPEG4StreamingVideo.Checked = network.MPEG4StreamingVideo
            Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub readSystemSettings(ByVal store As ParameterStore)

        Dim statusReport As ArrayList = New ArrayList
        Dim Sys_status As New TicBuildStatus

        Try
            Cursor.Current = Cursors.WaitCursor
            statusReport = TicCmdObj.getStatusReport()
            ' Elements 12 and 13 of the status report are combined into the serial number by
            ' unsignedWordToInt.
            numSerialNum.Value = Utilities.Conversion.DataType.unsignedWordToInt(CByte(statusReport(12)), CByte(statusReport(13)))

            Sys_status = TicCmdObj.getBuildStatus()
            txtBuildStatus.Clear()
            ' After Clear, each SelectedText assignment inserts at the caret, so the lines build
            ' up in order. vbCrLf separates the lines (a lone vbCr is no line break on every system).
            txtBuildStatus.SelectedText = "Current Camera Mode :" & vbTab
            txtBuildStatus.SelectedText = Sys_status.currentMode.ToString() & vbCrLf
            txtBuildStatus.SelectedText = "Micro Code Version:" & vbTab
            txtBuildStatus.SelectedText = Sys_status.microCodeMajorVersion.ToString() & "." & Sys_status.microCodeMinorVersion & vbCrLf
            txtBuildStatus.SelectedText = "Micro Checksum:" & vbTab & vbTab
            ' Checksums are shown as uppercase hexadecimal; for example, 255 becomes "FF".
            txtBuildStatus.SelectedText = Sys_status.microChecksum.ToString("x").ToUpper() & vbCrLf
            txtBuildStatus.SelectedText = "DSP Code Version:" & vbTab
            txtBuildStatus.SelectedText = Sys_status.DSPCodeMajorVersion.ToString() & "." & Sys_status.DSPCodeMinorVersion & vbCrLf
            txtBuildStatus.SelectedText = "DSP Checksum:" & vbTab & vbTab
            txtBuildStatus.SelectedText = Sys_status.DSPChecksum.ToString("x").ToUpper() & vbCrLf
            txtBuildStatus.SelectedText = "FPGA Code Version:" & vbTab
            ' The last line has no trailing line break.
            txtBuildStatus.SelectedText = Sys_status.FPGACodeVersion.ToString()

            txtErrorStatus.Clear()
            ' TicBuildStatus fills the error box itself after it is cleared.
            Sys_status.populateRichTextBox(txtErrorStatus)

            Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

#End Region 'event handlers

#End Region
End Class
End Namespace
