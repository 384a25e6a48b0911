' Displays log.txt from the working directory, with a right-click menu for saving a copy or
' clearing it. showLog is the single reload path, called on Load, after Clear, whenever the text
' box gains focus and whenever the form is shown again. Closing only hides the form, so one
' instance and its firstLoad flag persist between views.
Imports System.Object
Imports System.IO
Imports System.String
Imports System.Resources
Imports System.Reflection
Imports System.Windows.Forms
Imports System.ComponentModel


Namespace TIC
Public Class frmViewLog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.ContextMenu = Me.logMenu

    End Sub


    'Private utility objects
    Private firstLoad As Boolean = True
    Private logFont As Font = New Font("Courier New", 12.0!, FontStyle.Regular)


    'Constant strings
    Private Const LOG_FILE As String = "log.txt"

    ''' <summary>
    ''' Localised strings come from the TIC.LanguageStrings resources embedded in the assembly that
    ''' contains gui.
    ''' </summary>
    Private LocRM As System.Resources.ResourceManager = New System.Resources.ResourceManager("TIC.LanguageStrings", _
        GetType(gui).Assembly)

    Public Sub showLog()
        txtLog.Font = logFont
        'Try catch block will need to be re-established cause a crash
        'in circumstances where the "log.txt" containing directory 
        'is deleted or its filename changed
        Try
            txtLog.LoadFile(gui.WorkingDir + "\" + LOG_FILE, RichTextBoxStreamType.PlainText)
        Catch ex As System.IO.FileNotFoundException
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Log.createLog()
            txtLog.LoadFile(gui.WorkingDir + "\" + LOG_FILE, RichTextBoxStreamType.PlainText)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub frmViewLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Menu captions are set from resources at Load, before the first read of the log.
        mItmSave.Text = LocRM.GetString("mnuFileSaveAs")
        mItmClear.Text = LocRM.GetString("mItmClear")
        showLog()
    End Sub

    Private Sub mItmClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmClear.Click
        Log.clear()
        showLog()
        Me.Refresh()
    End Sub

    Private Sub txtLog_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLog.MouseUp
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        'figure out mouse button presses
        If e.Button = MouseButtons.Right Then
            'display the menu at the user's current cursor position
            Me.logMenu.Show(Me.txtLog, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Reloading on every focus picks up entries written while the form was open.
    ''' </summary>
    Private Sub txtLog_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLog.GotFocus
        showLog()
        Me.Refresh()
    End Sub

    Private Sub mItmSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmSave.Click
        Dim saveLogDialog As New SaveFileDialog
        With saveLogDialog
            .RestoreDirectory = True
            .AddExtension = True
            .Title = LocRM.GetString("SaveLog")
            .Filter = LocRM.GetString("TextFileFormat") + " (*.txt)|*.txt"
            If .ShowDialog = DialogResult.OK Then
                ' This saves the text box contents, which is the log as last loaded rather than a
                ' fresh read of the file.
                txtLog.SaveFile(saveLogDialog.FileName, RichTextBoxStreamType.PlainText)
            End If
        End With
    End Sub


    Private Sub frmEngineering_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'don't close, just hide
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmEngineering_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' The first visibility change is skipped because Load already calls showLog. After that,
        ' every re-show reloads the file.
        If (Me.Visible = True And Me.firstLoad = False) Then
            showLog()
            Me.Refresh()
        End If
        If (firstLoad = True) Then
            firstLoad = False
        End If
    End Sub

End Class
End Namespace
