Namespace RALLEREX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetCounters
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxRunTimeCounter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxColdStartCounter As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxColdStartCounter = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRunTimeCounter = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxColdStartCounter)
        Me.GroupBox1.Controls.Add(Me.CheckBoxRunTimeCounter)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 80)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reset"
        '
        'CheckBoxColdStartCounter
        '
        Me.CheckBoxColdStartCounter.Checked = True
        Me.CheckBoxColdStartCounter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxColdStartCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxColdStartCounter.Location = New System.Drawing.Point(16, 48)
        Me.CheckBoxColdStartCounter.Name = "CheckBoxColdStartCounter"
        Me.CheckBoxColdStartCounter.Size = New System.Drawing.Size(144, 24)
        Me.CheckBoxColdStartCounter.TabIndex = 1
        Me.CheckBoxColdStartCounter.Text = "Cold Start Counter"
        '
        'CheckBoxRunTimeCounter
        '
        Me.CheckBoxRunTimeCounter.Checked = True
        Me.CheckBoxRunTimeCounter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxRunTimeCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxRunTimeCounter.Location = New System.Drawing.Point(16, 24)
        Me.CheckBoxRunTimeCounter.Name = "CheckBoxRunTimeCounter"
        Me.CheckBoxRunTimeCounter.Size = New System.Drawing.Size(144, 24)
        Me.CheckBoxRunTimeCounter.TabIndex = 0
        Me.CheckBoxRunTimeCounter.Text = "Run Time Counters"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(8, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(168, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'frmResetCounters
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(184, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmResetCounters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
