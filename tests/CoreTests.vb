Imports TIC

Public Class CoreTests

    <Fact>
    Public Sub BuildStatusReadsMinorVersionsAsTwoDigitsAndFlagsFromInternalByte()
        Dim status As New TicBuildStatus
        status.microCodeMajorVersion = 1
        status.SetMicroCodeMinorVersion = 4
        status.SetDSPCodeMinorVersion = 12
        status.InternalFlags = 2
        Assert.Equal("1.04", status.microCodeMajorVersion.ToString & "." & status.microCodeMinorVersion)
        Assert.Equal("12", status.DSPCodeMinorVersion)
        Assert.True(status.DspPollingActive)
        Assert.False(status.DspAutoReset)
    End Sub

    <Fact>
    Public Sub BuildStatusReportsErrorAndWarningBits()
        Dim status As New TicBuildStatus
        Dim box As New RichTextBox
        status.populateRichTextBox(box)
        Assert.False(status.isErrorOrWarning())
        Assert.Contains("No errors", box.Text)

        status.WarningByte = &H81
        box.Clear()
        status.populateRichTextBox(box)
        Assert.True(status.isErrorOrWarning())
        Assert.Contains("Warning byte: 0x81 (bits 0, 7)", box.Text)
    End Sub

    <Fact>
    Public Sub ExceptionNamesTheBridgeStatusOrTheLinkReason()
        Dim status As Integer = &HD
        Assert.Equal("READ_TIMED_OUT", New ValmeRixException(status).ToString())
        Assert.Equal(ValmeRixException.Reason.NAK_RECEIVED, New ValmeRixException(ValmeRixException.Reason.NAK_RECEIVED).getReason())
    End Sub
End Class
