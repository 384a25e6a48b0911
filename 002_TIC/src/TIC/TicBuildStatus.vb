Imports Utilities.Conversion.DataType

Namespace TIC
''' <summary>
''' The camera's build status, as TicCommands.getBuildStatus reads it (command 1): code versions
''' and checksums, the current mode, the error and warning bytes and the internal flags.
''' </summary>
Public Class TicBuildStatus

    Public DSPCodeMajorVersion As Integer
    Public DSPChecksum As Integer
    Public microChecksum As Integer
    Public FPGACodeVersion As Integer
    Public ErrorByte1 As Byte
    Public ErrorByte2 As Byte
    Public microCodeMajorVersion As Integer
    ''' <summary>
    ''' The flags byte of the auto-sensitivity command (40) as the camera keeps it: bit 0 set when
    ''' DSP polling is off, bit 1 set when DSP auto-reset is off.
    ''' </summary>
    Public InternalFlags As Byte
    Public WarningByte As Byte
    Public currentMode As Integer

    Private m_dspMinor As Integer
    Private m_microMinor As Integer

    Public WriteOnly Property SetDSPCodeMinorVersion() As Integer
        Set(ByVal Value As Integer)
            m_dspMinor = Value
        End Set
    End Property

    Public WriteOnly Property SetMicroCodeMinorVersion() As Integer
        Set(ByVal Value As Integer)
            m_microMinor = Value
        End Set
    End Property

    ''' <summary>
    ''' Two digits, so that major "." minor reads as the version is written, e.g. "1.04".
    ''' </summary>
    Public ReadOnly Property DSPCodeMinorVersion() As String
        Get
            Return m_dspMinor.ToString("00")
        End Get
    End Property

    Public ReadOnly Property microCodeMinorVersion() As String
        Get
            Return m_microMinor.ToString("00")
        End Get
    End Property

    Public ReadOnly Property DspPollingActive() As Boolean
        Get
            Return Not getBitFromByte(InternalFlags, 0)
        End Get
    End Property

    Public ReadOnly Property DspAutoReset() As Boolean
        Get
            Return Not getBitFromByte(InternalFlags, 1)
        End Get
    End Property

    Public Function isErrorOrWarning() As Boolean
        Return ErrorByte1 <> 0 Or ErrorByte2 <> 0 Or WarningByte <> 0
    End Function

    ''' <summary>
    ''' Writes each error and warning byte with the numbers of its set bits, or that there are none.
    ''' </summary>
    Public Sub populateRichTextBox(ByVal box As RichTextBox)
        If Not isErrorOrWarning() Then
            box.AppendText("No errors or warnings" & vbCrLf)
            Exit Sub
        End If
        writeByte(box, "Error byte 1", ErrorByte1)
        writeByte(box, "Error byte 2", ErrorByte2)
        writeByte(box, "Warning byte", WarningByte)
    End Sub

    Private Sub writeByte(ByVal box As RichTextBox, ByVal name As String, ByVal value As Byte)
        Dim bits As New ArrayList
        For bit As Integer = 0 To 7
            If getBitFromByte(value, bit) Then
                bits.Add(bit.ToString())
            End If
        Next
        If bits.Count = 0 Then
            box.AppendText(name & ": none" & vbCrLf)
        Else
            box.AppendText(name & ": 0x" & value.ToString("X2") & " (bits " & String.Join(", ", CType(bits.ToArray(GetType(String)), String())) & ")" & vbCrLf)
        End If
    End Sub

End Class
End Namespace
