' Builds the registry paths for TurboLaw settings and reads a named setting, checking the current
' user's key first and falling back to the machine-wide key.
Imports BranoBexDB
Imports System.Runtime.InteropServices

Namespace MoveTurboLaw
Module Utilities

    Public Function GetTurboLawRegistryKey() As String
        Dim RegistryPath As String

        ' Pointer size in bits tells the process bitness: 4 bytes gives 32 and 8 bytes gives 64,
        ' so a 64-bit process reads the WOW6432Node branch that holds 32-bit applications' machine
        ' keys.
        Select Case Marshal.SizeOf(GetType(IntPtr)) * 8
            Case 32
                RegistryPath = "HKEY_LOCAL_MACHINE\Software\Promethean\TurboLaw"
            Case 64
                RegistryPath = "HKEY_LOCAL_MACHINE\Software\WOW6432Node\Promethean\TurboLaw"
            Case Else
                RegistryPath = "HKEY_LOCAL_MACHINE\Software\Promethean\TurboLaw"
        End Select

        Return RegistryPath
    End Function

    Public Function GetTurboLawUserRegistryKey() As String
        Dim RegistryPath As String

        ' Every case yields the same user path.
        Select Case Marshal.SizeOf(GetType(IntPtr)) * 8
            Case 32
                RegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
            Case 64
                RegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
            Case Else
                RegistryPath = "HKEY_CURRENT_USER\Software\Promethean\TurboLaw"
        End Select

        Return RegistryPath
    End Function

    Public Function GetOldSetting(settingName As String) As String
        ' GetValue returns the String.Empty default for a missing value but Nothing for a missing
        ' key, so the check covers both.
        Dim str As String = CStr(My.Computer.Registry.GetValue(GetTurboLawUserRegistryKey(), settingName, String.Empty))
        If (String.IsNullOrEmpty(str)) Then
            str = CStr(My.Computer.Registry.GetValue(GetTurboLawRegistryKey(), settingName, String.Empty))
        End If

        Return str
    End Function

End Module
End Namespace
