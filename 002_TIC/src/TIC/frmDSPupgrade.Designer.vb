Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDSPupgrade
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents lblDspCodeFile As System.Windows.Forms.Label
    Friend WithEvents txtDspCodeFile As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents progressUpload As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDspCodeFile = New System.Windows.Forms.Label
        Me.txtDspCodeFile = New System.Windows.Forms.TextBox
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.progressUpload = New System.Windows.Forms.ProgressBar
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDspCodeFile
        '
        Me.lblDspCodeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDspCodeFile.Location = New System.Drawing.Point(8, 8)
        Me.lblDspCodeFile.Name = "lblDspCodeFile"
        Me.lblDspCodeFile.Size = New System.Drawing.Size(296, 16)
        Me.lblDspCodeFile.TabIndex = 0
        Me.lblDspCodeFile.Text = "DSP Code File"
        '
        'txtDspCodeFile
        '
        Me.txtDspCodeFile.BackColor = System.Drawing.Color.White
        Me.txtDspCodeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDspCodeFile.Location = New System.Drawing.Point(8, 28)
        Me.txtDspCodeFile.Name = "txtDspCodeFile"
        Me.txtDspCodeFile.ReadOnly = True
        Me.txtDspCodeFile.Size = New System.Drawing.Size(296, 21)
        Me.txtDspCodeFile.TabIndex = 1
        Me.txtDspCodeFile.Text = ""
        '
        'btnSelectFile
        '
        Me.btnSelectFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSelectFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSelectFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectFile.Location = New System.Drawing.Point(312, 26)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(80, 24)
        Me.btnSelectFile.TabIndex = 2
        Me.btnSelectFile.Text = "Browse..."
        '
        'progressUpload
        '
        Me.progressUpload.Location = New System.Drawing.Point(8, 60)
        Me.progressUpload.Name = "progressUpload"
        Me.progressUpload.Size = New System.Drawing.Size(384, 20)
        Me.progressUpload.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStatus.Location = New System.Drawing.Point(8, 88)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(384, 16)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Select the DSP code file to upload."
        '
        'btnUpload
        '
        Me.btnUpload.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpload.Enabled = False
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.Location = New System.Drawing.Point(8, 112)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(184, 32)
        Me.btnUpload.TabIndex = 5
        Me.btnUpload.Text = "Upload DSP Code"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(208, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(184, 32)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmDSPupgrade
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(400, 152)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.progressUpload)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.txtDspCodeFile)
        Me.Controls.Add(Me.lblDspCodeFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDSPupgrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload DSP Code"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
