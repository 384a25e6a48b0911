Imports System.Drawing.Imaging

Namespace TIC
''' <summary>
''' The context menu of a thumbnail: zoom, colour palette, save as .tic, export the annotated
''' bitmap, delete. A thumbnail shown in a form of its own (inForm: the zoom window, the remote
''' control) is neither zoomed nor deleted from there.
''' </summary>
Public Class ThumbMenu
    Inherits System.Windows.Forms.ContextMenu

#Region " Fields "

    Private thumb As ImageThumbnail
    Private inForm As Boolean
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' One zoom window serves every thumbnail; closing it only hides it.
    ''' </summary>
    Private Shared zoomWindow As RALLEREX.ImageZoom

    Friend WithEvents mItmZoom As System.Windows.Forms.MenuItem
    Friend WithEvents mItmColourPalette As System.Windows.Forms.MenuItem
    Friend WithEvents mItmSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents mItmExport As System.Windows.Forms.MenuItem
    Friend WithEvents mItmDelete As System.Windows.Forms.MenuItem

#End Region

#Region " Constructors "

    Public Sub New(ByVal thumb As ImageThumbnail, ByVal inForm As Boolean)
        MyBase.New()
        Me.thumb = thumb
        Me.inForm = inForm

        mItmZoom = New System.Windows.Forms.MenuItem(LocRM.GetString("ThumbMenuZoom"))
        mItmColourPalette = New System.Windows.Forms.MenuItem(LocRM.GetString("StatusReportColScheme"))
        mItmSaveAs = New System.Windows.Forms.MenuItem(LocRM.GetString("mnuFileSaveAs"))
        mItmExport = New System.Windows.Forms.MenuItem(LocRM.GetString("ThumbMenuExport"))
        mItmDelete = New System.Windows.Forms.MenuItem(LocRM.GetString("ThumbMenuDelete"))

        If Not inForm Then
            Me.MenuItems.Add(mItmZoom)
        End If
        Me.MenuItems.Add(mItmColourPalette)
        Me.MenuItems.Add(mItmSaveAs)
        Me.MenuItems.Add(mItmExport)
        If Not inForm Then
            Me.MenuItems.Add("-")
            Me.MenuItems.Add(mItmDelete)
        End If
    End Sub

#End Region

#Region " Event Callbacks "

    Private Sub mItmZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmZoom.Click
        If zoomWindow Is Nothing OrElse zoomWindow.IsDisposed Then
            zoomWindow = New RALLEREX.ImageZoom
        End If
        zoomWindow.initialisePic(thumb)
        zoomWindow.Show()
        zoomWindow.Activate()
    End Sub

    ''' <summary>
    ''' The colour box redraws the thumbnails it changes; a picture box of a form showing this
    ''' thumbnail is redrawn here.
    ''' </summary>
    Private Sub mItmColourPalette_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmColourPalette.Click
        Dim colourBox As New frmColourBox(thumb)
        colourBox.ShowDialog()
        colourBox.Dispose()
        If inForm AndAlso TypeOf Me.SourceControl Is PictureBox Then
            CType(Me.SourceControl, PictureBox).Image = CType(thumb.getImage.ImageforDisplay, Image)
        End If
    End Sub

    Private Sub mItmSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmSaveAs.Click
        Dim saveDialog As New SaveFileDialog
        saveDialog.RestoreDirectory = True
        saveDialog.AddExtension = True
        saveDialog.DefaultExt = "tic"
        saveDialog.Filter = "TIC files (*.tic)|*.tic"
        saveDialog.Title = LocRM.GetString("mnuFileSaveAs")
        saveDialog.FileName = thumb.getImage.Name
        If saveDialog.ShowDialog = DialogResult.OK Then
            Try
                thumb.getImage.save(saveDialog.FileName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxFileAccessErr"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the picture with the thumbnail's text beneath it as a bitmap file.
    ''' </summary>
    Private Sub mItmExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmExport.Click
        Dim saveDialog As New SaveFileDialog
        saveDialog.RestoreDirectory = True
        saveDialog.AddExtension = True
        saveDialog.DefaultExt = "bmp"
        saveDialog.Filter = LocRM.GetString("ImageFileFormat") & " (*.bmp)|*.bmp"
        saveDialog.Title = LocRM.GetString("ThumbMenuExport")
        saveDialog.FileName = thumb.getImage.Name
        If saveDialog.ShowDialog = DialogResult.OK Then
            Try
                Dim exportImage As Image = thumb.getImage.getImageforExport(thumb.Description)
                exportImage.Save(saveDialog.FileName, ImageFormat.Bmp)
                exportImage.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxFileAccessErr"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes the thumbnail off the viewer and closes the gap it leaves.
    ''' </summary>
    Private Sub mItmDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmDelete.Click
        Dim panel As ThumbnailPanel = GuiFactory.getInstance.getThumbPanel
        panel.deleteThumbnail(thumb)
        thumb.clear()
        thumb.Dispose()
        panel.tidyUp()
    End Sub

#End Region

End Class
End Namespace
