' Dialog that, when OK is clicked, copies the state of two counter-reset checkboxes into fields,
' which the caller reads through read-only properties after the form closes.
Namespace RALLEREX
Public Class frmResetCounters
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These fields are untyped (Object), so they stay Nothing unless OK is clicked.
    ''' </summary>
    Dim m_resetRunTimeCounter
    Dim m_resetColdStartCounter


    Public ReadOnly Property ResetRunTimeCounter()
        Get
            Return m_resetRunTimeCounter
        End Get
    End Property


    Public ReadOnly Property ResetColdStartCounter()
        Get
            Return m_resetColdStartCounter
        End Get

    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        m_resetRunTimeCounter = CheckBoxRunTimeCounter.Checked
        m_resetColdStartCounter = CheckBoxColdStartCounter.Checked

        Me.Close()

    End Sub
End Class
End Namespace
