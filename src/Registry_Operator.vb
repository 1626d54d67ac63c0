Imports Microsoft.Win32

'注册表读写
Public Class Registry_Operator
    Public Enum KeyType
        LocalMachine
        CurrentUser
    End Enum

    ''' <summary>
    ''' Anything but LocalMachine maps to CurrentUser.
    ''' </summary>
    Private Function RootKey(ByVal kt As KeyType) As RegistryKey
        If kt = KeyType.LocalMachine Then Return Registry.LocalMachine
        Return Registry.CurrentUser
    End Function

    '读取值，不存在时返回空串
    Public Function Read(ByVal kt As KeyType, ByVal path As String, ByVal name As String) As String
        Dim key As RegistryKey = RootKey(kt).OpenSubKey(path)
        ' A missing key and a missing value both give an empty string, the same as a stored empty
        ' value.
        If key Is Nothing Then Return ""
        Return CStr(key.GetValue(name, ""))
    End Function

    Public Sub Write(ByVal kt As KeyType, ByVal path As String, ByVal name As String, ByVal value As String)
        ' CreateSubKey opens the key, or creates its whole path first.
        RootKey(kt).CreateSubKey(path).SetValue(name, value)
    End Sub

    Public Sub DeleteValue(ByVal kt As KeyType, ByVal path As String, ByVal name As String)
        Dim key As RegistryKey = RootKey(kt).OpenSubKey(path, True)
        ' A missing key or value is skipped; False stops DeleteValue from throwing.
        If key IsNot Nothing Then key.DeleteValue(name, False)
    End Sub
End Class
