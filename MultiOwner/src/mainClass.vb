' Keeps contact details (name, company, address, telephone, email) for each named owner in a
' DataSet that is saved as XML, with one row per owner in the MultiOwnerTB table. Main prepares
' the Databases folder when the "\iPAQ File Store" folder exists, then shows frmMain modally.
' GetConfigXml and SetConfigXml both use MultiOwner.xml in that folder when the store exists,
' otherwise config.xml beside the executable. GetConfigXml creates the file with a "Default" row
' if it is missing, which SetConfigXml's first read relies on.
Imports System
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Public Class mainClass

    ''' <summary>
    ''' Folder of the running assembly, used as the fallback location for config.xml; it is an
    ''' instance field, so Get and Set need a mainClass instance.
    ''' </summary>
    Public AppPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    Public Shared Sub Main()
        If Not IO.Directory.Exists("\iPAQ File Store\Databases") Then
            If IO.Directory.Exists("\iPAQ File Store") Then
                IO.Directory.CreateDirectory("\iPAQ File Store\Databases")
            End If
        End If
        Dim frmMain As New frmMain()
        ' ShowDialog blocks until the form closes, so Dispose and Application.Exit run only after
        ' the user is done.
        Call frmMain.ShowDialog()
        Call frmMain.Dispose()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Fills the ByRef arguments from the row whose Owner matches; if no row matches, every
    ''' argument keeps the value the caller passed in.
    ''' </summary>
    Public Sub GetConfigXml(ByVal Owner As String, Optional ByRef Name As String = "", Optional ByRef Company As String = "", Optional ByRef Address As String = "", Optional ByRef Telephone As String = "", Optional ByRef Email As String = "")

        Dim xmlFile As String = AppPath & "\config.xml"

        If IO.Directory.Exists("\iPAQ File Store") Then
            If Not IO.Directory.Exists("\iPAQ File Store\Databases") Then
                IO.Directory.CreateDirectory("\iPAQ File Store\Databases")
            End If
            xmlFile = "\iPAQ File Store\Databases\MultiOwner.xml"
        End If

        Dim objDataSet As New DataSet("MultiOwner")
        If IO.File.Exists(xmlFile) Then
            System.Windows.Forms.Application.DoEvents()
            Call objDataSet.ReadXml(xmlFile)
        Else
            ' No file yet, so the schema is built by hand as six string columns and seeded with
            ' one "Default" row of empty strings.
            Call objDataSet.Tables.Add("MultiOwnerTB")
            With objDataSet.Tables("MultiOwnerTB")
                Call .Columns.Add("Owner", GetType(String))
                Call .Columns.Add("Name", GetType(String))
                Call .Columns.Add("Company", GetType(String))
                Call .Columns.Add("Address", GetType(String))
                Call .Columns.Add("Telephone", GetType(String))
                Call .Columns.Add("Email", GetType(String))
            End With

            Dim objRow As DataRow = objDataSet.Tables("MultiOwnerTB").NewRow
            objRow("Owner") = "Default"
            objRow("Name") = ""
            objRow("Company") = ""
            objRow("Address") = ""
            objRow("Telephone") = ""
            objRow("Email") = ""
            Call objDataSet.Tables("MultiOwnerTB").Rows.Add(objRow)

            ' Writing immediately guarantees the file exists for later calls to SetConfigXml.
            Call objDataSet.WriteXml(xmlFile)
        End If

        For Each objRow As DataRow In objDataSet.Tables("MultiOwnerTB").Rows
            ' The loop does not stop at a match, so if two rows share the owner, the values from
            ' the last row win.
            If objRow("Owner") = Owner Then
                Name = CStr(objRow("Name"))
                Company = CStr(objRow("Company"))
                Address = CStr(objRow("Address"))
                Telephone = CStr(objRow("Telephone"))
                Email = CStr(objRow("Email"))
            End If
        Next objRow
    End Sub

    Public Sub SetConfigXml(ByVal Owner As String, Optional ByRef Name As String = "", Optional ByRef Company As String = "", Optional ByRef Address As String = "", Optional ByRef Telephone As String = "", Optional ByRef Email As String = "")

        Dim xmlFile As String = AppPath & "\config.xml"
        If IO.Directory.Exists("\iPAQ File Store") Then
            If Not IO.Directory.Exists("\iPAQ File Store\Databases") Then
                IO.Directory.CreateDirectory("\iPAQ File Store\Databases")
            End If
            xmlFile = "\iPAQ File Store\Databases\MultiOwner.xml"
        End If

        Dim bIsOwnerExist As Boolean = False
        Dim objRow As DataRow
        Dim objNewRow As DataRow
        Dim objDataSet As New DataSet("MultiOwner")
        ' Precondition: the file must already exist and hold a MultiOwnerTB table, as left by
        ' GetConfigXml.
        Call objDataSet.ReadXml(xmlFile)
        For Each objRow In objDataSet.Tables("MultiOwnerTB").Rows
            ' Matching ignores case, and the stored Owner takes the caller's spelling, so saving
            ' "bob" over an existing "Bob" renames it to "bob".
            If LCase(objRow("Owner").ToString) = LCase(Owner) Then
                objRow("Owner") = Owner
                objRow("Name") = Name
                objRow("Company") = Company
                objRow("Address") = Address
                objRow("Telephone") = Telephone
                objRow("Email") = Email
                bIsOwnerExist = True
                objDataSet.WriteXml(xmlFile)
                Exit For
            End If
        Next

        ' No row matched, so the set is cleared and reloaded from the file before one new row is
        ' appended and the whole set is written back.
        If bIsOwnerExist = False Then
            objDataSet.Clear()
            If IO.File.Exists(xmlFile) Then
                Call objDataSet.ReadXml(xmlFile)
            End If
            objNewRow = objDataSet.Tables("MultiOwnerTB").NewRow
            objNewRow("Owner") = Owner
            objNewRow("Name") = Name
            objNewRow("Company") = Company
            objNewRow("Address") = Address
            objNewRow("Telephone") = Telephone
            objNewRow("Email") = Email
            objDataSet.Tables("MultiOwnerTB").Rows.Add(objNewRow)
            objDataSet.WriteXml(xmlFile)
        End If
    End Sub

End Class
