' Handles the engineering form's menu, lens, mode, clock, log, dead-pixel and initialisation-file
' actions, each talking to the camera through TicCmdObj and reporting ValmeRixException in a
' message box. The clock panel shares the rtc field. The timer or a camera read fills it, the
' calendar events write its date, writeDateTime copies the numeric boxes into its time and sends
' it, and updateClockControl shows it. The timer runs only while chUpdate is checked, and the time
' boxes stay locked for that time. The CSV generators write each control's label and value as
' "label,value," rows grouped between "Group - " lines, and ShowOnCameraDisplay maps such rows
' back onto checkboxes.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.IO.File
Imports System.Security.AccessControl
Imports System.Text.Encoding
Imports System.Text.UTF8Encoding
Imports Microsoft.Win32
Imports TIC.TicThread
Imports TIC.ValmeRixException
Imports System.ComponentModel
Imports TIC.UsbRegistration
Imports Utilities
Imports System.Text


Namespace TIC
	Partial Public Class frmEngineering

#Region "MenuFile"
		'------------------------------------------------------------------------------
		'* Handles menu/file/save
		'------------------------------------------------------------------------------
		Private Sub mItemSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemSaveFile.Click
			Dim saveDialog As New SaveFileDialog

			' Only ValmeRixException is handled here, so the message box and cursor reset in the
			' catch cover camera command failures.
			Try
				' To set the save dialog to save only in the CameraSettings directory use the FileDialog property InitialDirectory.

				' Display the file dialog
				With saveDialog
					' RestoreDirectory puts the process current directory back after the dialog
					' closes, so a browse here does not change later relative paths.
					.RestoreDirectory = True
					.AddExtension = True
					.Title = "Save Settings"
					.Filter = "XML files (*.xml)|*.xml"
				End With
				If saveDialog.ShowDialog() = DialogResult.OK Then

					' Refresh to ensure the invisible dialog is cleared from the display
					' before displaying the wait cursor.
					Me.Refresh()

					Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

					' The store is filled in two ways: display settings are fetched through
					' TicCmdObj, and the four parameter groups are refreshed in place. The whole
					' store then goes to XmlSettings.save in one call.
					Dim param = New ParameterStore
					' The following 2 items are not necessarily in the engineering form but
					' it's better to save anyway!

					param.DisplaySettings = TicCmdObj.getDisplaySettings(False)
					param.CalibrationParameters.refresh()
					param.DSPParameters.refresh()
					param.ModeParameters.refresh()
					param.TemperatureParameters.refresh()

					Dim settingsXml = New XmlSettings
					' The cursor is reset before the save, so the file write itself runs under the
					' default cursor.
					Cursor.Current = System.Windows.Forms.Cursors.Default
					settingsXml.save(saveDialog.FileName.ToString, param)
					MsgBox("Settings Saved.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Settings")
				End If
			Catch ex As ValmeRixException
				Cursor.Current = System.Windows.Forms.Cursors.Default
				MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End Sub
#End Region

#Region "Lens"
		Private Sub btnApplyLensState_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles btnApplyLensState.Click
			Try
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				' The lens choice is sent as the open-lens option's checked state, so any other
				' selected option sends False.
				TicCmdObj.forceLensState(optOpenLens.Checked)
				Cursor.Current = System.Windows.Forms.Cursors.Default
				TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
			Catch ex As ValmeRixException
				Cursor.Current = System.Windows.Forms.Cursors.Default
				MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End Sub

#End Region

		''' <summary>
		''' Locks the three time boxes, and disables the whole date/time group only when
		''' disconnected. Nothing here re-enables the group once it has been disabled.
		''' </summary>
		Private Sub readTimeDate()
			' Disable Clock to avoid user tamper with the controls 
			Call enableClock(False)
			' Enable Date/time command button only if connected
			If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
				grpDateTime.Enabled = False
			End If
		End Sub

		' Read real time clock. If an error occurs set the clock from the PC
		Private Sub readRTCDateTime()
			' Reads the camera clock into the shared rtc field and copies it to the controls. On a
			' camera error it clicks the computer option, so later timer ticks use PC time instead
			' of retrying the camera.
			Try
				rtc = TicCmdObj.getRTC
				numSeconds.Value = rtc.Seconds
				numHours.Value = rtc.Hours
				numMinutes.Value = rtc.Minutes
				monthCalendar.SetDate(rtc.getDate)
			Catch ex As ValmeRixException
				optComputer.PerformClick()
				MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End Sub

		''' <summary>
		''' Only the time of day is taken from the numeric boxes here. The date fields of rtc
		''' already hold whatever the calendar events last wrote.
		''' </summary>
		Private Sub writeDateTime()
			Try
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				' The numeric box values are Decimal and go into rtc by implicit conversion, which
				' Option Strict Off permits.
				rtc.Seconds = numSeconds.Value
				rtc.Hours = numHours.Value
				rtc.Minutes = numMinutes.Value
				' A False result from setRTC means the camera did not accept the time, and that
				' case gets a 4000 ms error popup instead of the 1000 ms success popup.
				If TicCmdObj.setRTC(rtc) Then
					TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
				Else
					TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
				End If
				Cursor.Current = System.Windows.Forms.Cursors.Default
			Catch ex As ValmeRixException  ' General error handler
				Cursor.Current = System.Windows.Forms.Cursors.Default
				MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End Sub

		''' <summary>
		''' Only e.Start is used, so if a range of days is selected, only its first day reaches rtc.
		''' </summary>
		Private Sub monthCalendar_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles monthCalendar.DateSelected
			' Get the selected date on the control and update the rtc data
			rtc.Years = e.Start.Year
			rtc.Months = e.Start.Month
			rtc.Days = e.Start.Day
		End Sub

		''' <summary>
		''' DateChanged also fires when code changes the selection, for example through SetDate in
		''' updateClockControl, so rtc's date fields are rewritten with the date just shown.
		''' </summary>
		Private Sub monthCalendar_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles monthCalendar.DateChanged
			' Get the selected date on the control and update the rtc data
			rtc.Years = e.Start.Year
			rtc.Months = e.Start.Month
			rtc.Days = e.Start.Day
		End Sub

		Private Sub timerRTC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerRTC.Tick

			' With the computer option checked, rtc is replaced by PC time on every tick.
			' Otherwise the camera is read, and readRTCDateTime switches the option to computer on
			' failure.
			If optComputer.Checked Then
				rtc = Time.PC.readCurrentTime
			Else
				Try
					readRTCDateTime()
				Catch ex As Exception
					' readRTCDateTime handles ValmeRixException itself, so this catches other
					' failures. Exit Sub leaves the controls showing their last values.
					optComputer.PerformClick()
					MsgBox(LocRM.GetString("MsgBoxTimeNotSet"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("ApplicationName"))
					Exit Sub
				End Try
			End If

			' On a successful camera read the controls were already set inside readRTCDateTime, so
			' this repeats them. After a caught camera error it shows whatever rtc last held.
			updateClockControl()
		End Sub

		''' <summary>
		''' Copies the shared rtc into the three time boxes and the calendar. It is public, so other
		''' code can push a new rtc value onto the form.
		''' </summary>
		Public Sub updateClockControl()
			numSeconds.Value = rtc.Seconds
			numHours.Value = rtc.Hours
			numMinutes.Value = rtc.Minutes
			monthCalendar.SetDate(rtc.getDate)
		End Sub

		Private Sub chUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chUpdate.CheckedChanged
			' While automatic update is on, the timer drives the boxes and manual editing is
			' locked. Turning it off stops the timer and unlocks the boxes for a manual value to
			' send.
			If chUpdate.Checked Then
				Call enableClock(False)
				timerRTC.Enabled = True
				timerRTC.Start()
			Else
				Call enableClock(True)
				timerRTC.Stop()
				timerRTC.Enabled = False
			End If
		End Sub

		''' <summary>
		''' Only the three time boxes are toggled. The calendar stays usable while the timer runs.
		''' </summary>
		Private Sub enableClock(ByVal enable As Boolean)
			numSeconds.Enabled = enable
			numHours.Enabled = enable
			numMinutes.Enabled = enable
		End Sub

		Private Sub frmSetDateTime(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
			Me.Cursor = System.Windows.Forms.Cursors.Default
		End Sub

		Private Sub btnSendDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendDateTime.Click
			writeDateTime()
		End Sub
#Region "Mode"
		''' <summary>
		''' The combo index is sent as the mode number, so the item order must match the camera's
		''' mode numbering. With no selection, -1 is sent.
		''' </summary>
		Private Sub btnChangeMode_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles btnChangeMode.Click
			Try
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				TicCmdObj.setCameraMode(cmbModeChange.SelectedIndex)
				Cursor.Current = System.Windows.Forms.Cursors.Default
				' Calibration settings are re-read after the mode change, so the form shows values
				' for the new mode.
				readCalibrationSettings(Nothing)
				TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
			Catch ex As ValmeRixException
				Cursor.Current = System.Windows.Forms.Cursors.Default
				' A NAK from the camera is reported as an out-of-range value. Every other reason
				' shows the full exception text.
				If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
					MsgBox("Value out of range.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

				Else
					MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
				End If
			End Try
		End Sub
#End Region

		Private Sub cmbDisplaySettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplaySettings.SelectedIndexChanged
			' Read from the eeprom or from the default array base of user selection. Load selects
			' the first set before any camera is known, so nothing is read without a camera link.
			If Not (Notify.TicCmdObj Is Nothing) Then
				' Only index 1 passes True. Every other index, including -1, passes False.
				readDisplaySettings(Nothing, IIf(cmbDisplaySettings.SelectedIndex = 1, True, False))
			End If
		End Sub

		Private Sub mItmEnableLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mItmEnableLog.Click
			' The menu check mark and Log.Enabled are flipped together, so the menu always shows
			' whether logging is on.
			If mItmEnableLog.Checked Then
				mItmEnableLog.Checked = False
				Log.Enabled = False
			Else
				mItmEnableLog.Checked = True
				Log.Enabled = True
			End If
		End Sub

		Private Sub mItmLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mItmLog.Click
			Me.Refresh()
			' A single log viewer instance is kept and reused.
			If frmViewLog Is Nothing Then
				frmViewLog = New frmViewLog
			End If
			' Setting TopMost and then clearing it brings the viewer to the front once without
			' keeping it pinned above other windows.
			frmViewLog.TopMost = True
			frmViewLog.Show()
			frmViewLog.TopMost = False
		End Sub
#Region "Dead pixel"
		''' <summary>
		''' Fills the summary text box and builds the same text into msg. The Finally block shows
		''' msg whether the camera read succeeded or failed.
		''' </summary>
		Private Sub showDeadPixelSummary()
			Dim deadPixelArray As ArrayList
			Dim deadPixelCount, deadPixelGroup As Integer
			Dim msg As String

			txtDeadPixelSummary.Clear()
			' Setting SelectedText on the cleared box inserts at the caret, which appends each
			' line in turn.
			txtDeadPixelSummary.SelectedText = "DEAD PIXEL SUMMARY " & vbCr & vbCr

			msg = "DEAD PIXEL SUMMARY " & vbCr & vbCr

			Try
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				deadPixelArray = TicCmdObj.getDeadPixelCount
				' Elements 1 to 3 are the count's low, middle and high bytes, weighted 1, 256 and
				' 65536, and element 0 is not used. For example, bytes 16, 2 and 0 give 16 + 512 =
				' 528.
				deadPixelCount = deadPixelArray(1) + (256 * deadPixelArray(2)) + _
					(((2 ^ 8) ^ 2) * deadPixelArray(3))
				deadPixelGroup = deadPixelArray(4)
				txtDeadPixelSummary.SelectedText = "Dead Pixel Count = " & System.Convert.ToString(deadPixelCount) & vbCr
				txtDeadPixelSummary.SelectedText = "Dead Pixel Groups = " & System.Convert.ToString(deadPixelGroup)

				msg &= "Count: " & System.Convert.ToString(deadPixelCount) & " Groups: " & System.Convert.ToString(deadPixelGroup)
			Catch ex As ValmeRixException
				txtDeadPixelSummary.Clear()
				txtDeadPixelSummary.SelectedText = ex.ToString

				msg &= ex.ToString
				Cursor.Current = System.Windows.Forms.Cursors.Default
			Finally
				MsgBox(msg)
			End Try

		End Sub

#End Region


#Region "File settings"
		''' <summary>
		''' The network file is written even if the camera file dialog was cancelled, because the
		''' two calls are independent.
		''' </summary>
		Private Sub btnGenInitFile_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles btnGenInitFile.Click
			generateCameraSettingCSV()
			generateNetworkSettingCSV()
		End Sub

		' Generate a comma delimited camera initialisation file
		Private Sub generateCameraSettingCSV()
			Dim saveDialog As New SaveFileDialog
			Dim i As Integer

			With saveDialog
				' ".csv".IndexOf(".") is 0, so Substring(1) gives "csv", the extension without its
				' dot as DefaultExt expects.
				.DefaultExt = ".csv".Substring(".csv".IndexOf(".") + 1)
				.FileName = ""
				.Filter = "Initialisation files (*.csv)|*.csv"
				.FilterIndex = 1
				.InitialDirectory = "C:\"
				' OverwritePrompt makes the dialog ask before an existing file is chosen, because
				' the StreamWriter below replaces its contents.
				.OverwritePrompt = True
				.Title = "Generate Initialisation File"
			End With
			If saveDialog.ShowDialog() = DialogResult.OK Then

				Try
					' Write the data to a text file
					Dim csvWriter = New StreamWriter(saveDialog.FileName)

					writeHeaderCSV(csvWriter, saveDialog.FileName)
					csvWriter.WriteLine()
					' Each data row below follows these columns. A Boolean concatenated into a row
					' is written as True or False.
					csvWriter.WriteLine("Parameter,Setting,Auto generated comment,")
					csvWriter.WriteLine()

					' Display settings
					csvWriter.WriteLine("Group - " & grpShowOnCameraDisplay.Text & ",")
					csvWriter.WriteLine(chDateTimeVisible.Text & "," & chDateTimeVisible.Checked & ",")
					csvWriter.WriteLine(chSpotTempVisible.Text & "," & chSpotTempVisible.Checked & ",")
					csvWriter.WriteLine(chAmbTempVisible.Text & "," & chAmbTempVisible.Checked & ",")
					csvWriter.WriteLine(chTempBarVisible.Text & "," & chTempBarVisible.Checked & ",")
					csvWriter.WriteLine(chSplash.Text & "," & chSplash.Checked & ",")
					csvWriter.WriteLine(chUSDate.Text & "," & chUSDate.Checked & ",")
					csvWriter.WriteLine(chZoomx2.Text & "," & chZoomx2.Checked & ",")
					csvWriter.WriteLine(chZoomx4.Text & "," & chZoomx4.Checked & ",")
					csvWriter.WriteLine(chButtonMenu.Text & "," & chButtonMenu.Checked & ",")
					csvWriter.WriteLine("Group - End,")
					csvWriter.WriteLine()

					' Screen colours
					csvWriter.WriteLine("Group - " & grpScreenColourSettings.Text & ",")
					' Write leaves the line open, so the selected index and the first option's
					' legend share one row. For example, three themes with index 2 give "Theme,2,0
					' - A," followed by ",,1 - B," and ",,2 - C,".
					csvWriter.Write(lblColourTheme.Text & "," & cmbColourThemes.SelectedIndex)
					csvWriter.WriteLine(",0 - " & cmbColourThemes.Items(0) & ",")
					For i = 1 To cmbColourThemes.Items.Count - 1
						' Legend rows for the remaining options start with two empty fields, so
						' the option text lines up under the comment column.
						csvWriter.WriteLine(",," & System.Convert.ToString(i) & " - " & cmbColourThemes.Items(i) & ",")
					Next
					csvWriter.WriteLine(lblBrightness.Text & "," & cmbBrightness.SelectedIndex & ",")
					' The value written is the colour enum chosen by IIf, not the combo index:
					' index 0 gives WHITE and any other index gives BLACK.
					csvWriter.Write(lblTextColour.Text & "," & IIf(cmbTextColour.SelectedIndex = 0, DisplaySettings.COLOUR.WHITE, DisplaySettings.COLOUR.BLACK))
					csvWriter.WriteLine(",0 - " & cmbTextColour.Items(0) & ",")
					For i = 1 To cmbTextColour.Items.Count - 1
						csvWriter.WriteLine(",," & System.Convert.ToString(i) & " - " & cmbTextColour.Items(i) & ",")
					Next
					csvWriter.WriteLine("Group - End,")
					csvWriter.WriteLine()

					' Authorisation
					csvWriter.WriteLine("Group - " & grpAuthorisation.Text & ",")
					csvWriter.WriteLine(chAuthZoomx2.Text & "," & chAuthZoomx2.Checked & ",")
					csvWriter.WriteLine(chAuthZoomx4.Text & "," & chAuthZoomx4.Checked & ",")
					csvWriter.WriteLine(chAuthSpot.Text & "," & chAuthSpot.Checked & ",")
					csvWriter.WriteLine(chAuthDate.Text & "," & chAuthDate.Checked & ",")
					csvWriter.WriteLine(chAuthAmbient.Text & "," & chAuthAmbient.Checked & ",")
					csvWriter.WriteLine(chModeSymbolAuthorisation.Text & "," & chModeSymbolAuthorisation.Checked & ",")
					csvWriter.WriteLine(chIRColourSchemeAuthorisation.Text & "," & chIRColourSchemeAuthorisation.Checked & ",")
					csvWriter.WriteLine(chIRImageScrollAuthorisation.Text & "," & chIRImageScrollAuthorisation.Checked & ",")
					csvWriter.WriteLine(chZoomImageScrollAuth.Text & "," & chZoomImageScrollAuth.Checked & ",")
					csvWriter.WriteLine(chButtonMenuAuth.Text & "," & chButtonMenuAuth.Checked & ",")
					csvWriter.WriteLine(chDemoModeAuth.Text & "," & chDemoModeAuth.Checked & ",")
					csvWriter.WriteLine(chUnallocated4Auth.Text & "," & chUnallocated4Auth.Checked & ",")
					csvWriter.WriteLine(chUnallocated5Auth.Text & "," & chUnallocated5Auth.Checked & ",")
					csvWriter.WriteLine(chUnallocated6Auth.Text & "," & chUnallocated6Auth.Checked & ",")
					csvWriter.WriteLine(chUnallocated7Auth.Text & "," & chUnallocated7Auth.Checked & ",")
					csvWriter.WriteLine("Group - End,")
					csvWriter.WriteLine()

					' Misc
					csvWriter.WriteLine("Group - Misc,")
					' Units are written as a word: Celsius when the Celsius option is checked,
					' otherwise Fahrenheit.
					csvWriter.WriteLine(grpTempUnits.Text & "," & IIf(optCelUnits.Checked, "Celsius", "Fahrenheit") & ",")
					' -   Camera Language - must keep
					If optLanguageEnglish.Checked = True Then
						csvWriter.WriteLine(grpCameraLanguage.Text & "," & optLanguageEnglish.Text & ",")
					ElseIf optLanguageFrench.Checked = True Then
						csvWriter.WriteLine(grpCameraLanguage.Text & "," & optLanguageFrench.Text & ",")
					ElseIf optLanguageGerman.Checked = True Then
						csvWriter.WriteLine(grpCameraLanguage.Text & "," & optLanguageGerman.Text & ",")
					Else
						csvWriter.WriteLine(grpCameraLanguage.Text & "," & optLanguageOther.Text & ",")
					End If

					' The last group has no blank line after it, unlike the earlier groups.
					csvWriter.WriteLine("Group - End,")

					' Tidy up
					csvWriter.Close()
				Catch ex As UnauthorizedAccessException
					MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
				Catch ex As IOException
					MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
				End Try
			End If
		End Sub

		' Generate a comma delimited network initialisation file
		Private Sub generateNetworkSettingCSV()
			Dim csvWriter As StreamWriter
			Dim param = New DSPParameters
			Dim fileName As String

			Try
				' read network parameters from the cam.
				param.refresh()
				fileName = gui.WorkingDir & "\vellatix_Argus4_ip.ini"
				csvWriter = New StreamWriter(fileName)
				writeHeaderCSV(csvWriter, fileName)
				csvWriter.WriteLine()
				csvWriter.WriteLine("IP," & _
									 System.Convert.ToString(param.IP_address_byte0_MSB) & "." & _
									 System.Convert.ToString(param.IP_address_byte1) & "." & _
									 System.Convert.ToString(param.IP_address_byte2) & "." & _
									 System.Convert.ToString(param.IP_address_byte3_LSB) & "," _
									 )
				csvWriter.Close()
			Catch ex As ValmeRixException
				Cursor.Current = System.Windows.Forms.Cursors.Default
				MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Catch ex As UnauthorizedAccessException
				MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Catch ex As IOException
				MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End Sub

		Private Sub writeHeaderCSV(ByRef fileWrite As StreamWriter, ByVal fileName As String)
			Dim timeNow As DateTime = DateTime.Now
			Dim camtype As String
			' Models P7225 and P7250 get the first label. Any other model value gets the second.
			If Config.model = "P7225" Or Config.model = "P7250" Then
				camtype = "(Argus SC)"
			Else
				camtype = "(Argus4 HR320)"
			End If
			' The header title is the bare file name. For example, "C:\a\cam.csv" gives start 5,
			' finish 8 and the title "cam". The name must have an extension after its last
			' backslash or slash.
			Dim start As Integer = fileName.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1
			Dim finish As Integer = fileName.LastIndexOf(".")
			fileWrite.WriteLine(fileName.Substring(start, finish - start) & camtype & " Initialisation file,")
			fileWrite.WriteLine("Copyright vellatix technologies (UK) limited (" & timeNow.Year & "),")
			' timeNow is converted to text in the current culture's default date and time format.
			fileWrite.WriteLine("Generated " & timeNow & ",")
		End Sub

		Private Sub btnLoadInitFile_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles btnLoadInitFile.Click
			loadCameraSettingCSV()
			' The network file is loaded only when loadIPaddress is true. The camera file is
			' always attempted first.
			If loadIPaddress Then
				loadNetworkSettingCSV()
			End If
		End Sub


#End Region

		''' <summary>
		''' Matches the row's first field against fixed English labels and sets the matching
		''' checkbox. Unmatched labels are ignored, so rows written with a different control text
		''' have no effect. CBool accepts the True or False the generator writes, and throws
		''' InvalidCastException on text it cannot convert.
		''' </summary>
		Private Sub ShowOnCameraDisplay(splitout As Array, paramSetting As String)
			Select Case splitout(0)
				Case "Date and Time"
					chDateTimeVisible.Checked = CBool(paramSetting)
				Case "Spot Temperature Sensor"
					chSpotTempVisible.Checked = CBool(paramSetting)
				Case "Ambient Temperature Sensor"
					chAmbTempVisible.Checked = CBool(paramSetting)
				Case "Training Bar"
					chTempBarVisible.Checked = CBool(paramSetting)
				Case "Custom Splash"
					chSplash.Checked = CBool(paramSetting)
				Case "US Date Format"
					chUSDate.Checked = CBool(paramSetting)
				Case "Zoom x2 Disable"
					chZoomx2.Checked = CBool(paramSetting)
				Case "Zoom x4 Disable"
					chZoomx4.Checked = CBool(paramSetting)
				Case "Button Menu"
					chButtonMenu.Checked = CBool(paramSetting)
			End Select
		End Sub
	End Class
End Namespace
