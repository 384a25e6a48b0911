' Drives a connected camera from a small remote-control window. On load it fills localized
' captions and tooltips and shows the current zoom level, the count of images taken against
' capacity, and the streaming state. The capture, zoom and video panels each check ConnectionState
' first, send one command through Notify.TicCmdObj, then re-read the device to refresh their
' labels. While a command runs, the affected panels are disabled and show the No cursor. On the
' capture path that fetches the new image, the panels stay disabled when the click returns, and
' initialisePic is what enables them again here. Dropping a file on picBox shows that image, and
' left-dragging the form body moves the window.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports TicControlLibrary
Imports System.drawing
Imports System.Resources 'resource handling

Namespace TIC
Partial Public Class frmRemoteControl

    ''' <summary>
    ''' Every localized text on the form is looked up here by key. The zoom labels "x2"/"x4", the
    ''' streaming label "On" and the backslash separator in the image counter are hardcoded instead.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly) 'to retrieve strings from resources

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Without AllowDrop the DragEnter and DragDrop handlers on picBox would never be raised.
        picBox.AllowDrop = True

    End Sub

    Private Sub frmRemoteControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'sets some visual properties
        Dim info As New ArrayList()
        Dim dspParams As New DSPParameters()

        ' refresh is called before MPEG4StreamingVideo is read further down in this method.
        dspParams.refresh()
        lblRemoteCamera.Text = LocRM.GetString("GUImItmRemoteControl")
        chShowImage.Text = LocRM.GetString("chShowImage")
        lblCaptureImg.Text = LocRM.GetString("lblCaptureImg")
        lblZoomImg.Text = LocRM.GetString("lblZoomImg")
        lblVideo.Text = LocRM.GetString("lblvideo")
        ToolTip.SetToolTip(picClose, LocRM.GetString("ToolTipClicktoClose"))
        ToolTip.SetToolTip(panelCaptureImage, LocRM.GetString("ToolTipTakePicture"))
        ToolTip.SetToolTip(panelZoom, LocRM.GetString("ToolTipZoom"))
        ToolTip.SetToolTip(panelVideo, LocRM.GetString("ToolTipVideo"))

        ReportCameraZoomState()

        'image indicator
        info = Notify.TicCmdObj.getImageInfo()
        ' getImageInfo returns images taken at index 0 and image capacity at index 1, so 3 taken
        ' of 50 shows as "3\50". VB does not escape the backslash, so it appears as typed.
        Dim numImg As Integer = CInt(info(0))
        Dim numImgAval As Integer = CInt(info(1))
        lblImageInfo.Text = numImg.ToString & "\" & numImgAval.ToString

        If dspParams.MPEG4StreamingVideo = True Then
            lblReportStreamingState.Text = "On"
        Else
            lblReportStreamingState.Text = ""
        End If
        dspParams = Nothing
    End Sub

    ''' <summary>
    ''' Reads the settings with flag True, the same flag that panelZoom_Click uses when writing them
    ''' back. It maps neither flag to a blank label, only ZoomX2 to "x2", and any other case,
    ''' including both flags set, to "x4". Only ValmeRixException is caught and shown.
    ''' </summary>
    Private Sub ReportCameraZoomState()

        Try
            Dim dpsSettings As DisplaySettings = Notify.TicCmdObj.getDisplaySettings(True)
            If dpsSettings.ZoomX2 = False And dpsSettings.ZoomX4 = False Then
                lblZoomState.Text = ""
            ElseIf dpsSettings.ZoomX2 = True And dpsSettings.ZoomX4 = False Then
                lblZoomState.Text = "x2"
            Else
                lblZoomState.Text = "x4"
            End If
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Public Sub initialisePic(ByVal Thumb As ImageThumbnail)
        selectedThumb = Thumb
        ' The old menu is detached from picBox before it is disposed, so picBox never keeps a
        ' disposed menu.
        If Not thumbContextMenu Is Nothing Then
            Me.picBox.ContextMenu = Nothing
            thumbContextMenu.Dispose()
        End If
        thumbContextMenu = New ThumbMenu(Thumb, True) ' true for thumb in a form
        Me.picBox.Image = CType(Thumb.getImage.ImageforDisplay, Image)
        Me.picBox.ContextMenu = thumbContextMenu
        selectedThumb.Selected = True
        Me.Cursor = Cursors.Default
        ' Re-enables only the capture and zoom panels that a capture disabled. panelVideo is
        ' managed by its own handler.
        Me.panelCaptureImage.Enabled = True
        Me.panelCaptureImage.Cursor = Cursors.Hand
        Me.panelZoom.Enabled = True
        Me.panelZoom.Cursor = Cursors.Hand

    End Sub

    Private Sub panelCaptureImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelCaptureImage.Click

        Dim info As New ArrayList()
        Dim checkversion As New checkPICcodeVersion()

        ' When not connected, nothing is sent and an error popup shows for 4000 ms.
        If CInt(ConnectionState.CurrentState) = ConnectionState.State.connected Then
            Try
                ' Both panels are disabled before any command so a second click cannot start
                ' another capture. picBox is cleared so the old picture is not mistaken for the
                ' new one.
                Me.panelCaptureImage.Enabled = False
                Me.panelCaptureImage.Cursor = Cursors.No
                Me.panelZoom.Enabled = False
                Me.panelZoom.Cursor = Cursors.No
                picBox.Image = Nothing
                info = Notify.TicCmdObj.getImageInfo()
                Dim numImg As Integer = CInt(info(0))
                Dim numImgAval As Integer = CInt(info(1))
                ' Capture only runs while images taken are below capacity. At "50\50" the
                ' NoMoreMemory message is shown instead.
                If numImg < numImgAval Then
                    Cursor = Cursors.WaitCursor
                    Notify.TicCmdObj.captureImage()

                    'get image
                    If chShowImage.Checked = True Then

                        ' The version check runs before the thumbnail fetch. The progress bar is
                        ' reset to 0 and given its maximum so the fetch of picture number
                        ' getnumPics() can report progress. The panels are not re-enabled on this
                        ' path.
                        checkversion.checkPICversion()
                        checkversion = Nothing 'unload the form
                        GuiFactory.getInstance.getProgressBar.Value = 0
                        GuiFactory.getInstance.getProgressBar.Maximum = 38436
                        savedthumbs.getSingleThumbnail(Notify.TicCmdObj.getnumPics(), True)
                    Else
                        ' When the image is not to be shown, the popup confirms for 1000 ms and
                        ' the panels are re-enabled at once.
                        TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
                        Cursor = Cursors.Default
                        Me.panelCaptureImage.Enabled = True
                        Me.panelCaptureImage.Cursor = Cursors.Hand
                        Me.panelZoom.Enabled = True
                        Me.panelZoom.Cursor = Cursors.Hand
                    End If

                    ' The counter is re-read after the capture, so "3\50" becomes "4\50" when the
                    ' device counts the new image.
                    info = Notify.TicCmdObj.getImageInfo()
                    Dim nImg As Integer = CInt(info(0))
                    Dim nImgAval As Integer = CInt(info(1))
                    lblImageInfo.Text = nImg.ToString & "\" & nImgAval.ToString

                Else
                    MsgBox(LocRM.GetString("NoMoreMemory"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End If
            Catch ex As ValmeRixException
                ' A NAK gets its own localized message. Any other reason shows the full exception
                ' text. Either way the panels are re-enabled.
                If ex.getReason = ValmeRixException.Reason.NAK_RECEIVED Then
                    MsgBox(LocRM.GetString("msgCaptureNak"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Else
                    MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End If
                Cursor = Cursors.Default
                Me.panelCaptureImage.Enabled = True
                Me.panelCaptureImage.Cursor = Cursors.Hand
                Me.panelZoom.Enabled = True
                Me.panelZoom.Cursor = Cursors.Hand
            End Try
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If

    End Sub
    ''' <summary>
    ''' The outer Finally re-enables both panels on every exit, including the Exit Sub when zoom is
    ''' unavailable and any exception the inner Catch does not handle. After Exit Sub, the zoom
    ''' label refresh at the end is skipped.
    ''' </summary>
    Private Sub panelZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelZoom.Click
        If CInt(ConnectionState.CurrentState) = ConnectionState.State.connected Then
            Try
                Try
                    ' Settings are read twice, with flag False and with flag True. Zoom is refused
                    ' if either read has neither authorisation. x2S and x4S come from the False
                    ' read and steer the choice below.
                    Dim dpsSettings As DisplaySettings = Notify.TicCmdObj.getDisplaySettings(False)
                    Dim x2S As Boolean = dpsSettings.ZoomX2Authorisation
                    Dim x4S As Boolean = dpsSettings.ZoomX4Authorisation
                    dpsSettings = Notify.TicCmdObj.getDisplaySettings(True)
                    If (x2S = False And x4S = False) Or (dpsSettings.ZoomX2Authorisation = False And dpsSettings.ZoomX4Authorisation = False) Then
                        'the camera does not have zoom
                        TicMessage.PopupErrorMsgBox(LocRM.GetString("zoomDisabled"), 3000)
                        Exit Sub
                    Else
                        Me.panelCaptureImage.Enabled = False
                        Me.panelCaptureImage.Cursor = Cursors.No
                        Me.panelZoom.Enabled = False
                        Me.panelZoom.Cursor = Cursors.No
                        Cursor.Current = Cursors.WaitCursor

                        ' If only x2 is authorised, ZoomX2 toggles between off and x2. If only x4
                        ' is authorised, ZoomX4 toggles. If both are authorised: from no zoom it
                        ' goes to x2 when x2S, else x4. From x2 it clears x2 and sets x4 when x4S,
                        ' otherwise it ends with no zoom. Any other state flips ZoomX4, so x4 goes
                        ' to none and both-set goes to x2.
                        If dpsSettings.ZoomX4Authorisation = False Then
                            'remote control set to toggle Zoom x2
                            dpsSettings.ZoomX2 = Not dpsSettings.ZoomX2
                        ElseIf dpsSettings.ZoomX2Authorisation = False Then
                            'remote control set to toggel zoom x4
                            dpsSettings.ZoomX4 = Not dpsSettings.ZoomX4
                        Else
                            'remote control set to toggle between Zoom X2 and zoom x4
                            If (dpsSettings.ZoomX2 = False And dpsSettings.ZoomX4 = False) Then
                                'no zoom is set , so either x2 or x4
                                If x2S = True Then
                                    dpsSettings.ZoomX2 = Not dpsSettings.ZoomX2
                                Else
                                    dpsSettings.ZoomX4 = Not dpsSettings.ZoomX4
                                End If
                            ElseIf (dpsSettings.ZoomX2 = True And dpsSettings.ZoomX4 = False) Then
                                'Zoom x2 is set, so alternate to zoom x4
                                dpsSettings.ZoomX2 = Not dpsSettings.ZoomX2
                                If x4S = True Then
                                    dpsSettings.ZoomX4 = Not dpsSettings.ZoomX4
                                End If
                            Else
                                'zoom x4 is set so alternate to zoom x2
                                dpsSettings.ZoomX4 = Not dpsSettings.ZoomX4
                            End If
                        End If
                        ' compile turns the edited settings into what setDisplaySettings sends,
                        ' using the same True flag as the read.
                        Notify.TicCmdObj.setDisplaySettings(True, dpsSettings.compile)
                        Cursor.Current = Cursors.Default
                        TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
                    End If
                Catch ex As ValmeRixException
                    Cursor.Current = Cursors.Default
                    MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End Try
            Finally
                Me.panelCaptureImage.Enabled = True
                Me.panelCaptureImage.Cursor = Cursors.Hand
                Me.panelZoom.Enabled = True
                Me.panelZoom.Cursor = Cursors.Hand
            End Try
            Call ReportCameraZoomState()
        Else
            'not connected 
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Holds the negated press point inside the form. MouseMove adds it to the screen mouse
    ''' position, so the grabbed point stays under the pointer.
    ''' </summary>
    Private mouse_offset As Point
    Private Sub frmRemoteControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmRemoteControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' The form only moves while the left button is held. Any other button's motion is ignored.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            doMouseMove(mouse_offset.X, mouse_offset.Y)
        End If
    End Sub

    Private Sub frmRemoteControl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Pressing at (30,10) stores (-30,-10). With the pointer later at screen (500,400), the
        ' form moves to (470,390).
        mouse_offset = New Point(-e.X, -e.Y)
        Cursor.Current = Cursors.NoMove2D
    End Sub

    Private Sub picBox_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picBox.DragEnter
        ' Only file drops get the Copy effect. Anything else keeps the default None, so it cannot
        ' be dropped.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Dim selectedThumb As ImageThumbnail
    Dim thumbContextMenu As ThumbMenu
    Private Sub picBox_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picBox.DragDrop
        Dim i As Integer = 0
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Cursor = Cursors.WaitCursor
            Try
                Dim MyFiles As String
                Dim newPic As TicImage
                Dim newThumb As ImageThumbnail
                ' Only the first dropped file (index 0) is loaded, and any others are ignored.
                MyFiles = e.Data.GetData(DataFormats.FileDrop)(i)
                newPic = New TicImage(MyFiles)
                newThumb = New ImageThumbnail(newPic, False)
                ' Any failure to load or display the file is swallowed, so the drop simply does
                ' nothing and the cursor is reset.
                Me.initialisePic(newThumb)
            Catch ex As Exception
                'do nothing for now - otherwise exception will halt explorer...
            End Try
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub doMouseMove(ByVal x As Integer, ByVal y As Integer)
        Dim mouse_pos As Point
        mouse_pos = New Point()
        ' MousePosition is in screen coordinates, which is what Location expects for a top-level
        ' form.
        mouse_pos = MousePosition
        mouse_pos.Offset(x, y)
        MyBase.Location = mouse_pos
    End Sub

    Private Sub panelStreamVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelVideo.Click

        ' The streaming state is refreshed before the connection check, because it decides which
        ' state to request.
        Dim dspParam As New DSPParameters()
        dspParam.refresh()

        If CInt(ConnectionState.CurrentState) = ConnectionState.State.connected Then
            Try
                Me.panelVideo.Enabled = False
                Me.panelVideo.Cursor = Cursors.No
                Cursor.Current = Cursors.WaitCursor
                ' Requests the opposite of the current streaming state. The state is then re-read
                ' instead of assumed, so the label shows what the device reports.
                Notify.TicCmdObj.setStreamingStatus(Not dspParam.MPEG4StreamingVideo)

                'set label text
                dspParam.refresh()
                If dspParam.MPEG4StreamingVideo = True Then
                    lblReportStreamingState.Text = "On"
                Else
                    lblReportStreamingState.Text = ""
                End If
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Catch ex As ValmeRixException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Finally
                ' Only panelVideo is disabled by this handler. Finally restores it whether the
                ' toggle succeeded or threw.
                Me.panelVideo.Enabled = True
                Me.panelVideo.Cursor = Cursors.Hand
            End Try
        Else
            'not connected 
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If

    End Sub

    Private ticTimer As New TicControlLibrary.TicTimer()
    ''' <summary>
    ''' Used by the capture handler to fetch the single new thumbnail after a capture.
    ''' </summary>
    Private savedthumbs As New ThumbnailPanel()
    ''' <summary>
    ''' A single ToolTip component serves all four tooltips set in the Load handler.
    ''' </summary>
    Friend WithEvents ToolTip As New System.Windows.Forms.ToolTip()
End Class
End Namespace
