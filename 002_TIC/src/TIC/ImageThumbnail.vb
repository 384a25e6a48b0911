Namespace TIC
''' <summary>
''' One image of the viewer: the picture of a TicImage with its name and capture date and time
''' beneath, laid out as the exported bitmap is (TicImage.getImageforExport). A click selects or
''' deselects it; its context menu is a ThumbMenu.
''' </summary>
Public Class ImageThumbnail
    Inherits System.Windows.Forms.UserControl

#Region " Fields "

    Private m_image As TicImage
    Private m_selected As Boolean = False
    Private m_menu As ThumbMenu

    Private Shared ReadOnly COLOUR_NORMAL As Color = Color.AliceBlue
    Private Shared ReadOnly COLOUR_SELECTED As Color = Color.SteelBlue

#End Region

#Region " Component Designer generated code "

    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picImage.Location = New System.Drawing.Point(20, 15)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(IMAGE_DISPLAY_WIDTH, IMAGE_DISPLAY_HEIGHT)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(20, 260)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(THUMB_LABEL_WIDTH, THUMB_LABEL_HEIGHT)
        Me.lblInfo.TabIndex = 1
        '
        'ImageThumbnail
        '
        Me.BackColor = COLOUR_NORMAL
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.lblInfo)
        Me.Name = "ImageThumbnail"
        Me.Size = New System.Drawing.Size(THUMB_PANE_WIDTH, THUMB_PANE_HEIGHT)
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Constructors "

    ''' <summary>
    ''' inForm is True when the thumbnail is shown in a form of its own (zoom, remote control)
    ''' rather than in the viewer's thumbnail panel; it decides what the context menu offers.
    ''' </summary>
    Public Sub New(ByVal image As TicImage, ByVal inForm As Boolean)
        MyBase.New()
        InitializeComponent()

        m_menu = New ThumbMenu(Me, inForm)
        Me.ContextMenu = m_menu
        picImage.ContextMenu = m_menu
        lblInfo.ContextMenu = m_menu

        setImage(image)
    End Sub

#End Region

#Region " Properties "

    Public Property Selected() As Boolean
        Get
            Return m_selected
        End Get
        Set(ByVal value As Boolean)
            m_selected = value
            If m_selected Then
                Me.BackColor = COLOUR_SELECTED
                lblInfo.ForeColor = Color.White
            Else
                Me.BackColor = COLOUR_NORMAL
                lblInfo.ForeColor = Color.Black
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text under the picture, also written on an exported bitmap: the image's name, then
    ''' its capture date and time in the order the header gives them.
    ''' </summary>
    Public ReadOnly Property Description() As String
        Get
            Dim h As TicImageHeader = m_image.Header
            Return m_image.Name & vbCrLf & _
                String.Format("{0:00}/{1:00}/{2:0000}  {3:00}:{4:00}:{5:00}", h.DateDays, h.DateMonths, h.DateYears, h.TimeHours, h.TimeMin, h.TimeSecs)
        End Get
    End Property

#End Region

#Region " Methods "

    Public Function getImage() As TicImage
        Return m_image
    End Function

    ''' <summary>
    ''' Shows the image as its palette now draws it.
    ''' </summary>
    Public Sub setImage(ByVal image As TicImage)
        Dim oldPicture As Image = picImage.Image
        m_image = image
        picImage.Image = CType(image.ImageforDisplay, Image)
        lblInfo.Text = Description
        If oldPicture IsNot Nothing Then
            oldPicture.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Releases the picture and the image data before the thumbnail is thrown away.
    ''' </summary>
    Public Sub clear()
        Dim oldPicture As Image = picImage.Image
        picImage.Image = Nothing
        If oldPicture IsNot Nothing Then
            oldPicture.Dispose()
        End If
        m_image.clear()
    End Sub

#End Region

#Region " Event Callbacks "

    Private Sub thumb_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, picImage.MouseClick, lblInfo.MouseClick
        If e.Button = MouseButtons.Left Then
            Selected = Not Selected
        End If
    End Sub

#End Region

End Class
End Namespace
