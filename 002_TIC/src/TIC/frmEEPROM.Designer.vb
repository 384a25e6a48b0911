Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEEPROM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblVID As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblPID As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents btnProgram As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblVendor = New System.Windows.Forms.Label
        Me.lblVID = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblPID = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.btnProgram = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(16, 16)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(104, 20)
        Me.lblVendor.TabIndex = 0
        Me.lblVendor.Text = "Vendor ID"
        '
        'lblVID
        '
        Me.lblVID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVID.Location = New System.Drawing.Point(128, 16)
        Me.lblVID.Name = "lblVID"
        Me.lblVID.Size = New System.Drawing.Size(104, 20)
        Me.lblVID.TabIndex = 1
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(16, 42)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(104, 20)
        Me.lblProduct.TabIndex = 2
        Me.lblProduct.Text = "Product ID"
        '
        'lblPID
        '
        Me.lblPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPID.Location = New System.Drawing.Point(128, 42)
        Me.lblPID.Name = "lblPID"
        Me.lblPID.Size = New System.Drawing.Size(104, 20)
        Me.lblPID.TabIndex = 3
        '
        'lblModel
        '
        Me.lblModel.Location = New System.Drawing.Point(16, 78)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(104, 20)
        Me.lblModel.TabIndex = 4
        Me.lblModel.Text = "Camera Model"
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Items.AddRange(New Object() {"HR320", "SC50", "SC25"})
        Me.cmbModel.Location = New System.Drawing.Point(128, 74)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(104, 21)
        Me.cmbModel.TabIndex = 5
        '
        'btnProgram
        '
        Me.btnProgram.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnProgram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnProgram.Location = New System.Drawing.Point(16, 112)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(100, 28)
        Me.btnProgram.TabIndex = 6
        Me.btnProgram.Text = "Program"
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReset.Location = New System.Drawing.Point(124, 112)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(100, 28)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "Reset USB"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(232, 112)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'frmEEPROM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(348, 156)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.lblVID)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblPID)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.cmbModel)
        Me.Controls.Add(Me.btnProgram)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEEPROM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "USB Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
