Imports Microsoft.Win32

Namespace W10MPCL
    ''' <summary>
    ''' Reads and writes string (REG_SZ) values in the registry.
    ''' </summary>
    Public Class OperateRegistry
        ''' <returns>The stored string, or defaultValue when the key or the value is missing.</returns>
        Public Shared Function REG_SZ_GetValue(hive As RegistryKey, keyName As String, valueName As String, defaultValue As String) As String
            Using key As RegistryKey = hive.OpenSubKey(keyName)
                If key Is Nothing Then Return defaultValue
                Return CStr(key.GetValue(valueName, defaultValue))
            End Using
        End Function

        ''' <summary>
        ''' Stores value as a REG_SZ, creating the key when it is missing. With flush, the key is
        ''' written out at once.
        ''' </summary>
        Public Shared Sub REG_SZ_SetValue(hive As RegistryKey, keyName As String, valueName As String, value As String, flush As Boolean)
            Using key As RegistryKey = hive.CreateSubKey(keyName)
                key.SetValue(valueName, value, RegistryValueKind.String)
                If flush Then key.Flush()
            End Using
        End Sub
    End Class
End Namespace
