Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports viewerObjects

Namespace RALLEREX
Public Class frmMeasureHumidity
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    ''' <summary>
    ''' Stays False unless Pass is clicked; with no control box the buttons are the usual way out.
    ''' </summary>
    Private m_testResult As Boolean
   
    Private Sub frmMeasureHumidity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read the humidity reading from the Argus.
        Dim localRallerexBuildStatus As New TicBuildStatus()

        Dim localShort As Integer
        Dim localList As New ArrayList
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim tempParam As New TemperatureParameters()
            tempParam.refresh()

            ' Next retrieve the reading.
            Call TicMessage.PopupMsgBox("Reading Humidity...", 1000)
            localList = Notify.TicCmdObj.getStatusReport()

            ' Item 1 of the status report is shown as the humidity. Only ValmeRixException is
            ' caught; a shorter list or a non-numeric item raises out of Load.
            localShort = CInt(localList(1))
            Me.lblHumidityTemp.Text = localShort.ToString
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            ' On error the cursor is reset and the label stays empty, but Pass and Fail still
            ' work.
            Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        ' The humidity test passed.
        m_testResult = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        ' The humidity test failed.
        m_testResult = False
        Me.Close()
    End Sub

    Public ReadOnly Property TestResult() As Boolean
        Get
            Return m_testResult
        End Get
    End Property
End Class
End Namespace
