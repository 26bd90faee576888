Option Strict Off
Option Explicit On

''' <summary>
''' Settings under HKEY_CURRENT_USER.
''' </summary>
Module RegAccess

    ''' <summary>
    ''' The string stored under HKEY_CURRENT_USER\key, or "" where the key or the value is missing.
    ''' </summary>
    Public Function GetReg(ByVal key As String, ByVal valueName As String) As String
        Using RegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key)
            If RegKey Is Nothing Then Return ""
            Return CStr(RegKey.GetValue(valueName, ""))
        End Using
    End Function

    ''' <summary>
    ''' Stores the value, making the key where needed. False where it could not.
    ''' </summary>
    Public Function SetReg(ByVal key As String, ByVal valueName As String, ByVal value As String) As Boolean
        Try
            Using RegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(key)
                RegKey.SetValue(valueName, value)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
