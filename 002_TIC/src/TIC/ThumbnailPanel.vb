Imports System
Imports System.Windows.Forms
Imports System.Collections
Imports System.IO
Imports TicThreading
Imports Balloon.NET
Namespace TIC
''' <summary>
''' A panel that shows ImageThumbnail controls in a two-column grid. Every child is expected to be
''' an ImageThumbnail, because the sort, tidy and delete code casts or skips on that basis.
''' </summary>
Public Class ThumbnailPanel
    Inherits Panel

    Private WithEvents singleImageWorker As BackgroundWorker
    Private WithEvents multiImageWorker As BackgroundWorker
    Private numPics As Integer
    ''' <summary>
    ''' Kept in fields so the progress handler can show the position within the chosen range.
    ''' </summary>
    Private firstPic As Integer
    Private lastPic As Integer
    ''' <summary>
    ''' The range dialog of the last range download, made and shown on the window's thread.
    ''' </summary>
    Private rangeForm As frmImageDownloadRange
    ''' <summary>
    ''' The last thumbnail built by a worker. It is written on the background thread and read by the
    ''' completion handler and GetImage.
    ''' </summary>
    Private image As ImageThumbnail
    '*
    ' Description: The panel that contains all image thumbnails
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 27/06/06     Don't ask user for save location for each picture when downloading all images
    '*
    Private imageList As New ArrayList

    Private remoteControlImage As Boolean

    'textresource variables
    Private language As New Language
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Return codes of determineVersionCompatibility.
    ''' </summary>
    Const IMAGE_VERSION_OK As Integer = 0
    Const IMAGE_VERSION_OLD As Integer = 1
    Const IMAGE_VERSION_NEW As Integer = 2

    '
    ' Modification history:
    '
    ' Date         Reason
    ' 24/01/06     CR0008  Code to change maxsize settings properly
    '*

    Sub New(ByVal cmd As TicCommands)
        '-- Default Values
        Me.Size = New System.Drawing.Size(1000, 1000)
        '-- Default Values : End
    End Sub
    Sub New()
        '-- Default Values
        Me.Size = New System.Drawing.Size(800, 600)
        '-- Default Values : End
    End Sub


    Public ReadOnly Property GetImage() As ImageThumbnail
        Get
            Return Me.image
        End Get
    End Property

    
    '*
    ' Description: Gets the camera thumbnail and start the downloading progress
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 25/07/05     Corrected menu problem associated with pausing a download
    ' 11/09/05     Inc CR0004 - don't ask for save location on image download
    '*
    Public Sub getSingleThumbnail(ByVal imgNum As Integer, ByVal remoteControlImage As Boolean)
        Me.remoteControlImage = remoteControlImage
        ' The worker is created once and reused. Assigning to the WithEvents field attaches the
        ' Handles methods.
        If singleImageWorker Is Nothing Then
            singleImageWorker = New BackgroundWorker
            singleImageWorker.WorkerReportsProgress = True
            singleImageWorker.WorkerSupportsCancellation = True
        End If
        ' RunWorkerAsync throws InvalidOperationException if the worker is still busy, so a new
        ' download must wait for RunWorkerCompleted.
        singleImageWorker.RunWorkerAsync(imgNum)
    End Sub

    Public Sub getAllThumbnails()
        If multiImageWorker Is Nothing Then
            multiImageWorker = New BackgroundWorker
            multiImageWorker.WorkerReportsProgress = True
            multiImageWorker.WorkerSupportsCancellation = True
        End If
        multiImageWorker.RunWorkerAsync()
    End Sub

    '*
    ' Description: Cancels the image transfer current in progress
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 27/06/06     Don't ask user for save location for each picture when downloading all images
    '*
    Public Sub cancel(ByVal singleImage As Boolean)
        ' The matching worker must already exist from an earlier getSingleThumbnail or
        ' getAllThumbnails call, or this throws NullReferenceException.
        If singleImage = True Then
            singleImageWorker.CancelAsync()
        Else
            multiImageWorker.CancelAsync()
        End If
    End Sub

    '*
    ' Description: Starts the downloading progress
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 25/07/05     Corrected menu problem associated with pausing a download
    ' 29/08/05     Inc CR0004 - don't ask for save location on image download
    '*
    Private Sub singleDownload(ByVal imgNum As Integer)
        language.load()
        onWindowThread(AddressOf showSingleDownload)

        '
        ' Added for single image transfer whilst connected - 
        ' This then ensure the image list is cleared dowel before single images are added back into the thumbnail panel
        ' Not clearing list then results in the images being duplicated when RC is open and images downloaded
        ' - stop user inadvertently duplicating images within the thumbnail panel
        image = Nothing
        Me.singleImageWorker.ReportProgress(imgNum)

        Notify.TicCmdObj.isDSPReady()
        image = New ImageThumbnail(Notify.TicCmdObj.getPicture(imgNum), False)
    End Sub

    '*
    ' Description: Starts downloading all pictures from camera
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 24/03/05     Ensure WaitCursor is displayed during retrieval
    ' 24/03/05     Show cancel link even if cancel button is disabled
    ' 25/07/05     Corrected menu problem associated with pausing a download
    ' 25/07/05     CR0014: Show progress in info bar
    ' 22/08/05     Cannot have more than 100 images on thumbnail panel
    ' 29/08/05     Inc CR0004 - don't ask for save location on image download
    ' 05/09/05     Report error in debug loop
    ' 13/04/05     Inc CR0152 - don't increase the exception number every time 
    ' 01/08/06     Don't allow the download range to be more than 100 images
    '*
    Private Sub fullDownload()
        Dim intExceptionError As Integer = 0
        Dim exceptionString As String
        Dim Form As frmImageDownloadRange

        language.load()

        '+++ Fix 24/03/2005
        '    Ensure WaitCursor remains visible until download is completed
        '+++

        ' Get total num pics
        numPics = Notify.TicCmdObj.getnumPics()
        ' The main window's controls and the range dialog belong to the window's thread.
        onWindowThread(AddressOf showRangeDialog)
        Form = rangeForm

        firstPic = Form.getImageDownloadStart
        lastPic = Form.getImageDownloadEnd
        ' Both ends of the range are inclusive, so first 3 and last 7 give 5 pictures.
        numPics = lastPic - firstPic + 1

        ' cancel(False) only sets CancellationPending on this same worker. Exit Sub is what
        ' actually ends the run.
        If Form.errorSelection = True Then
            Call Me.cancel(False)
            Exit Sub
        End If

        'No reason for there to be more than 100 images
        If (GuiFactory.getInstance.getThumbPanel.imageCount + numPics) > MAXIMUM_IMAGES Then
            Call Me.cancel(False)
            onWindowThread(AddressOf showTooManyImages)
            Exit Sub
        End If

        For cnt As Integer = firstPic To lastPic
            Try
                ' Cancellation is checked only between pictures, so a picture already being read
                ' always finishes first.
                If multiImageWorker.CancellationPending Then Exit For
                '
                'Change to ensure that cancel button activated for full download as it does for 
                ' Single download
                'This is an attempt to ensure that the image download is taking place
                image = Nothing

                '' CR 0014: Report current progress
                multiImageWorker.ReportProgress(cnt)

                Notify.TicCmdObj.isDSPReady()

                onWindowThread(AddressOf showProgressBar)

                image = New ImageThumbnail(Notify.TicCmdObj.getPicture(cnt), False)

                ' The add() function calls InvokeRequired, as it is called from
                ' a background thread, it will return TRUE and the control is
                ' invoked
                add(image)

                multiImageWorker.ReportProgress(cnt)


            Catch ex As Exception
                ' Retry if no response from camera


                If intExceptionError < 3 Then
                    intExceptionError = intExceptionError + 1
                    'Solves exception code 24 and increment to next image so previous image pull repeated
                    cnt = cnt - 1

                Else
                    exceptionString = ex.ToString


                    ' This compares the whole ToString text, so the message must match the
                    ' localized resource strings exactly. The thrown exception ends the worker and
                    ' is shown through e.Error in onMultiRunWorkerCompleted.
                    If exceptionString = LocRM.GetString("ExceptionNoResonseFromCamera") & vbCrLf & "(" & LocRM.GetString("ExceptionErrorID") & ": 24)" Then
                        Throw New Exception(LocRM.GetString("PLEASE TRY") & " " & LocRM.GetString("IMAGEDOWNLOADSPEED") & " 115k2" & vbCrLf & vbCrLf & LocRM.GetString("CLICK") & " -> " & LocRM.GetString("TOOLS") & " -> " & LocRM.GetString("IMAGEDOWNLOADSPEED"))
                    Else
                        Throw New Exception(ex.ToString)
                    End If

                End If
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Runs work on the main window's thread and waits for it. The download workers change the
    ''' window's controls and show the range dialog through this; Mono's WinForms garbles them
    ''' (the menu bar first) when another thread does.
    ''' </summary>
    Private Sub onWindowThread(ByVal work As MethodInvoker)
        GuiFactory.getInstance.Invoke(work)
    End Sub

    Private Sub showSingleDownload()
        GuiFactory.getInstance.EnableCameraFeatures(False, True)
        GuiFactory.getInstance.getCancelLink.Visible = False
        GuiFactory.getInstance.setCursor(Cursors.WaitCursor)

        GuiFactory.getInstance.getProgressBar.Visible = True
    End Sub

    Private Sub showRangeDialog()
        GuiFactory.getInstance.EnableCameraFeatures(False, True)
        ' Only range downloads show the cancel link; the single download hides it.
        GuiFactory.getInstance.getCancelLink.Visible = True
        GuiFactory.getInstance.setCursor(Cursors.WaitCursor)

        rangeForm = New frmImageDownloadRange()
        rangeForm.setMaxIamges = numPics
        rangeForm.setCurrentImage = GuiFactory.getInstance.ImgNum.Value
        rangeForm.ShowDialog()
    End Sub

    Private Sub showTooManyImages()
        MsgBox(LocRM.GetString("CANVAS_ERR_MSG1") & vbCrLf & vbCrLf & LocRM.GetString("CANVAS_ERR_MSG2"), MsgBoxStyle.Critical, LocRM.GetString("CANVAS_ERROR_TITLE"))
    End Sub

    Private Sub showProgressBar()
        GuiFactory.getInstance.getProgressBar.Visible = True
    End Sub

    '*
    ' Description: Background worker calls method to download single image
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    '*
    Private Sub onSingleDoWork(ByVal sender As Object, _
    ByVal e As DoWorkEventArgs) Handles singleImageWorker.DoWork

        Me.singleDownload(CInt(e.Argument))
    End Sub
    '*
    ' Description: Background worker calls method to download all images
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    '*
    Private Sub onMultiDoWork(ByVal sender As Object, _
    ByVal e As DoWorkEventArgs) Handles multiImageWorker.DoWork

        Me.fullDownload()
    End Sub

    '*
    ' to draw after the download has finished don't draw the whole thing once it is finished
    '*
    Private Sub onSingleRunWorkerCompleted(ByVal sender As Object, _
    ByVal e As RunWorkerCompletedEventArgs) Handles singleImageWorker.RunWorkerCompleted
        GuiFactory.getInstance.setCursor(Cursors.Default)
        GuiFactory.getInstance.getCancelLink.Visible = False

        ' Camera features are enabled again whatever the outcome, matching the disable at the
        ' start of each download.
        GuiFactory.getInstance.EnableCameraFeatures(True, True)

        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show("Cancelled")
        Else
            ' The add() function calls InvokeRequired, as it is called from
            ' a background thread, it will return TRUE and the control is
            ' invoked
            add(image)
            ' remoteControlImage was stored by getSingleThumbnail so this handler knows where to
            ' send the image.
            If remoteControlImage = True Then
                GuiFactory.getInstance.getRemoteControl.initialisePic(image)
            Else
                GuiFactory.getInstance.UpdateDisplay()
            End If

            GuiFactory.getInstance.getProgInfoBar().Text = ""
            GuiFactory.getInstance.getProgressBar.Visible = False
            GuiFactory.getInstance.getProgInfoBar().Refresh()
        End If
    End Sub

    Private Sub onMultiRunWorkerCompleted(ByVal sender As Object, _
    ByVal e As RunWorkerCompletedEventArgs) Handles multiImageWorker.RunWorkerCompleted
        GuiFactory.getInstance.setCursor(Cursors.Default)
        GuiFactory.getInstance.getCancelLink.Visible = False

        GuiFactory.getInstance.EnableCameraFeatures(True, True)

        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Cancelled Then
            MessageBox.Show("Cancelled")
        Else

            GuiFactory.getInstance.UpdateDisplay()

            GuiFactory.getInstance.getProgInfoBar().Text = ""
            GuiFactory.getInstance.getProgressBar.Visible = False
            GuiFactory.getInstance.getProgInfoBar().Refresh()
        End If
    End Sub

    '*
    ' Description: updates the progress information
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 25/07/05     Initial Revision - separately update information for single and multiple downloads
    '*
    Private Sub onSingleProgressChanged(ByVal sender As Object, _
                                  ByVal e As ProgressChangedEventArgs) _
    Handles singleImageWorker.ProgressChanged
        GuiFactory.getInstance.getProgInfoBar().Text = LocRM.GetString("DownloadingPicture") & " " & e.ProgressPercentage.ToString
        GuiFactory.getInstance.getProgInfoBar().Refresh()
    End Sub

    Private Sub onMultiProgressChanged(ByVal sender As Object, _
                                  ByVal e As ProgressChangedEventArgs) _
    Handles multiImageWorker.ProgressChanged
        ' ProgressPercentage carries the camera picture number, not a percentage. For picture 7 in
        ' range 5 to 12 this shows "3 of 8".
        GuiFactory.getInstance.getProgInfoBar().Text = LocRM.GetString("DownloadingPicture") & " " & (e.ProgressPercentage - firstPic + 1).ToString & " " & LocRM.GetString("Of") & " " & (lastPic - firstPic + 1).ToString
        GuiFactory.getInstance.getProgInfoBar().Refresh()
    End Sub
    '#
    ' Description: Opens directory containing files
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 11/03/05     All downloads read from one default folder not 
    '              recreating camera directory structure
    '#
    Public Function createFromFolder(ByVal path As String, ByRef imgFormatOK As Boolean) As Integer
        Dim fileNum As Integer = 0

        ' Array collection holding all the .tic file
        Dim picDirectory As ArrayList = New ArrayList
        ' With a three-character extension pattern, GetFiles also matches longer extensions that
        ' begin with ".tic".
        Dim pictureFolder() As String = Directory.GetFiles(path, "*.tic")
        Dim Result As Integer
        Dim currentImage As TicImage
        Dim currentThumbnail As ImageThumbnail

        imgFormatOK = True

        ' Add a thumbnail for each file in the folder
        For Each s As String In pictureFolder
            ' This counts every file found, including those with an incompatible version, so it
            ' equals the length of pictureFolder.
            fileNum += 1

            currentImage = New TicImage(s.ToString)

            Result = determineVersionCompatibility(currentImage)

            picDirectory.Add(New ImageThumbnail(currentImage, False))

            ' Once any file is older or newer than 0.2, the flag stays False, but that file's
            ' thumbnail is still added.
            If imgFormatOK And (Result = IMAGE_VERSION_OLD Or Result = IMAGE_VERSION_NEW) Then imgFormatOK = False

            ' Increment progressbar
            GuiFactory.getInstance.getProgressBar.PerformStep()
        Next

        ' Add pictures to the panel in order
        picDirectory.Sort(New imageChronologicalOrder(getDateformat))

        For Each currentThumbnail In picDirectory
            Me.add(currentThumbnail)
        Next
        Return fileNum
    End Function

    '*
    ' Description: Counts the image files in a folder
    '*
    Public Function getNumTICFilesinFolder(ByVal path As String) As Integer
        Dim ticFiles() As String = Directory.GetFiles(path, "*.tic")

        Return ticFiles.Length
    End Function

    '*
    ' Description: Open up one image from a folder and generates thumbnail.  Also calls method to 
    '              compare version and converts if necessary
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    '*
    Public Function createFromFile(ByVal path As String) As Integer
        ' Create the control collection used for adding thumbnail panels
        Dim controls As New Control.ControlCollection(Me)

        ' Load the file from the directory
        Dim ticImage As TicImage = New TicImage(path)

        ' Create the panel, be sure not to generate the thumbnail
        Dim thumbnailPanel As New ImageThumbnail(ticImage, False)
        Dim Result As Integer
        ' This is used as we are expecting a single pane, as opposed 
        ' to calling GetImages() from a separate thread
        Me.add(thumbnailPanel)

        ' The thumbnail is already on the panel before its version is checked, and the caller acts
        ' on the returned code.
        Result = determineVersionCompatibility(ticImage)

        Return Result

    End Function

    '*
    ' Description: determines if images within version 1.2 and if so updates version
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 13/04/06     Adjust comparison so that any images before V1.2 can be converted
    ' 13/04/06     Adjust comparison so that images above V1.2 can be cancelled
    '*
    Public Function determineVersionCompatibility(ByVal image As TicImage) As Integer
        ' Only issue 0.2 counts as OK. For example, 0.1 or any negative major issue is old, while
        ' 0.3 or 1.0 is new.
        If image.MajorIssue < 0 Or (image.MajorIssue = 0 And image.MinorIssue < 2) Then
            Return IMAGE_VERSION_OLD
        ElseIf image.MajorIssue > 0 Or (image.MajorIssue = 0 And image.MinorIssue > 2) Then
            Return IMAGE_VERSION_NEW
        End If
        Return IMAGE_VERSION_OK
    End Function

    '*
    ' Description: Thread invoking callback routines
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    ' 12/08/05     Code to set size of panel on addition of all thumbnails
    '*
    Private Sub add(ByVal pic As ImageThumbnail)
        ' Invoke is synchronous, so the background loop waits until the thumbnail is placed on the
        ' UI thread before it reads the next picture.
        If Me.InvokeRequired Then
            Dim d As New addImageCallBack(AddressOf add)
            Me.Invoke(d, New Object() {pic})

        Else
            Dim x As Integer
            Dim y As Integer

            ' Calculate the next grid location if the panel were to be 2 columns wide
            ' this calculates the row the next thumbnail will fit into
            ' or more accurately:	newThumbnail = no of thumbnails added
            ' y pos in pixels	   = (newThumbnail \ 2) * thumbHeight + padding
            x = Me.Controls.Count
            ' Controls.Count is the zero-based index of the new thumbnail, and x holds that count
            ' until it is overwritten below. Each row holds two thumbnails 347 pixels apart with a
            ' 20 pixel top margin. For count 5, y = 2 * 347 + 20 = 714.
            y = CInt(Math.Floor(x / 2) * 347 + 20)
            ' An even index goes to the left column and an odd index to the right. For count 5, x
            ' = 1 * 400 + 60 = 460, and count 0 gives (60, 20).
            x = (x Mod 2) * 400 + 60

            ' Set the location of the thumbail
            pic.Location = New System.Drawing.Point(x, y)

            '*
            ' Modification history:
            '
            ' Date         Reason
            ' 12/08/06     Code to set size of panel on addition of all thumbnails
            '*

            ' Add the thumbnail to the panel
            Me.Controls.Add(pic)

            ' Only the first row has y below 347, where y is 20. Otherwise the panel grows to the
            ' new row's top plus one row. For y = 714 the height is 1061.
            If y < 347 Then
                Me.Size = New System.Drawing.Size(860, 347)
            Else
                'resize the panel to fill the new thumbnail
                Me.Size = New System.Drawing.Size(860, y + 347)
            End If

        End If
    End Sub

    Public Sub chronologicalSort()
        '*
        ' Description:  Sorts the current list of thumbnails into chronological order
        '
        ' Modification history:
        '
        ' Date         Reason
        ' 18/04/06     CR0152 - Addition of chronological sort button
        '*
        Dim currentList As New ArrayList
        Dim currentImage As ImageThumbnail

        Cursor.Current = Cursors.WaitCursor

        ' The loop variable is typed ImageThumbnail, so every child of the panel must be one; any
        ' other control makes the cast throw.
        For Each currentImage In Me.Controls
            currentList.Add(currentImage)
        Next

        ' Need to be careful in the use of this control...its used in dtc as well
        Me.Controls.Clear()

        currentList.Sort(New imageChronologicalOrder(getDateformat))
        ' Add pictures to the panel in order
        For Each currentImage In currentList
            Me.add(currentImage)
        Next

        Cursor.Current = Cursors.Default

    End Sub

    Public Sub tidyUp()
        'A method to reorder the thumbail panel after deletion of images
        'This stops the panel being so long

        Dim currentList As New ArrayList
        Dim currentImage As ImageThumbnail

        For Each currentImage In Me.Controls
            currentList.Add(currentImage)
        Next

        ' Need to be careful in the use of this control...its used in dtc as well
        Me.Controls.Clear()

        ' Add pictures to the panel in order
        For Each currentImage In currentList
            Me.add(currentImage)
        Next

    End Sub


    Public Sub clear()
        '*
        ' Modification history:
        '
        ' Date         Reason
        ' 11/03/05     Initial Revision
        ' 21/06/05     Inc CR0005
        ' 13/07/05     Correct numbering of progress bar
        '*
        Dim currentThumbnail As ImageThumbnail

        GuiFactory.getInstance.getProgressBar.Value = 0
        ' Each thumbnail steps the bar once, so the maximum is set to the thumbnail count before
        ' the loop.
        GuiFactory.getInstance.getProgressBar.Maximum = Me.Controls.Count

        For Each currentThumbnail In Me.Controls

            currentThumbnail.clear()

            ' Increment progressbar
            GuiFactory.getInstance.getProgressBar.PerformStep()
        Next

    End Sub


    Private Sub InitializeComponent()
        '*
        ' Modification history:
        '
        ' Date         Reason
        ' 11/03/05     Initial Revision
        '*
        Me.AutoScroll = True
        Me.Dock = DockStyle.Fill
    End Sub

    '*
    ' Description: delete individual thumbnail from panel
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 01/12/08     Initial Revision
    ' 20/03/09     Modificaiton to cope with deleting without viewing
    '*
    Public Function deleteThumbnail(ByVal thumbToDelete As ImageThumbnail) As Boolean
        ' Remove does not dispose the control, and it leaves a gap in the grid until tidyUp lays
        ' the panel out again.
        Me.Controls.Remove(thumbToDelete)

        Return deleteThumbnail
    End Function
    '*
    ' Description: delete batch of thumbnail from panel
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 15/07/09     Initial Revision
    '*
    Public Sub deleteSelection(ByVal deleteSelectionType As Boolean)
        Dim ImageCount, j, k As Integer
        Dim currentThumbnail As ImageThumbnail

        ' The count and item checks read GuiFactory's thumbnail panel but disposal uses
        ' Me.Controls, so this assumes Me is that panel.
        ImageCount = GuiFactory.getInstance.getThumbPanel.Controls.Count

        j = 0

        While j < ImageCount
            'Runs through the list after each disposal as the postion changes
            If TypeOf (GuiFactory.getInstance.getThumbPanel.Controls.Item(j)) Is ImageThumbnail Then
                currentThumbnail = GuiFactory.getInstance.getThumbPanel.Controls.Item(j)

                ' True deletes the selected thumbnails and False deletes the unselected ones.
                If currentThumbnail.Selected = deleteSelectionType Then
                    'This disposes the thumbnails then removesthem
                    Me.Controls.Item(j).Dispose()

                    ImageCount = GuiFactory.getInstance.getThumbPanel.Controls.Count

                    j = 0
                Else
                    j = j + 1
                End If
            End If

        End While

        For k = 1 To 5
            'The multiple garbage collects hanled some lingering parts of
            'memory
            GC.Collect()
        Next

        'This closes the gaps in the thumbanil panel
        GuiFactory.getInstance.getThumbPanel.tidyUp()

    End Sub

    '*
    ' Description: count number of thumbnail in panel
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 01/12/08     Initial Revision
    '*
    Public Function imageCount() As Integer

        imageCount = GuiFactory.getInstance.getThumbPanel.Controls.Count

        Return imageCount
    End Function
    '*
    ' Description: retrieve date format in order to sort chronologically
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 01/12/08     Initial Revision
    '*
    Private Function getDateformat() As Boolean
        Dim curCultureString As String
        Dim displaySetting As New DisplaySettings

        ' When disconnected, only the en-US and en-CA cultures select US order. When connected,
        ' the camera's own setting is read, which is a call to the camera each time a sort runs.
        If (ConnectionState.CurrentState = ConnectionState.State.disconnected) Then
            'This ascertains the PC culture to sort thumbnails in disconnect status
            curCultureString = Convert.ToString(System.Globalization.CultureInfo.CurrentCulture)

            If curCultureString = "en-US" Or curCultureString = "en-CA" Then
                getDateformat = True
            Else
                getDateformat = False
            End If
        Else
            'This obtains the date format set on the camera for use in sorting thumbnails
            displaySetting = Notify.TicCmdObj.getDisplaySettings(True)

            If displaySetting.DateFormatUS = True Then
                getDateformat = True
            Else
                getDateformat = False
            End If
        End If

    End Function

    '*
    ' Description: delegate definition for control invoke
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 11/03/05     Initial Revision
    '*
    Public Delegate Sub addImageCallBack(ByVal image As ImageThumbnail)

    '*
    ' Description: Used to sort images in date order
    '
    ' Modification history:
    '
    ' Date         Reason
    ' 18/04/06     CR0152 - Addition of chronological sort button
    '*
    Public Class imageChronologicalOrder

        Implements IComparer

        Private usDateFormat As Boolean

        Public Sub New(ByVal DateFormat As Boolean)
            usDateFormat = DateFormat
        End Sub

        ''' <summary>
        ''' x and y are late bound and must expose getImage.Header. Sorting uses the capture date
        ''' and time built from those header fields.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
           Implements IComparer.Compare
            Dim month1 As Integer
            Dim month2 As Integer
            Dim DateTime1 As DateTime
            Dim DateTime2 As DateTime

            If (usDateFormat) Then
                month1 = x.getImage.Header.DateMonths
                month2 = x.getImage.Header.DateDays
            Else
                month1 = x.getImage.Header.DateDays
                month2 = x.getImage.Header.DateMonths

            End If
            ' In US format the header's DateDays field is used as the month and DateMonths as the
            ' day; otherwise DateMonths is the month. For DateDays 12 and DateMonths 3, US gives 3
            ' December and non-US gives 12 March. The DateTime constructor throws
            ' ArgumentOutOfRangeException when the chosen month is above 12 or the day does not
            ' exist.
            DateTime1 = New DateTime(x.getImage.Header.DateYears, month2, month1, _
                                           x.getImage.Header.TimeHours, x.getImage.Header.TimeMin, x.getImage.Header.TimeSecs)
            If (usDateFormat) Then
                month1 = y.getImage.Header.DateMonths
                month2 = y.getImage.Header.DateDays
            Else
                month1 = y.getImage.Header.DateDays
                month2 = y.getImage.Header.DateMonths
            End If
            DateTime2 = New DateTime(y.getImage.Header.DateYears, month2, month1, _
                                           y.getImage.Header.TimeHours, y.getImage.Header.TimeMin, y.getImage.Header.TimeSecs)

            Return DateTime1.CompareTo(DateTime2)

        End Function

    End Class
End Class
End Namespace
