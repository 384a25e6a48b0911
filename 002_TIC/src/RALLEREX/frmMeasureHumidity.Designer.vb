Namespace RALLEREX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeasureHumidity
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
    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFail As TicControlLibrary.TicButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMeasureHumidity))
        Me.btnPass = New TicControlLibrary.TicButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnFail = New TicControlLibrary.TicButton
        Me.lblHumidityTemp = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPass.BalloonContent = Nothing
        Me.btnPass.BalloonTitle = Nothing
        Me.btnPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(32, 48)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(160, 56)
        Me.btnPass.TabIndex = 4
        Me.btnPass.Text = "Pass"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Humidity Reading is..."
        '
        'btnFail
        '
        Me.btnFail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFail.BalloonContent = Nothing
        Me.btnFail.BalloonTitle = Nothing
        Me.btnFail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFail.Location = New System.Drawing.Point(208, 48)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(160, 56)
        Me.btnFail.TabIndex = 3
        Me.btnFail.Text = "Fail"
        '
        'lblHumidityTemp
        '
        Me.lblHumidityTemp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHumidityTemp.Location = New System.Drawing.Point(208, 8)
        Me.lblHumidityTemp.Name = "lblHumidityTemp"
        Me.lblHumidityTemp.Size = New System.Drawing.Size(160, 32)
        Me.lblHumidityTemp.TabIndex = 5
        '
        'frmMeasureHumidity
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(398, 115)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHumidityTemp)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMeasureHumidity"
        Me.Text = "Measure Humidity"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHumidityTemp As System.Windows.Forms.Label

End Class
End Namespace
