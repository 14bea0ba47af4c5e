Imports RegistryStudio
Imports RegistryStudio.RegistryAccess

''' <summary>
''' RegistryAccess's public calls on the Coredll stand-in, each test in a store folder of its own.
''' </summary>
Public Class RegistryTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance draws a new random folder, so no test sees values saved by another.
    ''' </summary>
    Private ReadOnly store As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        ' The constructor runs once per test, pointing the registry calls at that test's folder
        ' before any of them are made.
        Environment.SetEnvironmentVariable("POCKETPC_REGISTRY", store)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(store) Then Directory.Delete(store, True)
    End Sub

    <Fact>
    Public Sub SavedValuesReadBackAndAMissingOneIsNothing()
        SaveSetting(HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Text", "abc", RegValueType.REG_SZ)
        ' The number is saved as REG_DWORD but still comes back as the string "42".
        SaveSetting(HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Number", "42", RegValueType.REG_DWORD)
        Assert.Equal("abc", GetSetting(HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Text"))
        Assert.Equal("42", GetSetting(HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Number"))
        ' A value name never saved reads back as Nothing, not as an empty string.
        Assert.Null(GetSetting(HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Missing"))
        ' "New\Key" does not exist before this call, so SaveSetting must create the key as well as
        ' the value.
        SaveSetting(HKEYConstants.HKEY_CURRENT_USER, "New\Key", "Text", "made", RegValueType.REG_SZ)
        Assert.Equal("made", GetSetting(HKEYConstants.HKEY_CURRENT_USER, "New\Key", "Text"))
    End Sub

    <Fact>
    Public Sub DeletedKeyLosesItsValues()
        ' The "Below" subfolder gives the key a subkey, so DeleteKey must remove a key that is not
        ' empty.
        Directory.CreateDirectory(Path.Combine(store, "HKEY_CURRENT_USER", "Scratch", "Below"))
        SaveSetting(HKEYConstants.HKEY_CURRENT_USER, "Scratch", "Text", "abc", RegValueType.REG_SZ)
        Assert.Equal("abc", GetSetting(HKEYConstants.HKEY_CURRENT_USER, "Scratch", "Text"))
        DeleteKey(HKEYConstants.HKEY_CURRENT_USER, "Scratch")
        Assert.Null(GetSetting(HKEYConstants.HKEY_CURRENT_USER, "Scratch", "Text"))
        Assert.False(Directory.Exists(Path.Combine(store, "HKEY_CURRENT_USER", "Scratch")))
    End Sub
End Class
