' Sends the camera a request to enter 9Hz operation, and keeps each zoom checkbox and its Auth
' counterpart holding opposite states. The 9Hz handler hides the form while it asks for two
' confirmations and sends the request. Any path through it that ends normally or with a
' ValmeRixException shows the form again.
Option Explicit On 


Imports System.Math
Imports System.Windows.Forms
Imports System.Text
Imports System.Threading.Thread

Namespace TIC

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    Private Enum CURSOR_POSITION As Integer
        NORTH = 0
        SOUTH = 1
        EAST = 2
        WEST = 3
    End Enum

    Private Sub btn9Hz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9Hz.Click
        Me.Hide()
        ' Button2 (No) is the default on both prompts, so pressing Enter cancels, and a No at
        ' either prompt sends nothing.
        If MessageBox.Show("WARNING: Configure camera for 9Hz operation", "9Hz Operation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = vbYes Then
            If MessageBox.Show("Are you sure", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbYes Then
                Try
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    TicCmdObj.dSPEnter9HzOperationalMode(True)
                    TicMessage.PopupMsgBox("9Hz Operation Request Sent.", 1000)
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    Me.Show()
                Catch SiLabEx As ValmeRixException
                    ' The wait cursor is reset before the error box appears; exceptions of other
                    ' types are not caught here.
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    MsgBox(SiLabEx.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    Me.Show()
                End Try
            Else
                Me.Show()
            End If
        Else
            Me.Show()
        End If
    End Sub

#Region " Set Zoom and Pan and Auth Zooom and Pan Follows each other"
    Private Sub chZoomx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chZoomx2.CheckedChanged
        ' The pairs settle after one round trip. Checking chZoomx2 sets chAuthZoomx2 to False,
        ' whose handler sets chZoomx2 to Not False = True. Because chZoomx2 is already True, no
        ' further CheckedChanged event follows.
        chAuthZoomx2.Checked = Not chZoomx2.Checked
    End Sub
    Private Sub chZoomx4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chZoomx4.CheckedChanged
        chAuthZoomx4.Checked = Not chZoomx4.Checked
    End Sub

    Private Sub chAuthZoomx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAuthZoomx2.CheckedChanged
        chZoomx2.Checked = Not chAuthZoomx2.Checked
    End Sub
    Private Sub chAuthZoomx4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAuthZoomx4.CheckedChanged
        chZoomx4.Checked = Not chAuthZoomx4.Checked
    End Sub
#End Region

End Class

End Namespace
