Imports System.IO
Imports System.Text
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Math
Imports vb = Microsoft.VisualBasic
Imports System.Signals
Imports System.Signals.SignalGenerator
Imports UsbRegistration

Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    Private Sub Authorisation(ByVal splitout As Array, ByVal paramSetting As String) 'this procedure is normally called during the loading of a CSV setting file called "Authorisation" in the loadCameraSettingCSV procedure

        If (splitout(0) = "Zoom x2") Then
            ' CBool accepts "True"/"False" or numeric text (0 is False, any other number is True).
            ' Other text throws.
            Me.chAuthZoomx2.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Zoom x4") Then
            Me.chAuthZoomx4.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Spot Function") Then
            Me.chAuthSpot.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Date and Time") Then
            Me.chAuthDate.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Ambient Function") Then
            Me.chAuthAmbient.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Mode Symbol") Then
            Me.chModeSymbolAuthorisation.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "IR Colour Scheme") Then
            Me.chIRColourSchemeAuthorisation.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "IR Image Scroll") Then
            Me.chIRImageScrollAuthorisation.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Zoom Colour Scroll") Then
            Me.chZoomImageScrollAuth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Button Menu") Then
            Me.chButtonMenuAuth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "DEMO MODE") Then
            Me.chDemoModeAuth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Unallocated 4") Then
            Me.chUnallocated4Auth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Unallocated 5") Then
            Me.chUnallocated5Auth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Unallocated 6") Then
            Me.chUnallocated6Auth.Checked = CBool(paramSetting)
        ElseIf (splitout(0) = "Unallocated 7") Then
            Me.chUnallocated7Auth.Checked = CBool(paramSetting)
        End If
    End Sub
    Private Sub ScreenColourSettings(ByVal splitout As Array, ByVal paramSetting As String) 'this procedure is normally called during the loading of a CSV setting file called "ScreenColourSettings" in the loadCameraSettingCSV procedure

        If (splitout(0) = "Colour Theme") Then
            ' The text is converted to an Integer index. It must lie within the combo box's item
            ' range.
            Me.cmbColourThemes.SelectedIndex = paramSetting

        ElseIf (splitout(0) = "Brightness") Then
            Me.cmbBrightness.SelectedIndex = paramSetting

        ElseIf (splitout(0) = "Text Colour") Then
            Me.cmbTextColour.SelectedIndex = paramSetting
        End If
    End Sub
    Private Sub otherOptions(ByVal splitout As Array, ByVal paramSetting As String) 'this procedure is normally called during the loading of a CSV setting file called "Other_Options" in the loadCameraSettingCSV procedure

        If (splitout(0) = "Temperature Units") Then
            ' Any value other than "Celsius" selects Fahrenheit.
            If paramSetting = "Celsius" Then
                Me.optCelUnits.Checked = True
                Me.optFahrUnits.Checked = False
            Else
                Me.optCelUnits.Checked = False
                Me.optFahrUnits.Checked = True
            End If
        ElseIf (splitout(0) = "Camera Language") Then
            If paramSetting = "English" Then
                Me.optLanguageEnglish.Checked = True
                Me.optLanguageFrench.Checked = False
                Me.optLanguageGerman.Checked = False
                Me.optLanguageOther.Checked = False
            ElseIf paramSetting = "French" Then
                Me.optLanguageEnglish.Checked = False
                Me.optLanguageFrench.Checked = True
                Me.optLanguageGerman.Checked = False
                Me.optLanguageOther.Checked = False
            ElseIf paramSetting = "German" Then
                Me.optLanguageEnglish.Checked = False
                Me.optLanguageFrench.Checked = False
                Me.optLanguageGerman.Checked = True
                Me.optLanguageOther.Checked = False
            Else
                Me.optLanguageEnglish.Checked = False
                Me.optLanguageFrench.Checked = False
                Me.optLanguageGerman.Checked = False
                Me.optLanguageOther.Checked = True
            End If
        End If
    End Sub
    Private Sub Network(ByVal splitout As Array, ByVal paramSetting As String) 'loadNetworkSettingCSV procedure calls this procedure

        Dim DSPParams As DSPParameters

        Dim mac As ArrayList = New ArrayList() 'generic list able to scale - suited to this procedure

        Dim ip_address_split As Array
        Dim ip As ArrayList = New ArrayList() 'generic list able to scale - suited to this procedure
        Dim j As Integer = 0

        If (splitout(0) = "IP") Then

            ip_address_split = Split(paramSetting, ".", 4)
            Try
                Cursor.Current = Cursors.WaitCursor

                DSPParams = New DSPParameters()
                DSPParams.refresh()

                ' The MAC bytes and the streaming flag come from the camera's current parameters.
                ' Only the IP address from the file changes, and the other settings are sent back
                ' unchanged.
                mac.Add(DSPParams.Mac_address_byte0_MSB)
                mac.Add(DSPParams.Mac_address_byte1)
                mac.Add(DSPParams.Mac_address_byte2)
                mac.Add(DSPParams.Mac_address_byte3)
                mac.Add(DSPParams.Mac_address_byte4)
                mac.Add(DSPParams.Mac_address_byte5_LSB)


                For j = 0 To ip_address_split.Length - 1
                    ip.Add(CType(ip_address_split(j), Integer))
                Next

                ' Nothing is sent to the camera if any octet is above 255.
                If (ip(0) > 255) Or (ip(1) > 255) Or (ip(2) > 255) Or (ip(3) > 255) Then
                    TicMessage.PopupErrorMsgBox("Error: Invalid IP address, range must be 0 - 255", 4000)
                    Exit Sub
                Else
                    ' This path always saves permanently. The new address only takes effect at the
                    ' next camera power up.
                    Notify.TicCmdObj.setMAC_IP_Address(mac, ip, DSPParams.MPEG4StreamingVideo)
                    Notify.TicCmdObj.saveCurrentSettings()
                    Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer
                    ' This flag is only cleared after a successful send and save. The range-error
                    ' and exception paths leave it as it was.
                    loadIPaddress = False

                    TicMessage.PopupMsgBox("Saved" + vbCrLf + "These changes will take effect at next Camera power up.", 4000)
                End If
            Catch ex As ValmeRixException
                Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer
                ' A NAK means the camera rejected the values, so it is reported as out of range.
                ' Any other failure shows the full exception text.
                If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                    MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Else
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End If
            End Try
        End If
    End Sub
    Private Sub loadCameraSettingCSV()

        Dim objOpenFileDialogCSV As OpenFileDialog = New OpenFileDialog()
        Dim objStreamReaderCSV As StreamReader
        Dim strCSVline As String
        Dim splitcsvLine As Array
        Dim GroupHeading As String = "" 'setup a variable so as to group sections of the Camera settings that belong together 

        With objOpenFileDialogCSV
            ' This takes the text after the dot, so the default extension becomes "csv".
            .DefaultExt = ".csv".Substring(".csv".IndexOf(".") + 1)
            .FileName = ""
            .Filter = "Initialisation files (*.csv)|*.csv"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Load Initialisation File"
        End With
        If objOpenFileDialogCSV.ShowDialog() = DialogResult.OK Then
            objStreamReaderCSV = New StreamReader(objOpenFileDialogCSV.FileName)
            Try

                Do Until objStreamReaderCSV.Peek = -1
                    strCSVline = objStreamReaderCSV.ReadLine()
                    splitcsvLine = Split(strCSVline, ",")
                    ' Lines with an empty first column are skipped. Every other line is read at index
                    ' 1, so it needs at least one comma.
                    If (splitcsvLine(0) <> "") Then 'essentially holds all the lines containing error messages or blank lines
                        ' "Group - End" closes the current group, and the next recognised "Group -
                        ' ..." line opens a new one. Lines outside a recognised group are skipped.
                        If (splitcsvLine(0) = "Group - End") Then
                            GroupHeading = ""
                        ElseIf (GroupHeading = "") Then
                            'determine the group heading setup into a keyword variable (GroupHeading) in order for the next function call
                            ' to go and process the subsequent parameters that follow on from the heading (until the "Group - End" in the CSV file) ***** HIGHLY DEPENDENT ON THE GSS TOOL EXPORT EXCEL SHEET AND MORE PARTICULARALY THE SUBSEQUENT CSV PRODUCED
                            If (splitcsvLine(0) = "Group - Show on Camera Display") Then
                                GroupHeading = splitcsvLine(0)
                            ElseIf (splitcsvLine(0) = "Group - Screen Colour Settings") Then
                                GroupHeading = splitcsvLine(0)
                            ElseIf (splitcsvLine(0) = "Group - Authorisation") Then
                                GroupHeading = splitcsvLine(0)
                            ElseIf (splitcsvLine(0) = "Group - Misc") Then
                                GroupHeading = splitcsvLine(0)
                            End If
                        End If
                        'next call the transfer procedure passing the sub group heading with the equivalent parameter value
                        If (GroupHeading = "Group - Show on Camera Display") Then
                            ShowOnCameraDisplay(splitcsvLine, splitcsvLine(1))
                        ElseIf (GroupHeading = "Group - Screen Colour Settings") Then
                            ScreenColourSettings(splitcsvLine, splitcsvLine(1))
                        ElseIf (GroupHeading = "Group - Authorisation") Then
                            Authorisation(splitcsvLine, splitcsvLine(1))
                        ElseIf (GroupHeading = "Group - Misc") Then
                            otherOptions(splitcsvLine, splitcsvLine(1))
                        End If
                    End If
                Loop
            Finally
                objStreamReaderCSV.Close()
            End Try
        End If
    End Sub
    Private Sub loadNetworkSettingCSV()

        Dim strCSVNetworking As String
        Dim objStreamReaderCSV As StreamReader = Nothing
        Dim strCSVline As String
        Dim splitcsvLine As Array
        Dim GroupHeading As String = "" 'setup a variable so as to group sections of the Camera settings that belong together 

        Try
            ' The network settings always come from this fixed file name in the working directory.
            strCSVNetworking = gui.WorkingDir + "\vellatix_Argus4_ip.ini"
            objStreamReaderCSV = New StreamReader(strCSVNetworking)
            Do Until objStreamReaderCSV.Peek = -1
                strCSVline = objStreamReaderCSV.ReadLine()
                splitcsvLine = Split(strCSVline, ",")
                If (splitcsvLine(0) <> "") Then 'essentially holds all the lines containing error messages or blank lines
                    ' Every non-blank line goes to Network, but Network only acts on the line
                    ' keyed "IP". Each such line sends the address to the camera and saves it.
                    Call Network(splitcsvLine, splitcsvLine(1)) 'first call the transfer procedure passing the sub group heading with the equivalent parameter value
                End If
            Loop
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "File Not Found")
        Finally
            If objStreamReaderCSV IsNot Nothing Then
                objStreamReaderCSV.Close()
            End If
        End Try
    End Sub
    Private Sub btnNewDspCode_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewDspCode.Click

        Dim DSPupgradeform As frmDSPupgrade = New frmDSPupgrade()

        ' The main window stays hidden while the modal upgrade dialog is open and is restored only
        ' after the dialog closes.
        TicMessage.PopupMsgBox("Minimising and Hiding Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()

        DSPupgradeform.ShowDialog()

        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub cmbColourThemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColourThemes.SelectedIndexChanged
        ' blank procedure present in order to link the form object down to the main free standing design as well as to the application form designer
    End Sub

    Private Sub numLower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLower.ValueChanged
        ' The lowest allowed value is one above the control's Minimum.
        If numLower.Value < numLower.Minimum + 1 Then
            numLower.Value = numLower.Minimum + 1
        End If

        If numLower.Value > numLower.Maximum Then
            numLower.Value = numLower.Maximum
        End If

        ' next ensure that new lower value is chosen a safe 10 increments lower than the upper value as the camera does not expect the Lower Limit to be higher than the upper limit
        If numLower.Value > numUpper.Value - 10 Then
            numLower.Value = numUpper.Value - 10
        End If
    End Sub

    Private Sub numUpper_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUpper.ValueChanged
        If numUpper.Value < numUpper.Minimum + 1 Then
            numUpper.Value = numUpper.Minimum + 1
        End If

        If numUpper.Value > numUpper.Maximum Then
            numUpper.Value = numUpper.Maximum
        End If

        ' next ensure that new upper value is chosen a safe 10 increments higher than the Lower value as the camera does not expect the lower limit to be higher than the upper limit
        If numUpper.Value < numLower.Value + 10 Then
            numUpper.Value = numLower.Value + 10
        End If
    End Sub

    Private Sub btnDisplayMTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayMTF.Click

        Dim mtfResult As Boolean
        Dim focusTestResult As frmProductionMeasureFocusTest
        Dim shutterProductionTestForm As frmProductionSetupStandardFinal
        Dim testRunning As VideoPlayer

        'Above a list of forms are declared that may potentially become popup when certain procedures/actions are called into play as a result
        focusTestResult = New frmProductionMeasureFocusTest()
        shutterProductionTestForm = New frmProductionSetupStandardFinal()
        testRunning = New VideoPlayer()

        'Lets minimise the current application page
        Me.WindowState = FormWindowState.Minimized
        Try
            ' This first command to the camera also checks the connection. If it throws, the whole
            ' test is reported as Fail without zooming.
            shutterProductionTestForm.setSpatialFilterMode2(False)
            mtfResult = True

        Catch ex As Exception
            'we have no choice here but to infer that communication failure to the Camera has been lost
            mtfResult = False
        End Try

        'check whether we have a camera attached
        If mtfResult = True Then
            ' set the zoom to x2 magnification
            '       the zoom method will set the 
            '       operating state to normal
            If (shutterProductionTestForm.zoom(True)) Then
                'disable the Shutter's currently pressed button(s)
                shutterProductionTestForm.enableControls(False)

                'call the focus test
                focusTestResult.ShowDialog()

                If CBool(focusTestResult.TestResult) Then
                    mtfResult = True
                Else
                    mtfResult = False
                End If
                'now re-enable the Shutter buttons
                shutterProductionTestForm.enableControls(True)
            Else
                mtfResult = False
            End If
            ' now disable zoom before exit
            shutterProductionTestForm.zoom(False)

            ' set to Full Image Mode
            ' this will show the full image without any 
            ' digital zoom and distortion correction
            ' Full Image Mode is restored whatever the outcome; the verdict is a pass only when the
            ' zoom, the focus test and the restore all succeeded.
            Try
                shutterProductionTestForm.setSpatialFilterMode2(True)
            Catch ex As Exception
                'we have no choice here but to infer that communication failure to the Camera has been lost
                mtfResult = False
            End Try
        End If

        'display result
        If mtfResult = True Then
            TicMessage.PopupMsgBox("Pass", 1000)
        Else
            TicMessage.PopupErrorMsgBox("Fail", 1000)
        End If
        'Next we restore the application form as part of the closedown for this procedure
        Me.WindowState = FormWindowState.Normal
        focusTestResult.Dispose()
        shutterProductionTestForm.Dispose()
    End Sub
    Private Sub btnTempStreamingVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempStreamingVideo.Click
        ' False applies the setting to the camera without saving it, so it is lost at the next
        ' power up.
        ControlMPEG4Streaming(False)
    End Sub

    Private Sub btnTempNetworkApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTempNetworkApply.Click
        ' False applies the address without saving it permanently.
        SetNetworkAddress(False)
    End Sub

    Private Sub ControlMPEG4Streaming(ByVal PermanentlySave As Boolean)
        Try
            Cursor.Current = Cursors.WaitCursor 'Change the Mouse Cursor to a busy pointer

            'Below setting the streaming status by calling from TicControlLibrary method "setStreamingStatus"
            Notify.TicCmdObj.setStreamingStatus(chMPEG4StreamingVideo.Checked)
            ' Settings are only written to permanent storage when asked for.
            If PermanentlySave Then
                Notify.TicCmdObj.saveCurrentSettings()
            End If
            Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer

            If PermanentlySave Then
                TicMessage.PopupMsgBox("Saved", 1000)
            Else
                TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
            End If

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer
            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    Private Sub SetNetworkAddress(ByVal PermanentlySave As Boolean)
        Dim DSPParams As DSPParameters

        Dim mac As ArrayList = New ArrayList() 'generic list able to scale - suited to this procedure

        Dim ip_arraylst As ArrayList = New ArrayList() 'generic list able to scale - suited to this procedure

        ' All ten fields are checked before anything is sent. One bad field stops the whole update
        ' and shows the balloon on the Apply button.
        If numMACaddress_byte0_MSB.IsOutofRange Or _
            numMACaddress_byte1.IsOutofRange Or _
            numMACaddress_byte2.IsOutofRange Or _
            numMACaddress_byte3.IsOutofRange Or _
            numMACaddress_byte4.IsOutofRange Or _
            numMACaddress_byte5_LSB.IsOutofRange Or _
            numIPaddress_byte0_MSB.IsOutofRange Or _
            numIPaddress_byte1.IsOutofRange Or _
            numIPaddress_byte2.IsOutofRange Or _
            numIPaddress_byte3_LSB.IsOutofRange Then

            'show errors
            btnNetworkApply.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnNetworkApply.BalloonContent = "Change value(s) that are showing error state."
            btnNetworkApply.showBalloonHelp()

            'lets exit
            Exit Sub
        End If

        mac.Add(numMACaddress_byte0_MSB.Value)
        mac.Add(numMACaddress_byte1.Value)
        mac.Add(numMACaddress_byte2.Value)
        mac.Add(numMACaddress_byte3.Value)
        mac.Add(numMACaddress_byte4.Value)
        mac.Add(numMACaddress_byte5_LSB.Value)

        ip_arraylst.Add(numIPaddress_byte0_MSB.Value)
        ip_arraylst.Add(numIPaddress_byte1.Value)
        ip_arraylst.Add(numIPaddress_byte2.Value)
        ip_arraylst.Add(numIPaddress_byte3_LSB.Value)

        Try
            Cursor.Current = Cursors.WaitCursor 'Change the Mouse Cursor to a busy pointer

            ' The streaming flag is read back from the camera so that setting the address leaves
            ' it unchanged.
            DSPParams = New DSPParameters()
            DSPParams.refresh()

            Notify.TicCmdObj.setMAC_IP_Address(mac, ip_arraylst, DSPParams.MPEG4StreamingVideo)
            If PermanentlySave Then
                Notify.TicCmdObj.saveCurrentSettings()
            End If
            Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer

            If PermanentlySave Then
                ' A saved address only takes effect at the next camera power up. An unsaved one is
                ' applied straight away.
                TicMessage.PopupMsgBox("Saved" + vbCrLf + "These changes will take effect at next camera power up.", 4000)
            Else
                TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
            End If

        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default 'Change the Mouse Cursor to normal default pointer
            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    Private Sub btnPiezoMotorControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiezoMotorControl.Click
        Dim param As New ArrayList
        Dim SystemOptions As Byte

        Try
            Cursor.Current = Cursors.WaitCursor
            param.Clear()
            ' read parameter table from camera
            Notify.TicCmdObj.getParameterTable(TicIICTypes.DSP.TIC1, param)
            'lose the command prefix from the array
            param.RemoveAt(0)

            ' The index counts from the first table byte, because the command prefix was removed
            ' above. The table is changed in place and written back whole, so every other byte
            ' keeps the camera's current value.
            SystemOptions = param(3)
            If radbtnShutterMotorSolenoid.Checked Then
                ' Bit 4 (&H10) of byte 3 selects the shutter motor type. For the solenoid the mask
                ' &HEF clears only that bit; otherwise the bit is set. All other bits keep the
                ' value just read from the camera. For example, &H3A becomes &H2A for the
                ' solenoid, and &H2A becomes &H3A for the other type.
                SystemOptions = SystemOptions And &HEF
            Else
                SystemOptions = SystemOptions Or &H10
            End If
            param(3) = SystemOptions

            ' write parameter table to camera
            Notify.TicCmdObj.setParameterTable(TicIICTypes.DSP.TIC1, param)

            ' read all parameter tables from camera
            readCalibrationSettings(Nothing)


            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub
End Class
End Namespace
