' Shows a dialog where the user picks either the current image or a start-to-end range of images
' to download. The caller must set the image count and current image through the write-only
' properties before showing the form, because the Load handler copies them into the spin controls'
' limits and text. After the form closes, the caller reads the chosen start and end, and the error
' flag tells whether Cancel was pressed. Key filtering and lost-focus checks keep the typed values
' numeric and in range.
Option Strict On

Imports TIC.gui
Imports Utilities.TicBuild.Config

Namespace TIC
Public Class frmImageDownloadRange

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Image count set by the caller; it becomes the Maximum of all three spin controls when the
    ''' form loads.
    ''' </summary>
    Private m_maxImages As Decimal
    ''' <summary>
    ''' Filled only by the OK button, so they keep their default zero if the form is cancelled or
    ''' closed another way.
    ''' </summary>
    Private m_downloadStart, m_downloadEnd As Decimal
    Private m_currentImage As Decimal
    ''' <summary>
    ''' Becomes True only when Cancel is pressed.
    ''' </summary>
    Private m_error As Boolean = False

    ''' <summary>
    ''' Cleared at the start of each validation and set when a typed value has been replaced.
    ''' </summary>
    Dim selectionCorrected As Boolean
    ''' <summary>
    ''' Looks up localized captions by key from the "TIC.LanguageStrings" resources in the assembly
    ''' that holds the gui type.
    ''' </summary>
    Private LocRM As Resources.ResourceManager = New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Reads the controls' Text rather than Value, so it picks up digits the user has typed but
    ''' that the control has not yet committed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim version As New checkPICcodeVersion
        If radSelectCurrent.Checked Then
            m_downloadStart = Convert.ToDecimal(numImageSelectionCurrent.Text)
            ' A single-image download is a range whose start and end are the same number.
            m_downloadEnd = m_downloadStart
        Else
            m_downloadStart = Convert.ToDecimal(numImageSelectionStart.Text)
            m_downloadEnd = Convert.ToDecimal(numImageSelectionEnd.Text)
        End If
        version.checkPICversion()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_error = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The range fields start disabled because the current-image option is the default, and the
    ''' raw-data checkbox is hidden with its flag cleared.
    ''' </summary>
    Private Sub frmImageDownloadRange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LocRM.GetString("GUIbtnGetAllImg")
        radSelectCurrent.Text = LocRM.GetString("GUIbtnGetCurrentImg")
        radSelectRange.Text = LocRM.GetString("GUIbtnGetAllImg")
        chkRawImageData.Text = LocRM.GetString("ALLOW_RAW_IMAGE_DOWNLOAD")
        imageRawData = False
        chkRawImageData.Visible = False
        numImageSelectionStart.Enabled = False
        lblRange.Enabled = False
        numImageSelectionEnd.Enabled = False

        numImageSelectionCurrent.Maximum = Convert.ToDecimal(m_maxImages)
        numImageSelectionStart.Maximum = Convert.ToDecimal(m_maxImages)
        numImageSelectionEnd.Maximum = Convert.ToDecimal(m_maxImages)

        numImageSelectionCurrent.Text = Convert.ToString(m_currentImage)
        ' The range opens as the whole set, from the start control's minimum up to the image
        ' count.
        numImageSelectionStart.Text = Convert.ToString(numImageSelectionStart.Minimum)
        numImageSelectionEnd.Text = Convert.ToString(m_maxImages)
    End Sub

    ''' <summary>
    ''' Takes Object and converts with CDec, so the caller may pass any numeric type or numeric
    ''' string.
    ''' </summary>
    Public WriteOnly Property setMaxIamges() As Object
        Set(ByVal Value As Object)
            m_maxImages = CDec(Value)
        End Set
    End Property

    Public WriteOnly Property setCurrentImage() As Object
        Set(ByVal Value As Object)
            m_currentImage = CDec(Value)
        End Set
    End Property

    ''' <summary>
    ''' Returns the Decimal boxed as Object, so callers must convert it back.
    ''' </summary>
    Public ReadOnly Property getImageDownloadStart() As Object
        Get
            Return m_downloadStart
        End Get
    End Property

    Public ReadOnly Property getImageDownloadEnd() As Object
        Get
            Return m_downloadEnd
        End Get
    End Property

    Public ReadOnly Property errorSelection() As Object
        Get
            Return m_error
        End Get
    End Property

    ''' <summary>
    ''' Only one of the two input modes can be edited at a time.
    ''' </summary>
    Private Sub radSelectRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSelectRange.CheckedChanged
        numImageSelectionStart.Enabled = radSelectRange.Checked
        lblRange.Enabled = radSelectRange.Checked
        numImageSelectionEnd.Enabled = radSelectRange.Checked
        numImageSelectionCurrent.Enabled = Not radSelectRange.Checked
    End Sub

    Private Sub numImageSelectionCurrent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numImageSelectionCurrent.KeyPress
        HandleKeyPress(e)
    End Sub

    Private Sub numImageSelectionStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numImageSelectionStart.KeyPress
        HandleKeyPress(e)
    End Sub

    Private Sub numImageSelectionEnd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numImageSelectionEnd.KeyPress
        HandleKeyPress(e)
    End Sub

    ''' <summary>
    ''' Allows only backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Marking any other key
    ''' as handled discards it; for example, a minus sign (45) is blocked.
    ''' </summary>
    Private Sub HandleKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim intascii As Integer = Asc(e.KeyChar)
        If (((intascii <> 8) AndAlso ((intascii < 48) Or (intascii > 57)))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub numImageSelectionCurrent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImageSelectionCurrent.LostFocus
        ValidatUserSelection(numImageSelectionCurrent)
    End Sub

    Private Sub numImageSelectionStart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImageSelectionStart.LostFocus
        ValidatUserSelection(numImageSelectionStart)
    End Sub

    Private Sub numImageSelectionEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImageSelectionEnd.LostFocus
        ValidatUserSelection(numImageSelectionEnd)
    End Sub

    Private Sub ValidatUserSelection(ByVal obj As NumericUpDown)

        Dim max As Decimal
        Dim min As Decimal

        ' Each control gets its own replacement values: the current-image field falls back to its
        ' Maximum or Minimum, the start field always falls back to its Minimum, and the end field
        ' always falls back to its Maximum.
        If obj.Name = "numImageSelectionCurrent" Then
            max = obj.Maximum
            min = obj.Minimum
        Else
            If obj.Name = "numImageSelectionStart" Then
                max = obj.Minimum
                min = obj.Minimum
            Else
                If obj.Name = "numImageSelectionEnd" Then
                    max = obj.Maximum
                    min = obj.Maximum
                End If
            End If
        End If

        Dim selection As Decimal

        selectionCorrected = False

        Try
            selection = Convert.ToDecimal(obj.Text)

            ' Example with a Maximum of 50: typing 80 into the end field becomes 50, and typing 0
            ' into it also becomes 50, because min for that field is its Maximum.
            If selection > obj.Maximum Then
                obj.Text = Convert.ToString(max)
                selectionCorrected = True
            ElseIf selection < 1 Then
                obj.Text = Convert.ToString(min)
                selectionCorrected = True
            End If

        Catch ex As Exception
            ' Text that cannot be parsed is replaced with the fallback minimum.
            obj.Text = Convert.ToString(min)
        End Try

        ' Runs after checking any of the three fields, so editing one field also rechecks start
        ' against end.
        If Convert.ToDecimal(numImageSelectionStart.Text) > Convert.ToDecimal(numImageSelectionEnd.Text) Then
            numImageSelectionStart.Text = "1"
            numImageSelectionEnd.Text = "100"
            selectionCorrected = True
        End If
    End Sub

    Private Sub chkRawImageData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRawImageData.CheckedChanged

        Dim m_desc As String

        m_desc = LocRM.GetString("RAW_IMAGE_FILES")

        Dim dlg As New SaveFileDialog()

        If chkRawImageData.Checked = True Then

            With dlg
                ' Takes the part after the dot, so DefaultExt becomes "raw".
                .DefaultExt = ".raw".Substring(".raw".IndexOf(".") + 1)
                .FileName = ""
                .Filter = m_desc & " (*.raw)|*.raw"
                .FilterIndex = 1
                .InitialDirectory = "C:\"
                .OverwritePrompt = True
                .Title = LocRM.GetString("PLEASE_ENTER_RAW_IMAGE_FILE_NAME")
            End With

            ' When the dialog is cancelled, unchecking the box raises this handler again, and the
            ' Else branch then clears the raw-data flag.
            If dlg.ShowDialog() = DialogResult.OK Then
                rawImageFileName = dlg.FileName
                imageRawData = True
            Else
                chkRawImageData.Checked = False
            End If

        Else
            chkRawImageData.Checked = False
            imageRawData = False
        End If
    End Sub
End Class
End Namespace
