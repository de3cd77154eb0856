' Stand-in for the Windows Script Host's WScript.Shell object, which is not to be had off Windows.
' It holds only the three members that Module1 calls and hands them on to Microsoft.Win32.Registry,
' which Mono keeps in files. A path is "HIVE\key\...\name" with HIVE HKCU or HKLM; a path ending in
' "\" names the key's default value.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WScriptShell

    Public Function RegRead(ByVal Path As String) As Object
        Using Key As RegistryKey = OpenKey(Path, False)
            Dim Value As Object = Nothing
            If Key IsNot Nothing Then Value = Key.GetValue(ValueName(Path))
            If Value Is Nothing Then Throw New ArgumentException("Ungültiger Registrierungspfad: " & Path)
            Return Value
        End Using
    End Function

    Public Sub RegWrite(ByVal Path As String, ByVal Value As Object, Optional ByVal Typ As String = "REG_SZ")
        Using Key As RegistryKey = OpenKey(Path, True)
            Key.SetValue(ValueName(Path), Value, If(Typ = "REG_DWORD", RegistryValueKind.DWord, RegistryValueKind.String))
        End Using
    End Sub

    Public Sub RegDelete(ByVal Path As String)
        If Path.EndsWith("\") Then
            Hive(Path).DeleteSubKeyTree(Path.Substring(Path.IndexOf("\"c) + 1).TrimEnd("\"c))
        Else
            Using Key As RegistryKey = OpenKey(Path, True)
                Key.DeleteValue(ValueName(Path))
            End Using
        End If
    End Sub

    Private Shared Function Hive(ByVal Path As String) As RegistryKey
        Select Case Split(Path, "\")(0).ToUpperInvariant()
            Case "HKCU", "HKEY_CURRENT_USER" : Return Registry.CurrentUser
            Case "HKLM", "HKEY_LOCAL_MACHINE" : Return Registry.LocalMachine
        End Select
        Throw New ArgumentException("Unbekannter Schlüssel: " & Path)
    End Function

    ' The key lies between the hive and the last "\"; what follows that is the value's name.
    Private Shared Function KeyName(ByVal Path As String) As String
        Return Path.Substring(Path.IndexOf("\"c) + 1, Math.Max(Path.LastIndexOf("\"c) - Path.IndexOf("\"c) - 1, 0))
    End Function

    Private Shared Function ValueName(ByVal Path As String) As String
        Return Path.Substring(Path.LastIndexOf("\"c) + 1)
    End Function

    Private Shared Function OpenKey(ByVal Path As String, ByVal Writable As Boolean) As RegistryKey
        If Writable Then Return Hive(Path).CreateSubKey(KeyName(Path))
        Return Hive(Path).OpenSubKey(KeyName(Path))
    End Function
End Class
