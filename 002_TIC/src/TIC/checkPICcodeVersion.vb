' Decides whether the connected microcontroller's firmware needs the host to wait for an
' acknowledgement before it switches baud rate. checkPICversion sets the shared
' Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate flag, reads the build status through
' Notify.TicCmdObj, and turns it into a version string and an uppercase hex checksum. It then
' passes both to qualifier methods. Each qualifier compares the pair against its own table of
' known firmware builds and clears the flag on a match, so the flag ends False only when a called
' qualifier recognises the build.
Namespace TIC
Public Class checkPICcodeVersion

    Public Sub New()

    End Sub

    Public Sub checkPICversion()
        Dim qPICversion As New checkPICcodeVersion
        Dim supportedMicroCode As New TicBuildStatus
        Dim microChecksum, microVersion As String
        ' The flag is set to True before the query so that an unrecognised build keeps waiting for
        ' the acknowledgement, because the qualifiers below can only clear it.
        Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = True
        supportedMicroCode = Notify.TicCmdObj.getBuildStatus
        microVersion = supportedMicroCode.microCodeMajorVersion.ToString & "." & supportedMicroCode.microCodeMinorVersion
        ' The "x" format gives lowercase hex with no padding, and ToUpper makes it uppercase, so a
        ' checksum of 0xfd30 becomes "FD30" and can match the table literals exactly.
        microChecksum = supportedMicroCode.microChecksum.ToString("x").ToUpper

        'microcode version check and uart initialisation
        qPICversion.qualifyHR320MicroVersion(microVersion, microChecksum)
        ' Every qualifier only sets the flag to False, so the order of these calls does not change
        ' the result, and a build that matches any one table disables the wait.
        qPICversion.qualifyLFBMicroVersion(microVersion, microChecksum)

        qPICversion.qualifyHR3209HzmicroVersion(microVersion, microChecksum)
    End Sub

    Private Sub qualifyHR320MicroVersion(ByVal microVersion As String, _
                                       ByVal microChecksum As String)
        ' In VB, And binds tighter than Or, so each line is one version and checksum pair that
        ' must both match; version "1.03" with checksum "FD30" matches none of them.
        If microVersion = "1.02" And microChecksum = "FD30" Or
            microVersion = "1.03" And microChecksum = "6911" Or
            microVersion = "1.04" And microChecksum = "90C3" Or
            microVersion = "1.05" And microChecksum = "AF73" Or
            microVersion = "1.06" And microChecksum = "6405" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

    Private Sub qualifyHR3209HzmicroVersion(ByVal microVersion As String, _
                                       ByVal microChecksum As String)

        If microVersion = "1.01" And microChecksum = "1771" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

    Private Sub qualifyLFBMicroVersion(ByVal microVersion As String, _
                             ByVal microChecksum As String)

        If microVersion = "1.00" And microChecksum = "15E2" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

    Private Sub qualifySCMicroVersion(ByVal microVersion As String, _
                                     ByVal microChecksum As String)

        If microVersion = "1.00" And microChecksum = "4CF1" Or
          microVersion = "1.01" And microChecksum = "F2A8" Or
          microVersion = "1.02" And microChecksum = "FA7D" Or
          microVersion = "1.03" And microChecksum = "8FA8" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If

    End Sub

    Private Sub qualifySCTIClessMicroVersion(ByVal microVersion As String, _
                                 ByVal microChecksum As String)

        If microVersion = "1.00" And microChecksum = "AC7B" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

    Private Sub qualifySC9HzMicroVersion(ByVal microVersion As String, _
                                 ByVal microChecksum As String)

        If microVersion = "1.00" And microChecksum = "3CA2" Or
           microVersion = "1.01" And microChecksum = "3FD6" Or
           microVersion = "1.02" And microChecksum = "28F5" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

    Private Sub qualifySCFeverMicroVersion(ByVal microVersion As String, _
                                           ByVal microChecksum As String)
        ' Versions here are compared as two-digit strings such as "00.01", so the version string
        ' built in checkPICversion must have that exact form to match.
        If microVersion = "00.01" And microChecksum = "C6C3" Or
            microVersion = "00.02" And microChecksum = "C6D7" Or
            microVersion = "00.03" And microChecksum = "C913" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub
    Private Sub qualifySCFever9HzMicroVersion(ByVal microVersion As String, _
                                              ByVal microChecksum As String)
        If microVersion = "01.00" And microChecksum = "B97F" Or
            microVersion = "01.01" And microChecksum = "BCDD" Or
            microVersion = "01.02" And microChecksum = "BBC8" Or
            microVersion = "01.03" And microChecksum = "EEA9" Then
            Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate = False
        End If
    End Sub

End Class
End Namespace
