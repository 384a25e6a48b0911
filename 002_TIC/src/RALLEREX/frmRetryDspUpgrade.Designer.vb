Namespace RALLEREX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetryDspUpgrade
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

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
	Friend WithEvents btnRetryBlock As System.Windows.Forms.Button
    Friend WithEvents btnRestartUpload As System.Windows.Forms.Button
    Friend WithEvents btnCancelUpload As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnRetryBlock = New System.Windows.Forms.Button
        Me.btnRestartUpload = New System.Windows.Forms.Button
        Me.btnCancelUpload = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnRetryBlock
        '
        Me.btnRetryBlock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetryBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetryBlock.Location = New System.Drawing.Point(8, 8)
        Me.btnRetryBlock.Name = "btnRetryBlock"
        Me.btnRetryBlock.Size = New System.Drawing.Size(152, 40)
        Me.btnRetryBlock.TabIndex = 0
        Me.btnRetryBlock.Text = "Retry Block #"
        '
        'btnRestartUpload
        '
        Me.btnRestartUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestartUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestartUpload.Location = New System.Drawing.Point(176, 8)
        Me.btnRestartUpload.Name = "btnRestartUpload"
        Me.btnRestartUpload.Size = New System.Drawing.Size(128, 40)
        Me.btnRestartUpload.TabIndex = 1
        Me.btnRestartUpload.Text = "Restart Upload"
        '
        'btnCancelUpload
        '
        Me.btnCancelUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelUpload.Location = New System.Drawing.Point(8, 56)
        Me.btnCancelUpload.Name = "btnCancelUpload"
        Me.btnCancelUpload.Size = New System.Drawing.Size(296, 40)
        Me.btnCancelUpload.TabIndex = 2
        Me.btnCancelUpload.Text = "Cancel Upload"
        '
        'frmRetryDspUpgrade
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(312, 101)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancelUpload)
        Me.Controls.Add(Me.btnRestartUpload)
        Me.Controls.Add(Me.btnRetryBlock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmRetryDspUpgrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
