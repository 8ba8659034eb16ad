Imports System.Data.OleDb
Imports System.IO

Namespace BrateNo.Export
''' <summary>
''' Writes documents to a folder in the format of DocumentFileFormat, which Import.Importer reads:
''' used to archive a deleted document (RecycleDocument) and by frmExport.
''' </summary>
Public Class Exporter

    ''' <summary>
    ''' The document's own fields and instruments; without them the file cannot be imported.
    ''' </summary>
    Public Property ExportData As Boolean
    Public Property ExportImages As Boolean
    Public Property IncludeParties As Boolean
    Public Property IncludeLegals As Boolean
    Public Property IncludeRelating As Boolean
    ''' <summary>
    ''' Classes, custom fields, assessor numbers and collateral.
    ''' </summary>
    Public Property IncludeExtended As Boolean

    ''' <summary>
    ''' Writes the document to the folder fullString, reading it on the caller's connection and
    ''' transaction. A document whose number already has a file there gets DocNumber_DocID.xml.
    ''' Images are copied as FileName-NNNN with their own extension; a missing image file is left
    ''' out.
    ''' </summary>
    Public Sub ExportDoc(ByVal docID As Integer, ByVal con As OleDbConnection, ByVal fullString As String, ByVal trans As OleDbTransaction)
        Dim folder As String = fullString
        If Not folder.EndsWith("\") AndAlso Not folder.EndsWith("/") Then folder &= "\"

        Dim docs As DataTable = Query(con, trans, "SELECT Documents.*, Departments.DeptName AS ExportDepartment FROM Documents LEFT JOIN Departments ON Departments.DeptID = Documents.DepartmentID WHERE Documents.DocID = ?", docID)
        If docs.Rows.Count = 0 Then Throw New ArgumentException("Document " & docID & " does not exist.")
        Dim doc As DataRow = docs.Rows(0)
        Dim docNumber As String = doc("DocNumber") & ""

        Dim instruments As DataTable = Query(con, trans, "SELECT DocInstruments.*, Instruments.Name AS InstrumentName FROM DocInstruments LEFT JOIN Instruments ON Instruments.InstrumentID = DocInstruments.InstrumentID WHERE DocInstruments.DocID = ? ORDER BY DocInstruments.IsPrimary DESC, DocInstruments.DocInstrumentID", docID)
        Dim instrumentName As String = If(instruments.Rows.Count > 0, instruments.Rows(0)("InstrumentName") & "", "")

        Dim baseName As String = If(docNumber = "", docID.ToString(), docNumber)
        For Each c As Char In Path.GetInvalidFileNameChars()
            baseName = baseName.Replace(c, "_"c)
        Next
        If File.Exists(folder & baseName & ".xml") Then baseName &= "_" & docID

        Dim root As New XElement("Document", New XAttribute("DocNumber", docNumber), New XAttribute("Type", instrumentName), New XAttribute("Department", doc("ExportDepartment") & ""))

        If ExportData Then
            root.Add(RowElement("Data", doc, "DocID", "DepartmentID", "ExportDepartment"))
            Dim list As New XElement("Instruments")
            For Each row As DataRow In instruments.Rows
                Dim element As XElement = RowElement("Instrument", row, "DocInstrumentID", "DocID", "InstrumentID", "InstrumentName")
                element.SetAttributeValue("Name", row("InstrumentName") & "")
                list.Add(element)
            Next
            root.Add(list)
        End If

        If IncludeParties Then
            Dim list As New XElement("Parties")
            For Each row As DataRow In Query(con, trans, "SELECT * FROM Parties WHERE DocID = ? ORDER BY PartyType, SortOrder, PartyID", docID).Rows
                Dim element As XElement = RowElement("Party", row, "PartyID", "DocID")
                Dim addresses As DataTable = Query(con, trans, "SELECT * FROM PartyAddresses WHERE PartyID = ?", row("PartyID"))
                If addresses.Rows.Count > 0 Then element.Add(RowElement("Address", addresses.Rows(0), "PartyID"))
                list.Add(element)
            Next
            root.Add(list)
        End If

        If IncludeLegals Then
            Dim list As New XElement("Legals")
            For Each row As DataRow In Query(con, trans, "SELECT Legals.*, Cities.CityName AS ExportCity, Subdivisions.SubdivisionName AS ExportSubdivision FROM (Legals LEFT JOIN Cities ON Cities.CityID = Legals.CityID) LEFT JOIN Subdivisions ON Subdivisions.SubdivisionID = Legals.SubdivisionID WHERE Legals.DocID = ? ORDER BY Legals.Sort, Legals.LegalID", docID).Rows
                Dim element As XElement = RowElement("Legal", row, "LegalID", "DocID", "CityID", "SubdivisionID", "ExportCity", "ExportSubdivision")
                element.SetAttributeValue("City", row("ExportCity") & "")
                element.SetAttributeValue("Subdivision", row("ExportSubdivision") & "")
                list.Add(element)
            Next
            root.Add(list)
        End If

        If IncludeRelating Then
            Dim list As New XElement("RelatedDocs")
            For Each row As DataRow In Query(con, trans, "SELECT * FROM RelatedDocs WHERE DocID = ? ORDER BY SortOrder, PrimaryID", docID).Rows
                list.Add(RowElement("RelatedDoc", row, "PrimaryID", "DocID", "RelatedDocID"))
            Next
            root.Add(list)
        End If

        If IncludeExtended Then
            Dim classes As New XElement("Classes")
            For Each row As DataRow In Query(con, trans, "SELECT Classes.ClassName FROM DocClasses INNER JOIN Classes ON Classes.ClassID = DocClasses.ClassID WHERE DocClasses.DocID = ?", docID).Rows
                classes.Add(New XElement("Class", New XAttribute("Name", row("ClassName") & "")))
            Next
            Dim fields As New XElement("CustomFields")
            For Each row As DataRow In Query(con, trans, "SELECT CustomFields.FieldName, CustomFieldValues.FieldValue FROM CustomFieldValues INNER JOIN CustomFields ON CustomFields.FieldID = CustomFieldValues.FieldID WHERE CustomFieldValues.DocID = ?", docID).Rows
                fields.Add(New XElement("Field", New XAttribute("Name", row("FieldName") & ""), row("FieldValue") & ""))
            Next
            Dim assessors As New XElement("AssessorNumbers")
            For Each row As DataRow In Query(con, trans, "SELECT * FROM AssessorNumbers WHERE DocID = ? ORDER BY AssessorID", docID).Rows
                assessors.Add(RowElement("AssessorNumber", row, "AssessorID", "DocID"))
            Next
            Dim collateral As New XElement("Collateral")
            For Each row As DataRow In Query(con, trans, "SELECT * FROM Collateral WHERE DocID = ? ORDER BY CollateralID", docID).Rows
                collateral.Add(RowElement("Item", row, "CollateralID", "DocID"))
            Next
            root.Add(classes, fields, assessors, collateral)
        End If

        If ExportImages Then
            Dim imageRoot As String = ResourcePath(con, trans) & "\Images\"
            Dim list As New XElement("Images")
            For Each row As DataRow In Query(con, trans, "SELECT * FROM Images WHERE DocID = ? ORDER BY PageNumber", docID).Rows
                Dim source As String = imageRoot & row("RelativePath") & "\" & row("Filename")
                If Not File.Exists(source) Then Continue For
                Dim exported As String = baseName & "-" & CInt(Val(row("PageNumber") & "")).ToString("0000") & Path.GetExtension(row("Filename") & "")
                File.Copy(source, folder & exported, True)
                Dim element As XElement = RowElement("Image", row, "ImageID", "DocID", "RelativePath", "Filename")
                element.SetAttributeValue("File", exported)
                element.SetAttributeValue("Filename", row("Filename") & "")
                list.Add(element)
            Next
            root.Add(list)
        End If

        root.Save(folder & baseName & ".xml")
    End Sub

End Class
End Namespace
