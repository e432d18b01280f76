Imports Microsoft.Win32
Module RegistryAccess

   ' Returns a value from a subkey in the registry. If call fails, an empty string is returned.
   Function GetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String) As String
      Dim OpenKey As RegistryKey
      Try
         ' CreateSubKey creates the key when absent, so even a read leaves the key behind.
         OpenKey = Registry.CurrentUser.CreateSubKey(KeyName)
         ' The "" default covers a missing entry; only null-reference failures become "", other
         ' exceptions reach the caller.
         GetKeyValue = OpenKey.GetValue(SubKeyEntry, "").ToString()
      Catch ex As NullReferenceException
         GetKeyValue = ""
      Finally
         ' OpenKey is Nothing when CreateSubKey threw.
         If OpenKey IsNot Nothing Then
            OpenKey.Close()
         End If
      End Try
   End Function

   ' Updates (or creates) a value for a subkey in the registry. Returns True on success
   ' and False if the call fails.
   Function SetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String, _
                         ByVal SubKeyValue As String) As Boolean
      Dim OpenKey As RegistryKey
      Try
         OpenKey = Registry.CurrentUser.CreateSubKey(KeyName)
         OpenKey.SetValue(SubKeyEntry, SubKeyValue)
         Return True
      Catch ex As Exception
         ' Any failure, including denied access, is reported as False rather than thrown.
         Return False
      Finally
         If OpenKey IsNot Nothing Then
            OpenKey.Close()
         End If
      End Try
   End Function


    Function GetKeyValueHKLM(ByVal KeyName As String, ByVal SubKeyEntry As String) As String
        Dim OpenKey As RegistryKey
        Try
            ' Same as GetKeyValue but under HKEY_LOCAL_MACHINE, opened read-only since opening
            ' for write usually needs administrator rights.
            OpenKey = Registry.LocalMachine.OpenSubKey(KeyName)
            GetKeyValueHKLM = OpenKey.GetValue(SubKeyEntry, "").ToString()
        Catch ex As NullReferenceException
            GetKeyValueHKLM = ""
        Finally
            If OpenKey IsNot Nothing Then
                OpenKey.Close()
            End If
        End Try
    End Function

    ' Updates (or creates) a value for a subkey in the registry. Returns True on success
    ' and False if the call fails.
    Function SetKeyValueHKLM(ByVal KeyName As String, ByVal SubKeyEntry As String, _
                          ByVal SubKeyValue As String) As Boolean
        Dim OpenKey As RegistryKey
        Try
            OpenKey = Registry.LocalMachine.CreateSubKey(KeyName)
            OpenKey.SetValue(SubKeyEntry, SubKeyValue)
            Return True
        Catch ex As Exception
            Return False
        Finally
            If OpenKey IsNot Nothing Then
                OpenKey.Close()
            End If
        End Try
    End Function
End Module
