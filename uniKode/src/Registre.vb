' The program's settings as string values under a key of the registry. On Mono the registry is
' kept in files, so what one start writes the next start reads back.
Public Enum RegRoot
    HKLM = RegistryHive.LocalMachine
End Enum

Public Module Registre

    ''' <summary>
    ''' Gives "" where the key or the value does not exist yet. A trailing backslash on KeyPath
    ''' names the same key.
    ''' </summary>
    Public Function RegValue_Read(ByVal Root As RegRoot, ByVal KeyPath As String, ByVal ValueName As String) As String
        Using BaseKey As RegistryKey = RegistryKey.OpenBaseKey(CType(Root, RegistryHive), RegistryView.Default), _
              Key As RegistryKey = BaseKey.OpenSubKey(KeyPath.TrimEnd("\"c))
            If Key Is Nothing Then Return ""
            Return CStr(Key.GetValue(ValueName, ""))
        End Using
    End Function

    ''' <summary>
    ''' Creates the key where needed and writes the value as a string.
    ''' </summary>
    Public Sub RegValue_Set(ByVal Root As RegRoot, ByVal KeyPath As String, ByVal ValueName As String, ByVal Value As String)
        Using BaseKey As RegistryKey = RegistryKey.OpenBaseKey(CType(Root, RegistryHive), RegistryView.Default), _
              Key As RegistryKey = BaseKey.CreateSubKey(KeyPath.TrimEnd("\"c))
            Key.SetValue(ValueName, Value)
        End Using
    End Sub

End Module
