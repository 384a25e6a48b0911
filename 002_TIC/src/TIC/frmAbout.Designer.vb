Namespace TIC
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents aboutControl As TicControlLibrary.userAboutControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.aboutControl = New TicControlLibrary.userAboutControl
        Me.dumbpic = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'aboutControl
        '
        Me.aboutControl.BackColor = System.Drawing.Color.GhostWhite
        Me.aboutControl.BackgroundImage = CType(resources.GetObject("aboutControl.BackgroundImage"), System.Drawing.Image)
        Me.aboutControl.buildVersion = "Prelease DAS764009BG-7-A"
        Me.aboutControl.ImageVersion = Nothing
        Me.aboutControl.issueReference = "???"
        Me.aboutControl.lnkLicense = True
        Me.aboutControl.Location = New System.Drawing.Point(0, 0)
        Me.aboutControl.Name = "aboutControl"
        Me.aboutControl.releaseDate = "9th July 2010"
        Me.aboutControl.ShowLnkLicense = True
        Me.aboutControl.Size = New System.Drawing.Size(488, 280)
        Me.aboutControl.TabIndex = 0
        Me.aboutControl.Title = Nothing
        '
        'dumbpic
        '
        Me.dumbpic.BackColor = System.Drawing.Color.Transparent
        Me.dumbpic.BackgroundImage = CType(resources.GetObject("dumbpic.BackgroundImage"), System.Drawing.Image)
        Me.dumbpic.Location = New System.Drawing.Point(312, 32)
        Me.dumbpic.Name = "dumbpic"
        Me.dumbpic.Size = New System.Drawing.Size(152, 160)
        Me.dumbpic.TabIndex = 2
        Me.dumbpic.TabStop = False
        Me.dumbpic.Visible = False
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(482, 279)
        Me.Controls.Add(Me.dumbpic)
        Me.Controls.Add(Me.aboutControl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Argus® Viewer ..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dumbpic As System.Windows.Forms.PictureBox
End Class
End Namespace
