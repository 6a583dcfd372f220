Option Explicit

Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Windows.Forms

''' <summary>
''' Converts Environment.OSVersion into one of the fixed display names below. It also compares that
''' name with the one stored through Registration.
''' </summary>
Public Class OSVersion

        ''' <summary>
        ''' These strings are returned to callers and also saved through Registration.SetOSType.
        ''' Editing their text makes a previously stored name stop matching, which triggers CheckOS
        ''' again.
        ''' </summary>
        Public Shared ReadOnly Windows95 As String = "Windows 95"
        Public Shared ReadOnly Windows982nd As String = "Windows 98 Second Edition"
        Public Shared ReadOnly Windows98 As String = "Windows 98"
        Public Shared ReadOnly WindowsME As String = "Windows Me"
        Public Shared ReadOnly WindowsNT3 As String = "Windows NT 3.51"
        Public Shared ReadOnly WindowsNT4 As String = "Windows NT 4.0"
        Public Shared ReadOnly Windows2K As String = "Windows 2000"
        Public Shared ReadOnly WindowsXP As String = "Windows XP"
        Public Shared ReadOnly WindowsServer2K3 As String = "Windows Server 2003"
        Public Shared ReadOnly UnknownOS As String = "Unknown OS"

        ''' <summary>
        ''' The Win32Windows family is told apart by minor version (0, 10, 90) and the NT family by
        ''' major version, then minor. NT majors other than 3, 4 or 5 give UnknownOS; for example,
        ''' 6.1 falls to Case Else. A Win32Windows minor not listed, or any other platform, leaves
        ''' osNameString unassigned, so Nothing is returned.
        ''' </summary>
        Public Shared Function GetPlatformName() As String

            Dim osNameString As String
            Dim OSInfo As OperatingSystem
            OSInfo = Environment.OSVersion

            Dim OSVersionCsdBuild As Integer

            With OSInfo
                Select Case .Platform

                    Case PlatformID.Win32Windows
                        Select Case .Version.Minor

                            Case 0
                                osNameString = Windows95
                            Case 10
                                OSVersionCsdBuild = .Version.Build

                                ' Build 2222 is the only 4.10 build mapped to the second-edition
                                ' name; every other 4.10 build is reported as plain Windows 98.
                                If OSVersionCsdBuild = 2222 Then

                                    osNameString = Windows982nd
                                Else

                                    osNameString = Windows98
                                End If

                            Case 90
                                osNameString = WindowsME
                        End Select

                    Case PlatformID.Win32NT
                        Select Case .Version.Major
                            Case 3
                                osNameString = WindowsNT3
                            Case 4
                                osNameString = WindowsNT4
                            Case 5
                                If .Version.Minor = 0 Then
                                    osNameString = Windows2K
                                ElseIf .Version.Minor = 1 Then
                                    osNameString = WindowsXP
                                ElseIf .Version.Minor = 2 Then
                                    osNameString = WindowsServer2K3
                                Else
                                    osNameString = UnknownOS
                                End If
                            Case Else
                                osNameString = UnknownOS
                        End Select
                End Select
            End With

            Return osNameString
        End Function

        ''' <summary>
        ''' Stores the new name and shows the notice only when the current name differs from the
        ''' stored one. As a result, the message appears once per change rather than at every call.
        ''' The function is declared without As and has no Return, so it returns Nothing.
        ''' </summary>
        Public Shared Function CheckOS()
            Dim CurrentOS As String = Registration.GetOSType()
            Dim FriendlyOSName As String = GetPlatformName()

            If CurrentOS <> FriendlyOSName Then


                ' The new name is saved before the message box, so it is already recorded while
                ' the notice is shown.
                Registration.SetOSType(FriendlyOSName)


                If Not FriendlyOSName = WindowsXP Then
                    MsgBox("The following functionality is only available when running SpySifter on Windows XP:" & vbCrLf & vbCrLf & _
                    "* Backup & Restore", MsgBoxStyle.Information)
                End If


            End If

        End Function

    End Class
