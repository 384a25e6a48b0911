' Handles the main form's menus, flag pictures and image buttons: it opens setup and tool dialogs
' modally, switches the interface language, manages pictures stored on the connected camera
' through Notify.TicCmdObj, loads .tic files into the thumbnail panel and tracks the image
' download baud rate. The camera buttons share the ImgNum spinner, whose Maximum each handler
' first resets from the camera's reported picture count before using its Value as a picture
' number. Most camera handlers return early when isConnected() is False, set a wait cursor, and
' catch ValmeRixException to show its text and restore the cursor. Changing the language saves the
' new choice and exits the application so the choice is used at the next start. The baud rate is
' kept in Utilities.TicBuild.Config.imageDownloadBaudRate, and indicateImageDownloadBaudrate
' redraws the two menu ticks from that value after every change.
#Const DEBUG_SHOW_UNIDENTIFIED_SerialNumber = True

Imports TicControlLibrary
Imports TicGraphicControlLibrary
Imports ImageDownload
Imports System.Threading
Imports System.ComponentModel
Imports System.Text

Namespace TIC
Partial Public Class gui
    Inherits System.Windows.Forms.Form

    Private Enum connectType
        FTDI
        VALMERIX
    End Enum

#Region "other form elements"

#End Region 'other form elements


#Region "View menu"

#End Region 'view menu

#Region "language"


#End Region 'language

#Region "tray options"

#End Region 'tray options

#Region "Button Click Events"

    ''' <summary>
    ''' ShowDialog blocks, so the main window stays minimised for as long as the production setup
    ''' dialog is open and is restored only after the dialog closes; each change of window state is
    ''' announced by a one second popup.
    ''' </summary>
    Private Sub mnuItemSealedCamera_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemSealedCamera.Click
        Dim f As New frmProductionSetupSealedCamera
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        f.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Uses the same minimise, show modally, restore sequence as the sealed camera item, for the
    ''' standard final test setup.
    ''' </summary>
    Private Sub mnuItemFinalTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemFinalTest.Click
        Dim f As New frmProductionSetupStandardFinal
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        f.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mItmUsbSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmUsbSettings.Click
        Dim testForm As frmEEPROM = New frmEEPROM
        testForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing also fires when the Exit menu item calls Me.Close, so the form size is saved on that
    ''' path as well as when the window is closed directly.
    ''' </summary>
    Private Sub gui_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FormToRegistry.SaveFormSize(Me)

    End Sub

    Private Sub mnuItemChangeVideoPlayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemChangeVideoPlayer.Click
        Dim f As New frmProductionVideoPlayer()
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the same minimise, show modally, restore sequence for the lite final test setup.
    ''' </summary>
    Private Sub mnuItemFinalTestLite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemFinalTestLite.Click
        Dim f As New frmProductionSetupLiteFinal
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        f.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub


    Private Sub mItmViewerExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmViewerExit.Click
        Me.Close()
    End Sub

    Private Sub mItmToolsStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmToolsStatus.Click
        Dim stat As New frmStatusReport
        ' Refresh repaints the main form at once, before the modal status report takes over the
        ' message loop.
        Me.Refresh()
        stat.Text = LocRM.GetString("frmStatusReport")
        stat.ShowDialog(Me)
    End Sub

    Private Sub mItmToolsRemote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmToolsRemote.Click
        ' Each click replaces whatever frmRemoteControl referred to with a new instance, so every
        ' opening starts from a newly built form.
        frmRemoteControl = New frmRemoteControl
        frmRemoteControl.ShowDialog()
    End Sub

    Private Sub mItmToolsLogView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmToolsLogView.Click
        showLog()
    End Sub

    Private Sub mItmToolsLogEnabled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmToolsLogEnabled.Click
        ' The handler sets Checked itself in both branches, so the menu tick and Log.Enabled
        ' always change together and stay matched.
        If mItmToolsLogEnabled.Checked Then
            mItmToolsLogEnabled.Checked = False
            Log.Enabled = False
        Else
            mItmToolsLogEnabled.Checked = True
            Log.Enabled = True
        End If
    End Sub

    Private Sub mItmSettingsCustomise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmSettingsCustomise.Click
        Me.Refresh()
        Dim frm As New frmCustomerSettings
        frm.Text = LocRM.GetString("GUImItmDisplaySettings")
        frm.ShowDialog()
    End Sub

    Private Sub mItmSettingsSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmSettingsSplash.Click
        Dim frm As New frmCameraSplash
        frm.Text = LocRM.GetString("GUImItmSplash")
        frm.ShowDialog(Me)
    End Sub

    Private Sub mItmSettingsDatetime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmSettingsDatetime.Click
        Me.Refresh()
        Dim frm As New frmSetDateTime
        frm.Text = LocRM.GetString("GUImItmSetDateTime")
        frm.ShowDialog(Me)
    End Sub

    Private Sub mItmHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmHelpAbout.Click
        Dim AboutBox As New frmAbout(False)
        AboutBox.ShowDialog()
    End Sub


#End Region 'Button Click Events

#Region "language selection events"
    Private Sub picEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEnglish.Click
        ' The clicked flag is moved into the selected position first. If that language is already
        ' active nothing else happens; otherwise changeLanguage asks for confirmation and also
        ' moves the flags back to the active language, so a Cancel leaves the layout as it was.
        updateLanguageFlag("english")
        '   If the language is changed, close the application and force a restart
        If Not language.chosenLanguage = Language.supportedLanguages.ENGLISH Then
            If changeLanguage() Then
                language.chosenLanguage = Language.supportedLanguages.ENGLISH
                ' The save has to come before Application.Exit, or the new choice would be lost
                ' when the application closes.
                language.save()
                Application.Exit()
            End If
        End If
    End Sub
    Private Sub picFrench_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFrench.Click
        ' Same flow as the English flag, with French as the target language.
        updateLanguageFlag("french")
        '   If the language is changed, close the application and force a restart
        If Not language.chosenLanguage = Language.supportedLanguages.FRENCH Then
            If changeLanguage() Then
                language.chosenLanguage = Language.supportedLanguages.FRENCH
                language.save()
                Application.Exit()
            End If
        End If
    End Sub
    Private Sub picGerman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGerman.Click
        ' Same flow as the English flag, with German as the target language.
        updateLanguageFlag("german")
        '   If the language is changed, close the application and force a restart
        If Not language.chosenLanguage = Language.supportedLanguages.GERMAN Then
            If changeLanguage() Then
                language.chosenLanguage = Language.supportedLanguages.GERMAN
                language.save()
                Application.Exit()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns True only when the user presses OK. The prompt and the title each join the same
    ''' message in all three languages, so the dialog reads the same whatever language is active.
    ''' </summary>
    Private Function changeLanguage() As Boolean
        '   need to close application and restart
        Dim englishPrompt As String = "The application must close to change the language."
        Dim frenchPrompt As String = "Fermer l'application pour changer la langue."
        Dim germanPrompt As String = "Zum Ändern der Sprache müssen Sie die Anwendung schließen."
        Dim gimmePrompt As String = englishPrompt & vbCrLf & frenchPrompt & vbCrLf & germanPrompt

        Dim englishTitle As String = "Change Language"
        Dim frenchTitle As String = "Choix de la langue"
        Dim germanTitle As String = "Sprache ändern"
        Dim ImTellingHere As String = englishTitle & " / " & frenchTitle & " / " & germanTitle
        '   positive answer will restart the script
        Dim response As Integer
        ' MsgBox returns a MsgBoxResult; it is held here as an Integer and then compared with
        ' MsgBoxResult.Ok.
        response = MsgBox(gimmePrompt, MsgBoxStyle.OkCancel, ImTellingHere)
        ' The click handler has already moved the clicked flag into the selected position, so the
        ' flags are reset to the saved language on both answers. On OK the caller then exits; on
        ' Cancel the layout again matches the language still in force.
        updateLanguageFlag("current")
        If response = MsgBoxResult.Ok Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' param is "english", "french", "german" or "current". "current" is turned into one of the
    ''' other three names from language.chosenLanguage. A name that matches no Case moves no flag.
    ''' </summary>
    Private Sub updateLanguageFlag(ByVal param As String)
        Dim value As String
        If param = "current" Then
            '
            '   none has been clicked
            '   set the text/flag to the one already chosen
            '
            Select Case language.chosenLanguage
                Case Language.supportedLanguages.ENGLISH
                    value = "english"
                Case Language.supportedLanguages.FRENCH
                    value = "french"
                Case Language.supportedLanguages.GERMAN
                    value = "german"
            End Select
        Else
            value = param
        End If

        '
        '   The change should take place here
        '
        Select Case value
            ' The selected flag is drawn 48 by 24 at Left 85, Top 664, and the other two are drawn
            ' 32 by 16 at Top 668, one at Left 32 and one at Left 152. Vertical centres match: 664
            ' + 24 / 2 = 676 and 668 + 16 / 2 = 676. The selected flag sits between the two small
            ' ones, spanning 85 to 133.
            Case "english"
                '   set the english button as the left most button
                picEnglish.Left = 85
                picEnglish.Top = 664
                picEnglish.Width = 48
                picEnglish.Height = 24
                picFrench.Left = 152
                picFrench.Top = 668
                picFrench.Width = 32
                picFrench.Height = 16

                picGerman.Left = 32
                picGerman.Top = 668
                picGerman.Width = 32
                picGerman.Height = 16

            ' With French selected, English takes the left slot and German the right, continuing
            ' the rotation (English selected puts German left and French right).
            Case "french"
                '   set the french button as the left most button
                picFrench.Left = 85
                picFrench.Top = 664
                picFrench.Width = 48
                picFrench.Height = 24
                picGerman.Left = 152
                picGerman.Top = 668
                picGerman.Width = 32
                picGerman.Height = 16

                picEnglish.Left = 32
                picEnglish.Top = 668
                picEnglish.Width = 32
                picEnglish.Height = 16

            ' With German selected, French goes to the left slot and English to the right.
            Case "german"
                '   set the german button as the left most button
                picGerman.Left = 85
                picGerman.Top = 664
                picGerman.Width = 48
                picGerman.Height = 24

                picEnglish.Left = 152
                picEnglish.Top = 668
                picEnglish.Width = 32
                picEnglish.Height = 16

                picFrench.Left = 32
                picFrench.Top = 668
                picFrench.Width = 32
                picFrench.Height = 16
        End Select
    End Sub

#End Region 'language selection events

#Region "Image Event management"

    Private Sub btnViewImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowImg.Click
        If Not isConnected() Then Return
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Setting Maximum first clamps Value to the camera's count. For example, with 5 stored
            ' pictures and Value 0, Value becomes 1; with 0 pictures Value is forced to 0 and the
            ' "no images" message is shown instead of a camera call.
            ImgNum.Maximum = Notify.TicCmdObj.getnumPics
            If ImgNum.Value = 0 And ImgNum.Maximum > 0 Then
                ImgNum.Value = 1
            End If

            If ImgNum.Value = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation, LocRM.GetString("GUIbtnDelImg"))
                Return
            End If

            ' A False return from showImageOnCam is reported with the maximum-images message.
            ' There is no Finally block, so each exit path resets the cursor itself.
            If Not Notify.TicCmdObj.showImageOnCam(Convert.ToInt32(ImgNum.Value)) Then
                MsgBox(LocRM.GetString("MsgBoxMaxImgReached"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Cursor.Current = Cursors.Default
                Return
            End If

            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
        Catch e1 As ValmeRixException

            Cursor.Current = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub


    Private Sub btnLoadSoloImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadImgFile.Click
        Dim filedlg As New OpenFileDialog
        filedlg.RestoreDirectory = True
        filedlg.DefaultExt = "tic"
        filedlg.Title = LocRM.GetString("SelectPicture")
        filedlg.Filter = "TIC files (*.tic)|*.tic"
        Dim filedlgReturn As DialogResult = filedlg.ShowDialog
        If filedlgReturn = Windows.Forms.DialogResult.OK Then
            Try
                ' The load is refused only when the panel count equals CANVAS_IMG_LIMIT exactly.
                ' Any exception from reading the file, not only ValmeRixException, is shown as the
                ' generic load-from-file error.
                If Not getThumbPanel.imageCount = CANVAS_IMG_LIMIT Then
                    Dim imageFileCount As Integer = savedthumbs.createFromFile(filedlg.FileName.ToString)
                Else
                    MsgBox(canvasErrorMsg, MsgBoxStyle.Critical, canvasErrorTitle)
                    Me.Cursor = Cursors.Default
                End If
            Catch ex As Exception
                MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try

        End If
    End Sub
    Private Sub btnLoadImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadImgFolder.Click
        Dim fldlg As New FolderBrowserDialog()
        Dim imageFileCount As Integer
        fldlg.Description = LocRM.GetString("FileBrowserDescription")
        fldlg.ShowNewFolderButton = False
        If DialogResult.OK = fldlg.ShowDialog Then
            ' The folder is checked as a whole before anything is loaded: the panel's current
            ' count plus the number of .tic files in the folder must not exceed CANVAS_IMG_LIMIT.
            ' For example, 8 thumbnails already shown and 5 files in the folder gives 13, and if
            ' 13 is over the limit no file from that folder is loaded.
            imageFileCount = getThumbPanel.imageCount + savedthumbs.getNumTICFilesinFolder(fldlg.SelectedPath.ToString)
            If imageFileCount <= CANVAS_IMG_LIMIT Then
                loadImagesFromFolder(fldlg.SelectedPath.ToString)
            Else
                MsgBox(canvasErrorMsg, MsgBoxStyle.Critical, canvasErrorTitle)
                Me.Cursor = Cursors.Default
            End If
        End If
        ' selection cancelled. no need to reload
    End Sub

    Private Sub mItmToolsFormat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmToolsFormat.Click
        ' DefaultButton2 makes No the default answer. formatTimer and timerEvent are started
        ' before the format command is sent.
        If MsgBoxResult.Yes = MsgBox(LocRM.GetString("MsgBoxFormat"), (MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2), LocRM.GetString("GUIbtnFormatFlash")) Then
            formatTimer = New TicTimer
            formatTimer.start()
            timerEvent.Start()
            Try
                Me.Cursor = Cursors.WaitCursor
                Me.EnableCameraFeatures(False, True)
                progressBar.Visible = True
                progressBar.Value = 0
                ' The progress bar gets a fixed range of 0 to 120500 for the format, and camera
                ' features are disabled while it runs.
                progressBar.Maximum = 120500
                progInfo.Text = LocRM.GetString("FormatFlash")

                Notify.TicCmdObj.formatFlash()
            Catch e1 As ValmeRixException
                ' This handler calls formatFinished, with True, only on the exception path,
                ' undoing the busy state it set up before the command failed.
                Me.formatFinished(True)
                Me.Cursor = Cursors.Default
                MsgBox(e1.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If

    End Sub


    Private Sub btnDownloadImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadImages.Click
        If Not isConnected() Then Return
        ' Cleared so the download that follows is treated as the full set rather than a single
        ' picture.
        singleImageDownload = False
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim n As Integer = Notify.TicCmdObj.getnumPics

            ImgNum.Maximum = n

            If ImgNum.Value = 0 And ImgNum.Maximum > 0 Then
                ImgNum.Value = 1
            End If

            progressBar.Value = 0
            ' The bar's range grows with the picture count: with 3 pictures the Maximum is 38436 ×
            ' 3 = 115308. With 0 pictures it becomes 0 and the handler exits before requesting
            ' thumbnails.
            progressBar.Maximum = 38436 * n

            If (n = 0) Then
                Me.Cursor = Cursors.Default
                MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation, LocRM.GetString("ImageDownload"))
                Exit Sub
            End If

            savedthumbs.getAllThumbnails()

        Catch e1 As ValmeRixException
            Me.Cursor = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("CatchException"))
        End Try
    End Sub
    Private Sub btnImgDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelImg.Click
        If Not isConnected() Then Return
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim n As Integer = Notify.TicCmdObj.getnumPics
            ImgNum.Maximum = n

            If ImgNum.Maximum > 0 Then
                ' When pictures exist, Minimum is raised to 1 so picture number 0 cannot be chosen
                ' for deletion.
                ImgNum.Minimum = 1
            End If

            If n = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation, LocRM.GetString("GUIbtnDelImg"))
                Exit Sub
            End If

            If (MsgBoxResult.Yes = MsgBox(LocRM.GetString("MsgBoxDeleteSel"), (MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2), LocRM.GetString("GUIbtnDelImg"))) Then
                Notify.TicCmdObj.eraseDSPImage(Convert.ToInt32(ImgNum.Value))
                Thread.Sleep(1)
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
                ' Re-reading the count after the erase clamps the spinner. For example, with 4
                ' pictures and picture 4 deleted, Maximum becomes 3 and Value drops to 3.
                ImgNum.Maximum = Notify.TicCmdObj.getnumPics
            End If

        Catch e1 As ValmeRixException
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
        ' Runs after both success and a ValmeRixException, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        If Not isConnected() Then Return
        If (MsgBoxResult.Yes = MsgBox(LocRM.GetString("MsgBoxDeleteAll"), (MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2), LocRM.GetString("DELETE_ALL"))) Then
            Try
                Cursor.Current = Cursors.WaitCursor
                ' The count is read fresh from the camera before each pass, and picture 1 is
                ' erased each time. With 3 pictures this makes three eraseDSPImage(1) calls, and
                ' the loop ends once the camera reports 0.
                Do While Notify.TicCmdObj.getnumPics > 0
                    Notify.TicCmdObj.eraseDSPImage(1)
                Loop
                ImgNum.Maximum = Notify.TicCmdObj.getnumPics
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Catch e1 As ValmeRixException
                Cursor.Current = Cursors.Default
                MsgBox(e1.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If

    End Sub


    Private Sub imgNum_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgNum.GotFocus
        Try
            ' The count is re-read only when the spinner's text equals its current Maximum, so a
            ' Maximum that has gone stale can grow. Empty or non-numeric text makes
            ' Convert.ToDecimal throw; that exception, like any error from getnumPics, is
            ' swallowed and the limits stay unchanged.
            If Convert.ToDecimal(ImgNum.Text) = ImgNum.Maximum Then
                ImgNum.Maximum = Notify.TicCmdObj.getnumPics
                If ImgNum.Maximum > 0 Then
                    ImgNum.Minimum = 1
                End If
            End If
        Catch exc As Exception
        End Try
    End Sub
    Private Sub imgNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImgNum.KeyPress
        Dim keyPressed As Integer = Asc(e.KeyChar)
        'allow backspace and only numbers
        If (keyPressed <> 8) AndAlso ((keyPressed < 48) Or (keyPressed > 57)) Then
            e.Handled = True
        End If
    End Sub

    Sub indicateImageDownloadBaudrate()
        ' Any configured value other than BAUDRATE_115k2 shows the 625k item ticked, so exactly
        ' one of the two items is ticked.
        If Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2 Then
            mItmToolsImageDownloadBaudRate115k2.Checked = True
            mItmToolsImageDownloadBaudRate625k.Checked = False
        Else
            mItmToolsImageDownloadBaudRate115k2.Checked = False
            mItmToolsImageDownloadBaudRate625k.Checked = True
        End If
    End Sub

    Private Sub mItmToolsImageDownloadBaudRate625k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmToolsImageDownloadBaudRate625k.Click
        Try
            ' Does nothing if 625k is already ticked. Otherwise it calls
            ' trayNotifier.getImageDownloadBaudRate and then redraws the ticks from the config, so
            ' the menu shows whatever rate the config holds after that call.
            If Not mItmToolsImageDownloadBaudRate625k.Checked Then
                trayNotifier.getImageDownloadBaudRate()
                indicateImageDownloadBaudrate()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Sub mItmToolsImageDownloadBaudRate115k2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmToolsImageDownloadBaudRate115k2.Click
        Try
            ' If 115k2 is not already ticked, the config is set to BAUDRATE_115k2 on both the
            ' success path and the exception path. The ticks are redrawn in every case, including
            ' when the item was already ticked.
            If Not mItmToolsImageDownloadBaudRate115k2.Checked Then
                Dim arr As ArrayList = Notify.TicCmdObj.getCameraUSBIdentification()
                Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2
            End If
        Catch ex As Exception
            Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
        End Try
        indicateImageDownloadBaudrate()
    End Sub

    Sub queryImageDownloadBaudRate()
        ' The config starts at 115k2 before the camera is asked. Only a reply equal to
        ' MAX_IMAGE_DOWNLOAD_BAUDRATE_625k selects 625k; any other reply, or any exception, leaves
        ' 115k2. The menu ticks are then updated to match.
        Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2

        Try
            Dim USBIndex As Integer = Notify.TicCmdObj.getImageDownloadBaudrate

            If USBIndex = MAX_IMAGE_DOWNLOAD_BAUDRATE_625k Then
                Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_625k
            Else
                Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2
            End If
        Catch ex As Exception
            Utilities.TicBuild.Config.imageDownloadBaudRate = BAUDRATE_115k2
        End Try
        indicateImageDownloadBaudrate()
    End Sub

    ' Function to check whether a process is running
    Public Function IsProcessRunning(ByVal ProcessName As String) As Boolean

        ' GetProcessesByName matches the bare process name, without a path or ".exe" extension.
        ' The result is True when at least one matching process exists, and that includes this
        ' application itself if its own name is passed.
        Return Process.GetProcessesByName(ProcessName).Length > 0

    End Function

#End Region

End Class
End Namespace
