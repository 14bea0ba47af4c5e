''' <summary>
''' Reads, writes and deletes registry values through the Coredll registry API, with text and 32-bit
''' numbers passed as strings. GetSetting goes through QueryValue, which opens the key, reads the
''' value with QueryValueEx and closes the handle. SaveSetting goes through SetKeyValue, which makes
''' sure the key exists, reopens it and writes with SetValueEx. DeleteKey calls the API directly.
''' Each call opens and closes its own handle, so no state is kept between calls and they can be
''' made in any order.
''' </summary>
Public Class RegistryAccess
    Private Declare Function RegCloseKey Lib "Coredll" Alias "RegCloseKey" (ByVal hkey As Integer) As Integer
    Private Declare Function RegCreateKeyEx Lib "Coredll" Alias "RegCreateKeyExW" (ByVal hkey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Private Declare Function RegDeleteKey Lib "Coredll" Alias "RegDeleteKeyW" (ByVal hkey As Integer, ByVal lpSubKey As String) As Integer
    Private Declare Function RegOpenKeyEx Lib "Coredll" Alias "RegOpenKeyExW" (ByVal hkey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    ''' <summary>
    ''' This binding and the one on the next line call the same native function; this one receives
    ''' the data into an Integer for DWORD values, and the other receives it into a string buffer.
    ''' </summary>
    Private Declare Function RegQueryValueExLong Lib "Coredll" Alias "RegQueryValueExW" (ByVal hkey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Integer, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "Coredll" Alias "RegQueryValueExW" (ByVal hkey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegSetValueExLong Lib "Coredll" Alias "RegSetValueExW" (ByVal hkey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpValue As Integer, ByVal cbData As Integer) As Integer
    Private Declare Function RegSetValueEx Lib "Coredll" Alias "RegSetValueExW" (ByVal hkey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpValue As String, ByVal cbData As Integer) As Integer
    Public Enum HKEYConstants
        ''' <summary>
        ''' These are the predefined root handles; they are passed unchanged to the API as the
        ''' parent key.
        ''' </summary>
        HKEY_CURRENT_USER = -2147483647
        HKEY_LOCAL_MACHINE = -2147483646
    End Enum
    Public Enum RegValueType
        REG_DWORD = 4                  ' 32-bit number
        REG_BINARY = 3                 ' Binary format
        REG_SZ = 1                     ' Text
    End Enum

    ''' <summary>
    ''' Requested as the access rights on every create and open in this class.
    ''' </summary>
    Private Const KEY_ALL_ACCESS = 63
    Private Const REG_OPTION_NON_VOLATILE = 0

    Private Shared Sub CreateNewKey(ByVal lSection As Long, ByVal sNewKeyName As String)
        Dim hNewKey As Long ' Handle to new registry key
        Dim lRetVal As Long 'Result of the RegCreateKeyEx function

        ' RegCreateKeyEx opens the key if it already exists and creates it otherwise. The handle
        ' is closed at once because only the key's existence matters here; SetKeyValue reopens the
        ' key itself.
        lRetVal = RegCreateKeyEx(lSection, sNewKeyName, 0&, vbNullString, REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, 0&, hNewKey, lRetVal)
        RegCloseKey(hNewKey) 'Close the Registry Key

    End Sub
    Private Shared Function QueryValueEx(ByVal lhKey As Long, ByVal szValueName As String, ByRef vValue As String) As Long
        Dim lResult As Long 'Result of the RegQueryValueEx function
        Dim lValueType As Long 'Hold Type of data
        Dim strBufer As String ' Buffer
        Dim lDataBufferSize As Long ' Hold Size of Data
        Dim intZeroPos As Integer ' Null Character Position
        Dim lValue As Long ' Temporary Long Hold Value

        ' With no data buffer, this first call only reports the value's type and its size in
        ' bytes, and the type chooses the branch below.
        lResult = RegQueryValueEx(lhKey, szValueName, 0&, lValueType, 0, lDataBufferSize)

        Select Case lValueType 'Determine the value type for defaults
            Case RegValueType.REG_SZ, RegValueType.REG_BINARY 'For strings
                ' The buffer gets one character per byte of data, so it is longer than the text.
                ' For example, "Hi" stored as 6 bytes gives a 6-character buffer.
                strBufer = StrDup(CInt(lDataBufferSize), Chr(0))
                lResult = RegQueryValueEx(lhKey, szValueName, 0&, lValueType, strBufer, lDataBufferSize)
                If lResult = 0 Then
                    ' Cutting at the first null drops the terminator and the unused part of the
                    ' buffer, so "Hi" followed by nulls becomes "Hi".
                    intZeroPos = InStr(strBufer, Chr(0))
                    If intZeroPos > 0 Then
                        vValue = Left$(strBufer, intZeroPos - 1)
                    Else
                        vValue = strBufer
                    End If
                Else
                    vValue = ""
                End If

            Case RegValueType.REG_DWORD 'For Dword
                lResult = RegQueryValueExLong(lhKey, szValueName, 0&, lValueType, lValue, lDataBufferSize)
                If lResult = 0 Then
                    ' A stored 42 comes back as "42". If the read fails, vValue is left unchanged.
                    vValue = lValue.ToString
                End If

            Case Else
                ' Any other type, or a value whose type could not be read, yields -1 and leaves
                ' vValue unassigned.
                lResult = -1
        End Select

        QueryValueEx = lResult 'Return the result
    End Function

    ''' <summary>
    ''' Only the text is returned; the status codes from opening and reading are discarded.
    ''' </summary>
    Private Shared Function QueryValue(ByVal lSection As Long, ByVal sKeyName As String, ByVal sValueName As String) As String
        Dim lResult As Long 'Result of the setting
        Dim lhKey As Long
        Dim lKeyValue As String

        'open key
        lResult = RegOpenKeyEx(lSection, sKeyName, 0, KEY_ALL_ACCESS, lhKey)
        'read setting
        lResult = QueryValueEx(lhKey, sValueName, lKeyValue)
        RegCloseKey(lhKey)

        'Return the result
        QueryValue = lKeyValue

    End Function
    Private Shared Function SetValueEx(ByVal hkey As Long, ByVal sValueName As String, ByVal lType As Long, ByVal vValue As String) As Long
        Dim lValue As Long
        Dim sValue As String
        Select Case lType ' Determine the value type
            Case RegValueType.REG_SZ, RegValueType.REG_BINARY ' For strings
                ' The null terminator is included in the write. The byte count is twice the
                ' character count, so "Hi" becomes 3 characters and 6 bytes.
                sValue = vValue + Chr(0)
                SetValueEx = RegSetValueEx(hkey, sValueName, 0&, lType, sValue, Len(sValue) * 2)
            Case RegValueType.REG_DWORD 'For Dword
                ' The text is converted implicitly to a number, so "42" is written as 4 bytes
                ' holding 42.
                lValue = vValue
                SetValueEx = RegSetValueExLong(hkey, sValueName, 0&, lType, lValue, 4&)
        End Select

    End Function
    Private Shared Sub SetKeyValue(ByVal lSection As Long, ByVal sKeyName As String, ByVal sValueName As String, ByVal vValueSetting As String, ByVal lValueType As Long)
        Dim lResult As Long 'Result of the setting
        Dim lhKey As Long

        'create the key if it does not exist yet, then open it
        CreateNewKey(lSection, sKeyName)
        ' The key must be reopened here because CreateNewKey closes its handle before returning.
        lResult = RegOpenKeyEx(lSection, sKeyName, 0, KEY_ALL_ACCESS, lhKey)
        'set value
        lResult = SetValueEx(lhKey, sValueName, lValueType, vValueSetting)
        RegCloseKey(lhKey)

    End Sub
    Shared Function GetSetting(ByVal h As HKEYConstants, ByVal RegKey As String, ByVal ValueName As String) As String
        Return QueryValue(h, RegKey, ValueName)
    End Function
    Shared Sub SaveSetting(ByVal h As HKEYConstants, ByVal RegKey As String, ByVal ValueName As String, ByVal Value As String, ByVal rType As RegValueType)
        SetKeyValue(h, RegKey, ValueName, Value, rType)
    End Sub
    Shared Sub DeleteKey(ByVal h As HKEYConstants, ByVal RegKey As String)
        ' Removes the named subkey under the chosen root; the API result is ignored.
        RegDeleteKey(h, RegKey)
    End Sub
End Class
