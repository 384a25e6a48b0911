Imports System.IO

Namespace TIC
''' <summary>
''' Uploads a DSP code file to the camera block by block with TicCommands.sendBlockToDsp. A block
''' the camera does not store is offered again through RALLEREX.frmRetryDspUpgrade: retry the
''' block, restart from the first block, or cancel.
''' </summary>
Public Class frmDSPupgrade

    ''' <summary>
    ''' Bytes of code in one block. Framed by sendBlockToDsp a block fills the 8198 words of
    ''' pass-through it announces; the last block is filled up with &amp;HFF, the erased value.
    ''' </summary>
    Private Const DSP_BLOCK_SIZE As Integer = 32768
    Private Const DSP_BLOCK_PADDING As Integer = &HFF
    ''' <summary>
    ''' Status byte of the camera's reply when the block was stored.
    ''' </summary>
    Private Const DSP_BLOCK_STORED As Integer = 0

#Region "Event Handlers"

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        Dim openDialog As New OpenFileDialog

        openDialog.RestoreDirectory = True
        openDialog.Title = "Select DSP Code File"
        openDialog.Filter = "DSP code files (*.bin)|*.bin|All files (*.*)|*.*"

        If openDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtDspCodeFile.Text = openDialog.FileName
            btnUpload.Enabled = True
            lblStatus.Text = "Ready to upload."
        End If
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        uploadDspCode(txtDspCodeFile.Text)
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Sends the file's code to the camera one block at a time and shows the progress. Returns
    ''' True when every block was stored, False when the file could not be read or the user
    ''' cancelled.
    ''' </summary>
    Public Function uploadDspCode(ByVal fileName As String) As Boolean
        Dim code() As Byte
        Dim blockCount As Integer
        Dim block As Integer

        Try
            code = File.ReadAllBytes(fileName)
        Catch ex As Exception
            MsgBox("Could not read the DSP code file " & fileName, MsgBoxStyle.Exclamation, "DSP Code Upload")
            Return False
        End Try
        If code.Length = 0 Then
            MsgBox("The DSP code file " & fileName & " is empty.", MsgBoxStyle.Exclamation, "DSP Code Upload")
            Return False
        End If

        blockCount = (code.Length + DSP_BLOCK_SIZE - 1) \ DSP_BLOCK_SIZE
        progressUpload.Maximum = blockCount
        progressUpload.Value = 0
        btnUpload.Enabled = False
        btnSelectFile.Enabled = False
        Log.writeHeader("DSP code upload: " & fileName & ", " & blockCount & " block(s)")

        block = 0
        Do While block < blockCount
            lblStatus.Text = "Sending block " & (block + 1) & " of " & blockCount & " ..."
            Me.Refresh()
            If sendBlock(code, block) Then
                block += 1
                progressUpload.Value = block
            Else
                Select Case askRetry(block + 1)
                    Case enumRetryDspUpgrade.RETRY_BLOCK
                        ' the same block goes again
                    Case enumRetryDspUpgrade.RESTART_UPLOAD
                        block = 0
                        progressUpload.Value = 0
                    Case Else
                        lblStatus.Text = "Upload cancelled at block " & (block + 1) & " of " & blockCount & "."
                        btnUpload.Enabled = True
                        btnSelectFile.Enabled = True
                        Return False
                End Select
            End If
        Loop

        lblStatus.Text = "DSP code uploaded: " & blockCount & " block(s)."
        btnUpload.Enabled = True
        btnSelectFile.Enabled = True
        TicMessage.PopupMsgBox("DSP code uploaded.", 1000)
        Return True
    End Function

    ''' <summary>
    ''' Sends one block and tells whether the camera stored it: the reply's status byte is
    ''' DSP_BLOCK_STORED and the upload was acknowledged.
    ''' </summary>
    Private Function sendBlock(ByVal code() As Byte, ByVal block As Integer) As Boolean
        Dim dataList As New ArrayList
        Dim returnedStatus As New ArrayList
        Dim i, index As Integer

        For i = 0 To DSP_BLOCK_SIZE - 1
            index = block * DSP_BLOCK_SIZE + i
            If index < code.Length Then
                dataList.Add(CInt(code(index)))
            Else
                dataList.Add(DSP_BLOCK_PADDING)
            End If
        Next

        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.sendBlockToDsp(dataList, returnedStatus)
            Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            Log.write("DSP code block " & (block + 1) & " failed: " & ex.ToString)
            Return False
        End Try

        ' returnedStatus holds the reply's payload, then the ACK or NAK that came with it.
        Return returnedStatus(0) = DSP_BLOCK_STORED _
            AndAlso returnedStatus(returnedStatus.Count - 1) = ACK_CHARACTER
    End Function

    Private Function askRetry(ByVal blockNumber As Integer) As enumRetryDspUpgrade
        Dim retryForm As New frmRetryDspUpgrade

        retryForm.blockNumber = CByte(blockNumber)
        retryForm.ShowDialog()
        Return CType(retryForm.userButtonSelect, enumRetryDspUpgrade)
    End Function

#End Region

End Class
End Namespace
