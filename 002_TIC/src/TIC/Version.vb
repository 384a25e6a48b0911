Imports System.Reflection
Imports System.IO

Namespace TIC
    ''' <summary>
    ''' Shared helpers that build version and platform strings.
    ''' </summary>
    Public Class Version

        Public Shared Function getGUIVersion() As String
            ' Reads the file version resource of the running assembly.
            Dim ver As FileVersionInfo = FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly().Location)
            Return ver.FileVersion

        End Function

        Public Shared Function getDLLVersion() As String
            Dim silabsversion As String
            Try
                ' Looks in the current working directory, not the executable's folder. If the file
                ' is missing there, the result is "???".
                Dim lab As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Environment.CurrentDirectory.ToString() + "\" + "SiUSBXp.dll")
                silabsversion = lab.FileVersion
            Catch fne As FileNotFoundException
                silabsversion = "???"
            End Try

            Return silabsversion
        End Function

        Public Shared Function getFrameworkVersion() As String
            ' Environment.Version is the runtime version, e.g. Major 4 and Minor 0 give "v4.0".
            Return "v" + System.Environment.Version.Major.ToString() + "." + System.Environment.Version.Minor.ToString()
        End Function

        ''' <summary>
        ''' Returns Nothing for Windows combinations not listed, such as NT 5.3 or NT 6.3, because
        ''' those cases end without a Return. Other platforms give the runtime's own OS text.
        ''' </summary>
        Public Shared Function GetOSVersion() As String

            ' Determine the platform.
            Select Case System.Environment.OSVersion.Platform
                Case PlatformID.Win32S
                    Return "Win 3.1"

                ' Platform is Windows 95, Windows 98, 
                ' Windows 98 Second Edition, or Windows Me.
                Case PlatformID.Win32Windows

                    Select Case System.Environment.OSVersion.Version.Minor
                        Case 0
                            Return "Win95"
                        Case 10
                            Return "Win98"
                        Case 90
                            Return "WinME"
                        Case Else
                            Return "Unknown"
                    End Select

                ' Platform is Windows NT 3.51, Windows NT 4.0, Windows 2000, Windows XP,
                ' or Windows Server 2003.
                Case PlatformID.Win32NT

                    Select Case System.Environment.OSVersion.Version.Major
                        Case 3
                            Return "NT 3.51"
                        Case 4
                            Return "NT 4.0"
                        Case 5
                            Select Case System.Environment.OSVersion.Version.Minor
                                Case 0
                                    Return "Win2000"
                                Case 1
                                    Return "WinXP"
                                Case 2
                                    Return "Win2003"
                            End Select
                        Case 6
                            Select Case System.Environment.OSVersion.Version.Minor
                                Case 0
                                    Return "Windows Vista"
                                Case 1
                                    ' Version 6.1 covers both names, so they cannot be told apart
                                    ' here.
                                    Return "Windows 2008 R2 / Windows 7"
                                Case 2
                                    Return "Windows 8"
                            End Select
                        Case Else
                            Return "Unknown"
                    End Select

                Case PlatformID.WinCE
                    Return "Win CE"
                Case Else
                    Return System.Environment.OSVersion.VersionString
            End Select
        End Function

        ''' <summary>
        ''' Are we running on 32 or 64 bit OS
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetWindowsRunningMode() As Integer
            ' Is64BitOperatingSystem reports the OS bitness, so a 32-bit process on 64-bit
            ' Windows returns 64.
            If System.Environment.Is64BitOperatingSystem Then
                Return 64

            Else
                Return 32

            End If

        End Function

    End Class

End Namespace
