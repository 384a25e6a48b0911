Namespace TIC
Partial Class frmImageDownloadRange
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radSelectCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents radSelectRange As System.Windows.Forms.RadioButton
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents chkRawImageData As System.Windows.Forms.CheckBox
    Friend WithEvents numImageSelectionCurrent As TicControlLibrary.NoCtxMnuUpDown
    Friend WithEvents numImageSelectionStart As TicControlLibrary.NoCtxMnuUpDown
    Friend WithEvents numImageSelectionEnd As TicControlLibrary.NoCtxMnuUpDown

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImageDownloadRange))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.radSelectCurrent = New System.Windows.Forms.RadioButton
        Me.radSelectRange = New System.Windows.Forms.RadioButton
        Me.lblRange = New System.Windows.Forms.Label
        Me.chkRawImageData = New System.Windows.Forms.CheckBox
        Me.numImageSelectionCurrent = New TicControlLibrary.NoCtxMnuUpDown
        Me.numImageSelectionStart = New TicControlLibrary.NoCtxMnuUpDown
        Me.numImageSelectionEnd = New TicControlLibrary.NoCtxMnuUpDown
        CType(Me.numImageSelectionCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImageSelectionStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImageSelectionEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(328, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(56, 24)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(328, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'radSelectCurrent
        '
        Me.radSelectCurrent.Checked = True
        Me.radSelectCurrent.Location = New System.Drawing.Point(8, 16)
        Me.radSelectCurrent.Name = "radSelectCurrent"
        Me.radSelectCurrent.Size = New System.Drawing.Size(184, 16)
        Me.radSelectCurrent.TabIndex = 1
        Me.radSelectCurrent.TabStop = True
        Me.radSelectCurrent.Text = "Download Current Image"
        '
        'radSelectRange
        '
        Me.radSelectRange.Location = New System.Drawing.Point(8, 48)
        Me.radSelectRange.Name = "radSelectRange"
        Me.radSelectRange.Size = New System.Drawing.Size(184, 16)
        Me.radSelectRange.TabIndex = 3
        Me.radSelectRange.Text = "Download Images from Camera"
        '
        'lblRange
        '
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(248, 48)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(16, 16)
        Me.lblRange.TabIndex = 5
        Me.lblRange.Text = "-"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkRawImageData
        '
        Me.chkRawImageData.Location = New System.Drawing.Point(8, 72)
        Me.chkRawImageData.Name = "chkRawImageData"
        Me.chkRawImageData.Size = New System.Drawing.Size(216, 32)
        Me.chkRawImageData.TabIndex = 11
        Me.chkRawImageData.Text = "Allow Raw Image Download"
        '
        'numImageSelectionCurrent
        '
        Me.numImageSelectionCurrent.Location = New System.Drawing.Point(200, 16)
        Me.numImageSelectionCurrent.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numImageSelectionCurrent.Name = "numImageSelectionCurrent"
        Me.numImageSelectionCurrent.Size = New System.Drawing.Size(40, 20)
        Me.numImageSelectionCurrent.TabIndex = 12
        Me.numImageSelectionCurrent.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numImageSelectionStart
        '
        Me.numImageSelectionStart.Location = New System.Drawing.Point(200, 48)
        Me.numImageSelectionStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numImageSelectionStart.Name = "numImageSelectionStart"
        Me.numImageSelectionStart.Size = New System.Drawing.Size(40, 20)
        Me.numImageSelectionStart.TabIndex = 13
        Me.numImageSelectionStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numImageSelectionEnd
        '
        Me.numImageSelectionEnd.Location = New System.Drawing.Point(272, 48)
        Me.numImageSelectionEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numImageSelectionEnd.Name = "numImageSelectionEnd"
        Me.numImageSelectionEnd.Size = New System.Drawing.Size(40, 20)
        Me.numImageSelectionEnd.TabIndex = 14
        Me.numImageSelectionEnd.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'frmImageDownloadRange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 103)
        Me.ControlBox = False
        Me.Controls.Add(Me.numImageSelectionEnd)
        Me.Controls.Add(Me.numImageSelectionStart)
        Me.Controls.Add(Me.numImageSelectionCurrent)
        Me.Controls.Add(Me.chkRawImageData)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.radSelectRange)
        Me.Controls.Add(Me.radSelectCurrent)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImageDownloadRange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Images from Camera"
        CType(Me.numImageSelectionCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImageSelectionStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImageSelectionEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
