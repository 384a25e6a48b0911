Namespace RALLEREX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMACaddressProductType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMACaddressProductType))
        Me.chkHR320 = New System.Windows.Forms.CheckBox
        Me.chkHR320_9Hz = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCompanyID = New System.Windows.Forms.Label
        Me.chkHR320_SC25 = New System.Windows.Forms.CheckBox
        Me.chkHR320_SC50 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'chkHR320
        '
        Me.chkHR320.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHR320.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHR320.Location = New System.Drawing.Point(72, 64)
        Me.chkHR320.Name = "chkHR320"
        Me.chkHR320.Size = New System.Drawing.Size(136, 24)
        Me.chkHR320.TabIndex = 0
        Me.chkHR320.Text = "HR320"
        '
        'chkHR320_9Hz
        '
        Me.chkHR320_9Hz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHR320_9Hz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHR320_9Hz.Location = New System.Drawing.Point(72, 96)
        Me.chkHR320_9Hz.Name = "chkHR320_9Hz"
        Me.chkHR320_9Hz.Size = New System.Drawing.Size(136, 24)
        Me.chkHR320_9Hz.TabIndex = 1
        Me.chkHR320_9Hz.Text = "HR320 - 9Hz"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 40)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "For MAC address generation Please select Argus® 4 Build Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompanyID
        '
        Me.lblCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyID.Location = New System.Drawing.Point(64, 208)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.Size = New System.Drawing.Size(120, 16)
        Me.lblCompanyID.TabIndex = 4
        Me.lblCompanyID.Tag = "'ctv"
        Me.lblCompanyID.Text = "Company ID = "
        Me.lblCompanyID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkHR320_SC25
        '
        Me.chkHR320_SC25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHR320_SC25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHR320_SC25.Location = New System.Drawing.Point(72, 128)
        Me.chkHR320_SC25.Name = "chkHR320_SC25"
        Me.chkHR320_SC25.Size = New System.Drawing.Size(136, 24)
        Me.chkHR320_SC25.TabIndex = 5
        Me.chkHR320_SC25.Tag = "'ctv"
        Me.chkHR320_SC25.Text = "HR320 - SC25"
        '
        'chkHR320_SC50
        '
        Me.chkHR320_SC50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHR320_SC50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHR320_SC50.Location = New System.Drawing.Point(72, 160)
        Me.chkHR320_SC50.Name = "chkHR320_SC50"
        Me.chkHR320_SC50.Size = New System.Drawing.Size(136, 24)
        Me.chkHR320_SC50.TabIndex = 6
        Me.chkHR320_SC50.Tag = "'ctv"
        Me.chkHR320_SC50.Text = "HR320 - SC50"
        '
        'frmMACaddressProductType
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(246, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkHR320_SC50)
        Me.Controls.Add(Me.chkHR320_SC25)
        Me.Controls.Add(Me.lblCompanyID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkHR320_9Hz)
        Me.Controls.Add(Me.chkHR320)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMACaddressProductType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkHR320 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHR320_9Hz As System.Windows.Forms.CheckBox
    Friend WithEvents lblCompanyID As System.Windows.Forms.Label
    Friend WithEvents chkHR320_SC25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHR320_SC50 As System.Windows.Forms.CheckBox
End Class
End Namespace
