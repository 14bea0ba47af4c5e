Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tbControl As System.Windows.Forms.TabControl
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtName0 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany0 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress0 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone0 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail0 As System.Windows.Forms.TextBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail3 As System.Windows.Forms.TextBox
    Friend WithEvents lbOwnerCap0 As System.Windows.Forms.Label
    Friend WithEvents lbOwnerCap1 As System.Windows.Forms.Label
    Friend WithEvents lbOwnerCap2 As System.Windows.Forms.Label
    Friend WithEvents lbOwnerCap3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents btSave0 As System.Windows.Forms.Button
    Friend WithEvents btSave1 As System.Windows.Forms.Button
    Friend WithEvents btSave2 As System.Windows.Forms.Button
    Friend WithEvents btSave3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btSet As System.Windows.Forms.Button
    Friend WithEvents btSet1 As System.Windows.Forms.Button
    Friend WithEvents btSet2 As System.Windows.Forms.Button
    Friend WithEvents btSet3 As System.Windows.Forms.Button
    Friend WithEvents tp1 As System.Windows.Forms.TabPage
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents tp3 As System.Windows.Forms.TabPage
    Friend WithEvents tp4 As System.Windows.Forms.TabPage
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.tbControl = New System.Windows.Forms.TabControl
        Me.tp1 = New System.Windows.Forms.TabPage
        Me.btSet = New System.Windows.Forms.Button
        Me.btSave0 = New System.Windows.Forms.Button
        Me.lbOwnerCap0 = New System.Windows.Forms.Label
        Me.txtEmail0 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTelephone0 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAddress0 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCompany0 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tp2 = New System.Windows.Forms.TabPage
        Me.btSet1 = New System.Windows.Forms.Button
        Me.btSave1 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbOwnerCap1 = New System.Windows.Forms.Label
        Me.txtEmail1 = New System.Windows.Forms.TextBox
        Me.txtTelephone1 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtCompany1 = New System.Windows.Forms.TextBox
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.tp3 = New System.Windows.Forms.TabPage
        Me.btSet2 = New System.Windows.Forms.Button
        Me.btSave2 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbOwnerCap2 = New System.Windows.Forms.Label
        Me.txtEmail2 = New System.Windows.Forms.TextBox
        Me.txtTelephone2 = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtCompany2 = New System.Windows.Forms.TextBox
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.tp4 = New System.Windows.Forms.TabPage
        Me.btSet3 = New System.Windows.Forms.Button
        Me.btSave3 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbOwnerCap3 = New System.Windows.Forms.Label
        Me.txtEmail3 = New System.Windows.Forms.TextBox
        Me.txtTelephone3 = New System.Windows.Forms.TextBox
        Me.txtAddress3 = New System.Windows.Forms.TextBox
        Me.txtCompany3 = New System.Windows.Forms.TextBox
        Me.txtName3 = New System.Windows.Forms.TextBox
        Me.tpAbout = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.tbControl.Controls.Add(Me.tp1)
        Me.tbControl.Controls.Add(Me.tp2)
        Me.tbControl.Controls.Add(Me.tp3)
        Me.tbControl.Controls.Add(Me.tp4)
        Me.tbControl.Controls.Add(Me.tpAbout)
        Me.tbControl.SelectedIndex = 0
        Me.tbControl.Size = New System.Drawing.Size(254, 270)
        '
        'tp1
        '
        Me.tp1.Controls.Add(Me.btSet)
        Me.tp1.Controls.Add(Me.btSave0)
        Me.tp1.Controls.Add(Me.lbOwnerCap0)
        Me.tp1.Controls.Add(Me.txtEmail0)
        Me.tp1.Controls.Add(Me.Label5)
        Me.tp1.Controls.Add(Me.txtTelephone0)
        Me.tp1.Controls.Add(Me.Label4)
        Me.tp1.Controls.Add(Me.txtAddress0)
        Me.tp1.Controls.Add(Me.Label3)
        Me.tp1.Controls.Add(Me.txtCompany0)
        Me.tp1.Controls.Add(Me.Label2)
        Me.tp1.Controls.Add(Me.txtName0)
        Me.tp1.Controls.Add(Me.Label1)
        Me.tp1.Location = New System.Drawing.Point(4, 4)
        Me.tp1.Size = New System.Drawing.Size(246, 244)
        Me.tp1.Text = "Default"
        '
        'btSet
        '
        Me.btSet.Location = New System.Drawing.Point(91, 211)
        Me.btSet.Size = New System.Drawing.Size(64, 24)
        Me.btSet.Text = "Set"
        '
        'btSave0
        '
        Me.btSave0.Location = New System.Drawing.Point(159, 211)
        Me.btSave0.Size = New System.Drawing.Size(64, 24)
        Me.btSave0.Text = "Save"
        '
        'lbOwnerCap0
        '
        Me.lbOwnerCap0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbOwnerCap0.ForeColor = System.Drawing.Color.Blue
        Me.lbOwnerCap0.Location = New System.Drawing.Point(14, 5)
        Me.lbOwnerCap0.Size = New System.Drawing.Size(152, 16)
        Me.lbOwnerCap0.Text = "Owner Information"
        '
        'txtEmail0
        '
        Me.txtEmail0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEmail0.Location = New System.Drawing.Point(59, 166)
        Me.txtEmail0.Size = New System.Drawing.Size(165, 20)
        Me.txtEmail0.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(19, 167)
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.Text = "E-mail: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTelephone0
        '
        Me.txtTelephone0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTelephone0.Location = New System.Drawing.Point(59, 140)
        Me.txtTelephone0.Size = New System.Drawing.Size(165, 20)
        Me.txtTelephone0.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(-9, 140)
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.Text = "Telephone: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAddress0
        '
        Me.txtAddress0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress0.Location = New System.Drawing.Point(59, 78)
        Me.txtAddress0.Multiline = True
        Me.txtAddress0.Size = New System.Drawing.Size(165, 57)
        Me.txtAddress0.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(9, 80)
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.Text = "Address: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCompany0
        '
        Me.txtCompany0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCompany0.Location = New System.Drawing.Point(59, 52)
        Me.txtCompany0.Size = New System.Drawing.Size(165, 20)
        Me.txtCompany0.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 54)
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Text = "Company: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName0
        '
        Me.txtName0.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtName0.Location = New System.Drawing.Point(59, 27)
        Me.txtName0.Size = New System.Drawing.Size(165, 20)
        Me.txtName0.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(19, 29)
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.Text = "Name: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.btSet1)
        Me.tp2.Controls.Add(Me.btSave1)
        Me.tp2.Controls.Add(Me.Label11)
        Me.tp2.Controls.Add(Me.Label12)
        Me.tp2.Controls.Add(Me.Label13)
        Me.tp2.Controls.Add(Me.Label14)
        Me.tp2.Controls.Add(Me.Label15)
        Me.tp2.Controls.Add(Me.lbOwnerCap1)
        Me.tp2.Controls.Add(Me.txtEmail1)
        Me.tp2.Controls.Add(Me.txtTelephone1)
        Me.tp2.Controls.Add(Me.txtAddress1)
        Me.tp2.Controls.Add(Me.txtCompany1)
        Me.tp2.Controls.Add(Me.txtName1)
        Me.tp2.Location = New System.Drawing.Point(4, 4)
        Me.tp2.Size = New System.Drawing.Size(246, 244)
        Me.tp2.Text = "Owner I"
        '
        'btSet1
        '
        Me.btSet1.Location = New System.Drawing.Point(91, 211)
        Me.btSet1.Size = New System.Drawing.Size(64, 24)
        Me.btSet1.Text = "Set"
        '
        'btSave1
        '
        Me.btSave1.Location = New System.Drawing.Point(159, 211)
        Me.btSave1.Size = New System.Drawing.Size(64, 24)
        Me.btSave1.Text = "Save"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(19, 167)
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.Text = "E-mail: "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(-9, 140)
        Me.Label12.Size = New System.Drawing.Size(68, 16)
        Me.Label12.Text = "Telephone: "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(9, 80)
        Me.Label13.Size = New System.Drawing.Size(50, 16)
        Me.Label13.Text = "Address: "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(3, 54)
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.Text = "Company: "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(19, 29)
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.Text = "Name: "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbOwnerCap1
        '
        Me.lbOwnerCap1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbOwnerCap1.ForeColor = System.Drawing.Color.Red
        Me.lbOwnerCap1.Location = New System.Drawing.Point(14, 5)
        Me.lbOwnerCap1.Size = New System.Drawing.Size(152, 16)
        Me.lbOwnerCap1.Text = "Owner Information I"
        '
        'txtEmail1
        '
        Me.txtEmail1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEmail1.Location = New System.Drawing.Point(59, 166)
        Me.txtEmail1.Size = New System.Drawing.Size(165, 20)
        Me.txtEmail1.Text = ""
        '
        'txtTelephone1
        '
        Me.txtTelephone1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTelephone1.Location = New System.Drawing.Point(59, 140)
        Me.txtTelephone1.Size = New System.Drawing.Size(165, 20)
        Me.txtTelephone1.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress1.Location = New System.Drawing.Point(59, 78)
        Me.txtAddress1.Multiline = True
        Me.txtAddress1.Size = New System.Drawing.Size(165, 57)
        Me.txtAddress1.Text = ""
        '
        'txtCompany1
        '
        Me.txtCompany1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCompany1.Location = New System.Drawing.Point(59, 52)
        Me.txtCompany1.Size = New System.Drawing.Size(165, 20)
        Me.txtCompany1.Text = ""
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtName1.Location = New System.Drawing.Point(59, 27)
        Me.txtName1.Size = New System.Drawing.Size(165, 20)
        Me.txtName1.Text = ""
        '
        'tp3
        '
        Me.tp3.Controls.Add(Me.btSet2)
        Me.tp3.Controls.Add(Me.btSave2)
        Me.tp3.Controls.Add(Me.Label16)
        Me.tp3.Controls.Add(Me.Label17)
        Me.tp3.Controls.Add(Me.Label18)
        Me.tp3.Controls.Add(Me.Label19)
        Me.tp3.Controls.Add(Me.Label20)
        Me.tp3.Controls.Add(Me.lbOwnerCap2)
        Me.tp3.Controls.Add(Me.txtEmail2)
        Me.tp3.Controls.Add(Me.txtTelephone2)
        Me.tp3.Controls.Add(Me.txtAddress2)
        Me.tp3.Controls.Add(Me.txtCompany2)
        Me.tp3.Controls.Add(Me.txtName2)
        Me.tp3.Location = New System.Drawing.Point(4, 4)
        Me.tp3.Size = New System.Drawing.Size(246, 244)
        Me.tp3.Text = "Owner II"
        '
        'btSet2
        '
        Me.btSet2.Location = New System.Drawing.Point(91, 211)
        Me.btSet2.Size = New System.Drawing.Size(64, 24)
        Me.btSet2.Text = "Set"
        '
        'btSave2
        '
        Me.btSave2.Location = New System.Drawing.Point(159, 211)
        Me.btSave2.Size = New System.Drawing.Size(64, 24)
        Me.btSave2.Text = "Save"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(19, 167)
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.Text = "E-mail: "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(-9, 140)
        Me.Label17.Size = New System.Drawing.Size(68, 16)
        Me.Label17.Text = "Telephone: "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(9, 80)
        Me.Label18.Size = New System.Drawing.Size(50, 16)
        Me.Label18.Text = "Address: "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(3, 54)
        Me.Label19.Size = New System.Drawing.Size(56, 16)
        Me.Label19.Text = "Company: "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(19, 29)
        Me.Label20.Size = New System.Drawing.Size(40, 16)
        Me.Label20.Text = "Name: "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbOwnerCap2
        '
        Me.lbOwnerCap2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbOwnerCap2.ForeColor = System.Drawing.Color.Red
        Me.lbOwnerCap2.Location = New System.Drawing.Point(14, 5)
        Me.lbOwnerCap2.Size = New System.Drawing.Size(152, 16)
        Me.lbOwnerCap2.Text = "Owner Information II"
        '
        'txtEmail2
        '
        Me.txtEmail2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEmail2.Location = New System.Drawing.Point(59, 166)
        Me.txtEmail2.Size = New System.Drawing.Size(165, 20)
        Me.txtEmail2.Text = ""
        '
        'txtTelephone2
        '
        Me.txtTelephone2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTelephone2.Location = New System.Drawing.Point(59, 140)
        Me.txtTelephone2.Size = New System.Drawing.Size(165, 20)
        Me.txtTelephone2.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress2.Location = New System.Drawing.Point(59, 78)
        Me.txtAddress2.Multiline = True
        Me.txtAddress2.Size = New System.Drawing.Size(165, 57)
        Me.txtAddress2.Text = ""
        '
        'txtCompany2
        '
        Me.txtCompany2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCompany2.Location = New System.Drawing.Point(59, 52)
        Me.txtCompany2.Size = New System.Drawing.Size(165, 20)
        Me.txtCompany2.Text = ""
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtName2.Location = New System.Drawing.Point(59, 27)
        Me.txtName2.Size = New System.Drawing.Size(165, 20)
        Me.txtName2.Text = ""
        '
        'tp4
        '
        Me.tp4.Controls.Add(Me.btSet3)
        Me.tp4.Controls.Add(Me.btSave3)
        Me.tp4.Controls.Add(Me.Label6)
        Me.tp4.Controls.Add(Me.Label7)
        Me.tp4.Controls.Add(Me.Label8)
        Me.tp4.Controls.Add(Me.Label9)
        Me.tp4.Controls.Add(Me.Label10)
        Me.tp4.Controls.Add(Me.lbOwnerCap3)
        Me.tp4.Controls.Add(Me.txtEmail3)
        Me.tp4.Controls.Add(Me.txtTelephone3)
        Me.tp4.Controls.Add(Me.txtAddress3)
        Me.tp4.Controls.Add(Me.txtCompany3)
        Me.tp4.Controls.Add(Me.txtName3)
        Me.tp4.Location = New System.Drawing.Point(4, 4)
        Me.tp4.Size = New System.Drawing.Size(246, 244)
        Me.tp4.Text = "Owner III"
        '
        'btSet3
        '
        Me.btSet3.Location = New System.Drawing.Point(91, 211)
        Me.btSet3.Size = New System.Drawing.Size(64, 24)
        Me.btSet3.Text = "Set"
        '
        'btSave3
        '
        Me.btSave3.Location = New System.Drawing.Point(159, 211)
        Me.btSave3.Size = New System.Drawing.Size(64, 24)
        Me.btSave3.Text = "Save"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(19, 167)
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.Text = "E-mail: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(-9, 140)
        Me.Label7.Size = New System.Drawing.Size(68, 16)
        Me.Label7.Text = "Telephone: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(9, 80)
        Me.Label8.Size = New System.Drawing.Size(50, 16)
        Me.Label8.Text = "Address: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(3, 54)
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.Text = "Company: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(19, 29)
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.Text = "Name: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbOwnerCap3
        '
        Me.lbOwnerCap3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbOwnerCap3.ForeColor = System.Drawing.Color.Red
        Me.lbOwnerCap3.Location = New System.Drawing.Point(14, 5)
        Me.lbOwnerCap3.Size = New System.Drawing.Size(152, 16)
        Me.lbOwnerCap3.Text = "Owner Information III"
        '
        'txtEmail3
        '
        Me.txtEmail3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtEmail3.Location = New System.Drawing.Point(59, 166)
        Me.txtEmail3.Size = New System.Drawing.Size(165, 20)
        Me.txtEmail3.Text = ""
        '
        'txtTelephone3
        '
        Me.txtTelephone3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtTelephone3.Location = New System.Drawing.Point(59, 140)
        Me.txtTelephone3.Size = New System.Drawing.Size(165, 20)
        Me.txtTelephone3.Text = ""
        '
        'txtAddress3
        '
        Me.txtAddress3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress3.Location = New System.Drawing.Point(59, 78)
        Me.txtAddress3.Multiline = True
        Me.txtAddress3.Size = New System.Drawing.Size(165, 57)
        Me.txtAddress3.Text = ""
        '
        'txtCompany3
        '
        Me.txtCompany3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtCompany3.Location = New System.Drawing.Point(59, 52)
        Me.txtCompany3.Size = New System.Drawing.Size(165, 20)
        Me.txtCompany3.Text = ""
        '
        'txtName3
        '
        Me.txtName3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtName3.Location = New System.Drawing.Point(59, 27)
        Me.txtName3.Size = New System.Drawing.Size(165, 20)
        Me.txtName3.Text = ""
        '
        'tpAbout
        '
        Me.tpAbout.Controls.Add(Me.PictureBox1)
        Me.tpAbout.Controls.Add(Me.txtInfo)
        Me.tpAbout.Controls.Add(Me.Label22)
        Me.tpAbout.Controls.Add(Me.Label23)
        Me.tpAbout.Controls.Add(Me.Label24)
        Me.tpAbout.Location = New System.Drawing.Point(4, 4)
        Me.tpAbout.Size = New System.Drawing.Size(246, 244)
        Me.tpAbout.Text = "About"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox1.Size = New System.Drawing.Size(31, 30)
        '
        'txtInfo
        '
        Me.txtInfo.AcceptsReturn = True
        Me.txtInfo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtInfo.Location = New System.Drawing.Point(3, 59)
        Me.txtInfo.Multiline = True
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(234, 181)
        Me.txtInfo.Text = ""
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(55, 39)
        Me.Label22.Size = New System.Drawing.Size(158, 16)
        Me.Label22.Text = ".NET Compact Framework"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(58, 21)
        Me.Label23.Size = New System.Drawing.Size(152, 13)
        Me.Label23.Text = "Hack Edition 1.3"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(58, 3)
        Me.Label24.Size = New System.Drawing.Size(144, 16)
        Me.Label24.Text = "Pocket Multi Owner"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(254, 275)
        Me.Controls.Add(Me.tbControl)
        Me.Menu = Me.MainMenu1
        Me.Text = "Multi Owner"

    End Sub

End Class
