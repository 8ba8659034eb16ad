Imports System.Data.OleDb
Imports System.IO
Imports BrateNo.Export

Namespace BrateNo.Import
''' <summary>
''' Imports the documents that Export.Exporter wrote (DocumentFileFormat): every DocNumber.xml in
''' SourceDataPath, with its parties, legals, related documents, extended fields and, when
''' ImportImages is set, its page images, into the database of ConnectionString. Each document is
''' written in a transaction of its own.
''' </summary>
Public Class Importer

    ''' <summary>
    ''' Raised for a document whose number already exists in the department. Overwrite comes in
    ''' False; set True, the existing document is deleted and the file imported in its place,
    ''' otherwise the file is skipped.
    ''' </summary>
    Public Event DocumentExists(ByVal DocNumber As String, ByVal Instrument As String, ByRef Overwrite As Boolean)
    Public Event PercentCompleteChanged(ByVal Total As Integer, ByVal Complete As Integer, ByVal Percent As Integer)

    Public Property ConnectionString As String
    Public Property SourceDataPath As String
    ''' <summary>
    ''' The folder of the image files; SourceDataPath when empty.
    ''' </summary>
    Public Property SourceImagePath As String
    Public Property ImportImages As Boolean
    ''' <summary>
    ''' The department the documents go to; when empty, the department named in each file.
    ''' </summary>
    Public Property DepartmentName As String
    ''' <summary>
    ''' The user the import is logged for.
    ''' </summary>
    Public Property UserID As Long

    Public Sub Import()
        Dim files As String() = Directory.GetFiles(SourceDataPath, "*.xml")
        Array.Sort(files, StringComparer.OrdinalIgnoreCase)

        Using con As New OleDbConnection(ConnectionString)
            con.Open()
            For i As Integer = 0 To files.Length - 1
                Dim trans As OleDbTransaction = con.BeginTransaction()
                Try
                    ImportDocument(XElement.Load(files(i)), con, trans)
                    trans.Commit()
                Catch
                    trans.Rollback()
                    Throw
                End Try
                RaiseEvent PercentCompleteChanged(files.Length, i + 1, CInt((i + 1) * 100 \ files.Length))
            Next
        End Using
    End Sub

#Region "Private"

    Private Sub ImportDocument(ByVal root As XElement, ByVal con As OleDbConnection, ByVal trans As OleDbTransaction)
        Dim data As XElement = root.Element("Data")
        If data Is Nothing Then Return

        Dim docNumber As String = CStr(root.Attribute("DocNumber"))
        Dim deptName As String = If(String.IsNullOrEmpty(DepartmentName), CStr(root.Attribute("Department")), DepartmentName)
        Dim deptID As Object = Scalar(con, trans, "SELECT DeptID FROM Departments WHERE DeptName = ?", deptName)
        If deptID Is Nothing Then Throw New ApplicationException("The department """ & deptName & """ does not exist.")

        Dim existing As Object = Scalar(con, trans, "SELECT DocID FROM Documents WHERE DocNumber = ? AND DepartmentID = ?", docNumber, deptID)
        If existing IsNot Nothing Then
            Dim overwrite As Boolean = False
            RaiseEvent DocumentExists(docNumber, CStr(root.Attribute("Type")), overwrite)
            If Not overwrite Then Return
            modMain.DeleteDocument(CInt(existing), con, trans)
        End If

        Dim values As New Dictionary(Of String, XElement)(StringComparer.OrdinalIgnoreCase)
        For Each field As XElement In data.Elements()
            values(field.Name.LocalName) = field
        Next
        Dim docID As Integer = InsertRow(con, trans, "Documents", data.Elements(), "DepartmentID", deptID)

        For Each element As XElement In Children(root, "Instruments")
            Dim instrumentID As Object = Scalar(con, trans, "SELECT InstrumentID FROM Instruments WHERE Name = ?", CStr(element.Attribute("Name")))
            InsertRow(con, trans, "DocInstruments", element.Elements(), "DocID", docID, "InstrumentID", instrumentID)
        Next

        For Each element As XElement In Children(root, "Parties")
            Dim partyID As Integer = InsertRow(con, trans, "Parties", element.Elements().Where(Function(x) x.Name <> "Address"), "DocID", docID)
            If element.Element("Address") IsNot Nothing Then InsertRow(con, trans, "PartyAddresses", element.Element("Address").Elements(), "PartyID", partyID)
        Next

        For Each element As XElement In Children(root, "Legals")
            Dim cityID As Object = Scalar(con, trans, "SELECT CityID FROM Cities WHERE CityName = ?", CStr(element.Attribute("City")))
            Dim subdivisionID As Object = Scalar(con, trans, "SELECT SubdivisionID FROM Subdivisions WHERE SubdivisionName = ? AND (CityID = ? OR ? IS NULL)", CStr(element.Attribute("Subdivision")), cityID, cityID)
            InsertRow(con, trans, "Legals", element.Elements(), "DocID", docID, "CityID", If(cityID, 0), "SubdivisionID", If(subdivisionID, 0))
        Next

        For Each element As XElement In Children(root, "RelatedDocs")
            Dim relatedNumber As String = If(element.Element("RelatedDocNumber") Is Nothing, "", element.Element("RelatedDocNumber").Value)
            Dim relatedID As Object = Scalar(con, trans, "SELECT DocID FROM Documents WHERE DocNumber = ? AND DepartmentID = ? AND DocID <> ?", relatedNumber, deptID, docID)
            InsertRow(con, trans, "RelatedDocs", element.Elements(), "DocID", docID, "RelatedDocID", If(relatedID, 0))
        Next

        For Each element As XElement In Children(root, "Classes")
            Dim classID As Object = Scalar(con, trans, "SELECT ClassID FROM Classes WHERE ClassName = ?", CStr(element.Attribute("Name")))
            If classID IsNot Nothing Then Execute(con, trans, "INSERT INTO DocClasses (DocID, ClassID) VALUES (?, ?)", docID, classID)
        Next

        For Each element As XElement In Children(root, "CustomFields")
            Dim fieldID As Object = Scalar(con, trans, "SELECT FieldID FROM CustomFields WHERE FieldName = ?", CStr(element.Attribute("Name")))
            If fieldID IsNot Nothing Then Execute(con, trans, "INSERT INTO CustomFieldValues (FieldID, DocID, FieldValue) VALUES (?, ?, ?)", fieldID, docID, element.Value)
        Next

        For Each element As XElement In Children(root, "AssessorNumbers")
            InsertRow(con, trans, "AssessorNumbers", element.Elements(), "DocID", docID)
        Next

        For Each element As XElement In Children(root, "Collateral")
            InsertRow(con, trans, "Collateral", element.Elements(), "DocID", docID)
        Next

        If ImportImages Then ImportDocumentImages(root, docID, deptName, values, con, trans)

        Execute(con, trans, "INSERT INTO EventLog (Title, UserID, EventDateTime, Details, ItemType, ItemID, Workstation) VALUES (?, ?, ?, ?, ?, ?, ?)",
                "Document Imported", UserID, Now, "Document " & docNumber & " was imported from " & SourceDataPath, CInt(EventLogItemType.Document), docID, Environment.MachineName)
    End Sub

    ''' <summary>
    ''' Copies each image into resource_path\Images\Department\yyyy\MMM\dd (the record date's, as
    ''' the program files them) under its stored name, and adds its Images row.
    ''' </summary>
    Private Sub ImportDocumentImages(ByVal root As XElement, ByVal docID As Integer, ByVal deptName As String, ByVal values As Dictionary(Of String, XElement), ByVal con As OleDbConnection, ByVal trans As OleDbTransaction)
        Dim sourceFolder As String = If(String.IsNullOrEmpty(SourceImagePath), SourceDataPath, SourceImagePath)
        If Not sourceFolder.EndsWith("\") AndAlso Not sourceFolder.EndsWith("/") Then sourceFolder &= "\"

        Dim recordDate As Date = Now
        If values.ContainsKey("RecordDateTime") Then recordDate = CDate(ParseValue(values("RecordDateTime").Value, GetType(Date)))
        Dim relativePath As String = deptName & "\" & recordDate.ToString("yyyy") & "\" & recordDate.ToString("MMM") & "\" & recordDate.ToString("dd")
        Dim targetFolder As String = ResourcePath(con, trans) & "\Images\" & relativePath & "\"

        For Each element As XElement In Children(root, "Images")
            Dim source As String = sourceFolder & CStr(element.Attribute("File"))
            If Not File.Exists(source) Then Continue For
            Directory.CreateDirectory(targetFolder)
            Dim fileName As String = CStr(element.Attribute("Filename"))
            File.Copy(source, targetFolder & fileName, True)
            InsertRow(con, trans, "Images", element.Elements(), "DocID", docID, "RelativePath", relativePath, "Filename", fileName)
        Next
    End Sub

    Private Shared Function Children(ByVal root As XElement, ByVal listName As String) As IEnumerable(Of XElement)
        Dim list As XElement = root.Element(listName)
        If list Is Nothing Then Return New XElement() {}
        Return list.Elements()
    End Function

    ''' <summary>
    ''' Inserts a row of the fields (each element a column of the table, its text converted to the
    ''' column's type; unknown columns are passed over) and the given column/value pairs, and returns
    ''' the new row's identity.
    ''' </summary>
    Private Function InsertRow(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction, ByVal table As String, ByVal fields As IEnumerable(Of XElement), ByVal ParamArray pairs() As Object) As Integer
        Dim columns As DataColumnCollection = Query(con, trans, "SELECT * FROM " & table & " WHERE 1 = 0").Columns
        Dim names As New List(Of String)
        Dim values As New List(Of Object)

        For i As Integer = 0 To pairs.Length - 1 Step 2
            names.Add(CStr(pairs(i)))
            values.Add(pairs(i + 1))
        Next
        For Each field As XElement In fields
            Dim name As String = field.Name.LocalName
            If Not columns.Contains(name) OrElse names.Contains(name, StringComparer.OrdinalIgnoreCase) Then Continue For
            names.Add(columns(name).ColumnName)
            values.Add(ParseValue(field.Value, columns(name).DataType))
        Next

        Execute(con, trans, "INSERT INTO " & table & " (" & String.Join(", ", names.Select(Function(n) "[" & n & "]")) & ") VALUES (" & String.Join(", ", names.Select(Function(n) "?")) & ")", values.ToArray())
        Return CInt(Val(Scalar(con, trans, "SELECT @@IDENTITY") & ""))
    End Function

#End Region

End Class
End Namespace
