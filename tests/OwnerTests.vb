Imports RegistryStudio

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The owner tabs as the program joins them: frmMain's Load and tab switches read the sets through
''' mainClass, the Save buttons write them with SetConfigXml and the Set buttons call ConvertRegis.
''' </summary>
Public Class OwnerTests
    Implements IDisposable

    ''' <summary>
    ''' Points to config.xml beside the executable, which mainClass uses whenever "\iPAQ File Store"
    ''' is absent.
    ''' </summary>
    Private ReadOnly configFile As String = New mainClass().AppPath & "\config.xml"
    Private ReadOnly store As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        ' Deleting the file makes GetConfigXml build a new one holding only the "Default" row, so
        ' each test begins from that state.
        File.Delete(configFile)
        ' The registry calls keep their keys and values as folders and files under this random
        ' temporary folder, so tests never share values.
        Environment.SetEnvironmentVariable("POCKETPC_REGISTRY", store)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(configFile)
        If Directory.Exists(store) Then Directory.Delete(store, True)
    End Sub

    <Fact>
    Public Sub StartOpensTheTabsOnANewDefaultSetAndMovesTheShortcut()
        ' Remembering this lets Finally delete \Windows only if the test created it.
        Dim hadWindows As Boolean = Directory.Exists("\Windows")
        Directory.CreateDirectory("\Windows\StartUp")
        File.WriteAllText("\Windows\MultiOwnerTray.lnk", "new")
        ' The assertions below expect the form to remove the root shortcut and leave its content
        ' ("new") in StartUp in place of "old".
        File.WriteAllText("\Windows\StartUp\MultiOwnerTray.lnk", "old")
        Try
            Using form As New frmMain()
                form.Show()
                Assert.Equal("Multi Owner", form.Text)
                Assert.Equal({"Default", "Owner I", "Owner II", "Owner III", "About"},
                             form.tbControl.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
                Assert.StartsWith("(c) 1999-2003", form.txtInfo.Text)
                Assert.Equal(New Drawing.Size(31, 30), form.PictureBox1.Image.Size)
            End Using
            ' The file already holds the Default set once the form is closed, because it was
            ' created while the form loaded.
            Assert.Contains("<Owner>Default</Owner>", File.ReadAllText(configFile))
            Assert.False(File.Exists("\Windows\MultiOwnerTray.lnk"))
            Assert.Equal("new", File.ReadAllText("\Windows\StartUp\MultiOwnerTray.lnk"))
        Finally
            If Not hadWindows Then Directory.Delete("\Windows", True)
        End Try
    End Sub

    <Fact>
    Public Sub SavedSetsLoadOnTheirTabsAndUnsavedOnesLeaveTheFields()
        Dim clsMO As New mainClass
        Using form As New frmMain()
            form.Show()
            clsMO.SetConfigXml("Owner1", "Ann", "Acme", "1 Road", "123", "ann@example.com")
            ' The second save for "Default" matches the existing row case-insensitively and
            ' overwrites it, so the file keeps one Default row with Name "Carl".
            clsMO.SetConfigXml("Default", "Bob")
            clsMO.SetConfigXml("Default", "Carl")
            ' Owner III is never saved, and GetConfigXml leaves its ByRef arguments unchanged when
            ' no row matches, so the typed text is expected to survive the tab switch.
            form.txtName3.Text = "typed"

            form.tbControl.SelectedIndex = 1
            Assert.Equal({"Ann", "Acme", "1 Road", "123", "ann@example.com"},
                         {form.txtName1.Text, form.txtCompany1.Text, form.txtAddress1.Text, form.txtTelephone1.Text, form.txtEmail1.Text})
            form.tbControl.SelectedIndex = 0
            Assert.Equal("Carl", form.txtName0.Text)
            form.tbControl.SelectedIndex = 3
            Assert.Equal("typed", form.txtName3.Text)
        End Using
        ' Split gives one more piece than there are separators, so subtracting 1 counts the
        ' Default rows.
        Assert.Equal(1, Split(File.ReadAllText(configFile), "<Owner>Default</Owner>").Length - 1)
    End Sub

    <Fact>
    Public Sub StorageFolderHoldsTheSetsInMultiOwnerXml()
        Dim hadStorage As Boolean = Directory.Exists("\iPAQ File Store")
        Directory.CreateDirectory("\iPAQ File Store")
        Try
            Dim clsMO As New mainClass
            Dim name As String = ""
            ' This first read creates MultiOwner.xml in the storage folder, which SetConfigXml
            ' needs because it reads the file without checking that it exists.
            clsMO.GetConfigXml("Owner2", name)
            clsMO.SetConfigXml("Owner2", "Dora")
            clsMO.GetConfigXml("Owner2", name)
            Assert.Equal("Dora", name)
            Assert.Contains("Dora", File.ReadAllText("\iPAQ File Store\Databases\MultiOwner.xml"))
            ' Once the storage root exists, config.xml beside the executable is never created.
            Assert.False(File.Exists(configFile))
        Finally
            If Not hadStorage Then Directory.Delete("\iPAQ File Store", True)
        End Try
    End Sub

    <Fact>
    Public Sub SetWritesTheFixedOwnerRecord()
        Using form As New frmMain()
            ' The 40-character name exceeds its 36-character field, so only 36 "n" characters are
            ' stored.
            form.ConvertRegis(New String("n"c, 40), "Co", "Addr", "Tel", "mail")
        End Using
        ' Each field at its offset (0, 36, 72, 258, 283), null-padded or cut to its width, and the
        ' terminator that SaveSetting adds.
        Dim record As String = Text.Encoding.UTF8.GetString(File.ReadAllBytes(Path.Combine(store, "HKEY_CURRENT_USER", "ControlPanel", "Owner", "Owner")))
        Dim fields As String = New String("n"c, 36) & "Co".PadRight(36, Chr(0)) & "Addr".PadRight(186, Chr(0)) & "Tel".PadRight(25, Chr(0)) & "mail".PadRight(36, Chr(0))
        Assert.Equal("3" & vbLf & fields & Chr(0), record)
        ' The name fills its whole width with no null after it, so reading stops only at the null
        ' after "Co" and returns 36 "n" characters plus "Co".
        Assert.Equal(New String("n"c, 36) & "Co", RegistryAccess.GetSetting(RegistryAccess.HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Owner"))
    End Sub
End Class
