' Keeps four owner profiles, one per tab, keyed "Default" and "Owner1" to "Owner3", and each
' profile has name, company, address, telephone and email text boxes. Save buttons pass a tab's
' key and fields to mainClass.SetConfigXml, and loading the form or switching tabs calls
' GetConfigXml with the same key and fields. Set buttons pass a tab's current field texts to
' ConvertRegis, which packs them into one fixed-width record and writes it to the registry. Each
' handler builds its own mainClass, so the form holds no profile state between calls.
Imports RegistryStudio
Imports System.IO
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The tab index picks both the profile key and the matching field set, so tabs 0 to 3 use the
    ''' Default, Owner1, Owner2 and Owner3 controls; any other index does nothing.
    ''' </summary>
    Private Sub tbControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbControl.SelectedIndexChanged
        Dim clsMO As New mainClass
        Select Case tbControl.SelectedIndex
            Case 0
                clsMO.GetConfigXml("Default", txtName0.Text, txtCompany0.Text, txtAddress0.Text, txtTelephone0.Text, txtEmail0.Text)
            Case 1
                clsMO.GetConfigXml("Owner1", txtName1.Text, txtCompany1.Text, txtAddress1.Text, txtTelephone1.Text, txtEmail1.Text)
            Case 2
                clsMO.GetConfigXml("Owner2", txtName2.Text, txtCompany2.Text, txtAddress2.Text, txtTelephone2.Text, txtEmail2.Text)
            Case 3
                clsMO.GetConfigXml("Owner3", txtName3.Text, txtCompany3.Text, txtAddress3.Text, txtTelephone3.Text, txtEmail3.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Save buttons store a tab's fields under its key and leave the registry alone; only the Set
    ''' buttons apply a profile.
    ''' </summary>
    Private Sub btSave0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave0.Click
        Dim clsMO As New mainClass
        clsMO.SetConfigXml("Default", txtName0.Text, txtCompany0.Text, txtAddress0.Text, txtTelephone0.Text, txtEmail0.Text)
        MsgBox("Owner Save", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    Private Sub btSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave1.Click
        Dim clsMO As New mainClass
        clsMO.SetConfigXml("Owner1", txtName1.Text, txtCompany1.Text, txtAddress1.Text, txtTelephone1.Text, txtEmail1.Text)
        MsgBox("Owner Save", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    Private Sub btSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave2.Click
        Dim clsMO As New mainClass
        clsMO.SetConfigXml("Owner2", txtName2.Text, txtCompany2.Text, txtAddress2.Text, txtTelephone2.Text, txtEmail2.Text)
        MsgBox("Owner Save", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    Private Sub btSave3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave3.Click
        Dim clsMO As New mainClass
        clsMO.SetConfigXml("Owner3", txtName3.Text, txtCompany3.Text, txtAddress3.Text, txtTelephone3.Text, txtEmail3.Text)
        MsgBox("Owner Save", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    ''' <summary>
    ''' Only the Default profile is requested on load; the other profiles are requested when their
    ''' tabs are selected.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsMO As New mainClass
        clsMO.GetConfigXml("Default", txtName0.Text, txtCompany0.Text, txtAddress0.Text, txtTelephone0.Text, txtEmail0.Text)
        txtInfo.Text = "(c) 1999-2003 Sample Soft Co., Ltd." & vbCrLf & _
                       "Website: http://www.samplesoft.example" & vbCrLf & _
                       "1 Sample Road, Sample District, Sample City." & vbCrLf & _
                       "Tel:+000-000-0000#3, Mobile:+000-000-0001" & vbCrLf & vbCrLf & _
                       "Warning: This program is protected by" & vbCrLf & _
                       "copyright law and international." & vbCrLf & _
                       "Unauthorize reproduction or distribution of this" & vbCrLf & _
                       "program, or any portion of it, may result in" & vbCrLf & _
                       "severe civil and criminal penaties, and will" & vbCrLf & _
                       "be prosecuted to the maximum exten possible" & vbCrLf & _
                       "under law."
        ' A shortcut found in \Windows is moved into \Windows\StartUp and replaces any copy
        ' already there. The delete has to come first because File.Move throws when the
        ' destination file exists. If \Windows has no shortcut, nothing is changed.
        If File.Exists("\Windows\MultiOwnerTray.lnk") = True Then
            If File.Exists("\Windows\StartUp\MultiOwnerTray.lnk") = True Then
                'Delete file in Windows\StartUp
                File.Delete("\Windows\StartUp\MultiOwnerTray.lnk")
            End If
            'move file to startup
            File.Move("\Windows\MultiOwnerTray.lnk", "\Windows\StartUp\MultiOwnerTray.lnk")


        End If
    End Sub


    ''' <summary>
    ''' Applies the Default tab's text as it is typed, whether or not it has been saved.
    ''' </summary>
    Private Sub btSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet.Click
        ConvertRegis(txtName0.Text, txtCompany0.Text, txtAddress0.Text, txtTelephone0.Text, txtEmail0.Text)
        MsgBox("Owner Changed", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    ''' <summary>
    ''' Builds a 319-character record from five fixed-width fields in this order: name 36, company
    ''' 36, address 186, telephone 25 and email 36. It stores the record in HKEY_CURRENT_USER under
    ''' ControlPanel\Owner, in the value Owner, as REG_BINARY.
    ''' </summary>
    Public Sub ConvertRegis(ByVal _Name As String, ByVal _Company As String, ByVal _Address As String, ByVal _Telephone As String, ByVal _Email As String)

        Dim Name As String = Space(36)
        Dim Company As String = Space(36)
        Dim Address As String = Space(186)
        Dim Phone As String = Space(25)
        Dim Email As String = Space(36)
        Dim sOwner As String = ""

        ' Each space buffer becomes the same number of null characters, appended after the input,
        ' so the Mid calls below always return exactly the field width. For example, "Ann" becomes
        ' "Ann" plus 33 nulls, an empty name becomes 36 nulls, and a 40-character name keeps only
        ' its first 36.
        Name = _Name + Replace(Name, " ", vbNullChar)
        Company = _Company + Replace(Company, " ", vbNullChar)
        Address = _Address + Replace(Address, " ", vbNullChar)
        Phone = _Telephone + Replace(Phone, " ", vbNullChar)
        Email = _Email + Replace(Email, " ", vbNullChar)

        ' The fixed widths set each field's offset: company starts at character 37, address at 73,
        ' telephone at 259 and email at 284.
        sOwner = Mid(Name, 1, 36) & Mid(Company, 1, 36) & Mid(Address, 1, 186) & Mid(Phone, 1, 25) & Mid(Email, 1, 36)

        ' RegistryAccess.SaveSetting decides how the string is turned into bytes.
        RegistryAccess.SaveSetting(RegistryAccess.HKEYConstants.HKEY_CURRENT_USER, "ControlPanel\Owner", "Owner", sOwner, RegistryAccess.RegValueType.REG_BINARY)

    End Sub

    ''' <summary>
    ''' Set buttons 1 to 3 do the same as btSet, each with its own tab's fields.
    ''' </summary>
    Private Sub btSet3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet3.Click
        ConvertRegis(txtName3.Text, txtCompany3.Text, txtAddress3.Text, txtTelephone3.Text, txtEmail3.Text)
        MsgBox("Owner Changed", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    Private Sub btSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet2.Click
        ConvertRegis(txtName2.Text, txtCompany2.Text, txtAddress2.Text, txtTelephone2.Text, txtEmail2.Text)
        MsgBox("Owner Changed", MsgBoxStyle.Information, "Multi Owner")
    End Sub

    Private Sub btSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet1.Click

        ConvertRegis(txtName1.Text, txtCompany1.Text, txtAddress1.Text, txtTelephone1.Text, txtEmail1.Text)
        MsgBox("Owner Changed", MsgBoxStyle.Information, "Multi Owner")

    End Sub
End Class
