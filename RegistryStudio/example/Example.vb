Imports RegistryStudio

''' <summary>
''' Writes a text and a number into the key named on the command line, reads both back,
''' then deletes the key and reads it again to show that it is gone.
''' </summary>
Module Example
    Sub Main(ByVal args As String())
        Dim key As String = args(0)
        Dim root As RegistryAccess.HKEYConstants = RegistryAccess.HKEYConstants.HKEY_CURRENT_USER

        RegistryAccess.SaveSetting(root, key, "Greeting", "Hello from RegistryStudio", RegistryAccess.RegValueType.REG_SZ)
        RegistryAccess.SaveSetting(root, key, "Count", "42", RegistryAccess.RegValueType.REG_DWORD)
        Console.WriteLine("Greeting = " & RegistryAccess.GetSetting(root, key, "Greeting"))
        Console.WriteLine("Count = " & RegistryAccess.GetSetting(root, key, "Count"))

        RegistryAccess.DeleteKey(root, key)
        If RegistryAccess.GetSetting(root, key, "Greeting") Is Nothing Then
            Console.WriteLine(key & " is deleted")
        End If
    End Sub
End Module
