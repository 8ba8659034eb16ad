Imports System.Data.OleDb

Namespace BrateNo.Automation.Documents
    ''' <summary>
    ''' A document recorded by code rather than on the document form (Torrens recording, receipt
    ''' items). Save writes the Documents row with its primary instrument, grantors and related
    ''' documents, and completes the workflow's first task (Created).
    ''' </summary>
    Public Class Document

        Private _docID As Integer = 0
        Private _grantors As New List(Of Party)
        Private _relatedDocs As New List(Of RelatedDocument)

        Public ReadOnly Property DocID() As Integer
            Get
                Return _docID
            End Get
        End Property

        Public Property InstrumentID() As Integer
        Public Property DepartmentID() As Integer
        ''' <summary>
        ''' An empty number is taken from the department's numbering when the document is saved.
        ''' </summary>
        Public Property DocNumber() As String
        Public Property FileNumber() As String
        Public Property RecordDateTime() As Date?
        Public Property DocumentDate() As Date?
        Public Property Created() As Date
        Public Property CreatorID() As Long
        ''' <summary>
        ''' 0 is stored as no consideration.
        ''' </summary>
        Public Property Consideration() As Decimal
        Public Property Pages() As Integer
        ''' <summary>
        ''' What created the document, named in its "Created" event; empty for a receipt.
        ''' </summary>
        Public Property Source() As String
        Friend Property ReceiptID() As Integer
        Friend Property CustomerID() As Integer

        Public ReadOnly Property Grantors() As List(Of Party)
            Get
                Return _grantors
            End Get
        End Property

        Public ReadOnly Property RelatedDocs() As List(Of RelatedDocument)
            Get
                Return _relatedDocs
            End Get
        End Property

        Public Sub New(ByVal instrumentID As Integer, ByVal departmentID As Integer, ByVal recordDate As Date, ByVal pages As Integer, ByVal source As String)
            Me.InstrumentID = instrumentID
            Me.DepartmentID = departmentID
            Me.RecordDateTime = recordDate
            Me.Pages = pages
            Me.Source = source
            Me.Created = Now
            Me.CreatorID = CurrentUser.UserID
        End Sub

        ''' <summary>
        ''' Writes the document through db and submits it, so DocID is set afterwards. A department
        ''' of 0 stands for the user's current department.
        ''' </summary>
        Public Sub Save(ByVal db As ServerDataDC)
            Dim deptID As Integer = If(DepartmentID > 0, DepartmentID, CInt(CurrentUser.CurrentDeptID))
            Dim autoBook As New AutoBookInfo
            Dim doc As New Global.BrateNo.Document
            Dim sort As Integer = 0

            If String.IsNullOrEmpty(DocNumber) Then DocNumber = NextDocNumber(deptID, autoBook)

            doc.DocNumber = DocNumber
            doc.DepartmentID = deptID
            doc.RecordDateTime = RecordDateTime
            doc.DocumentDate = DocumentDate
            doc.Pages = Pages
            If Consideration <> 0 Then doc.Consideration = Consideration
            doc.FileNumber = FileNumber & ""
            doc.ReceiptID = ReceiptID
            doc.CustomerID = CustomerID
            doc.CreateDateTime = Created
            doc.CreatorID = CInt(CreatorID)
            doc.LastModDateTime = Created
            doc.LastModID = CInt(CreatorID)
            doc.eRecorded = False

            doc.DocInstruments.Add(New DocInstrument With {.InstrumentID = InstrumentID, .IsPrimary = True, .Book = autoBook.Book & "", .Page = autoBook.Page & ""})
            For Each grantor As Party In _grantors
                sort += 1
                doc.Parties.Add(New Global.BrateNo.Party With {.PartyName = grantor.Name, .PartyType = grantor.Type, .SortOrder = sort})
            Next

            db.Documents.InsertOnSubmit(doc)
            db.SubmitChanges()
            _docID = doc.DocID

            ' A related document found by number links by its DocID, any other by number, book and
            ' page, as the document form saves them.
            sort = 0
            For Each related As RelatedDocument In _relatedDocs
                sort += 1
                Dim rd As New RelatedDoc With {.DocID = _docID, .PartialRelease = related.PartialRelease, .FullRelease = related.FullRelease, .Released = related.FullRelease, .SortOrder = sort}
                If related.DocID > 0 Then
                    rd.RelatedDocID = related.DocID
                Else
                    rd.RelatedDocNumber = related.DocNumber
                    rd.RelatedBook = related.Book
                    rd.RelatedPage = related.Page
                End If
                db.RelatedDocs.InsertOnSubmit(rd)
            Next

            Dim details As String = ""
            If Not String.IsNullOrEmpty(Source) Then details = "Document " & DocNumber & " was created via " & Source & "."
            WorkflowTaskComplete(db, _docID, TaskType.ReceiptDocuments, ReceiptID > 0, details)
            db.SubmitChanges()
        End Sub

        ''' <summary>
        ''' Takes the department's next number, and moves the instrument's auto book on, in a
        ''' transaction of its own.
        ''' </summary>
        Private Function NextDocNumber(ByVal deptID As Integer, ByRef autoBook As AutoBookInfo) As String
            Dim con As New OleDbConnection
            Dim cmd As New OleDbCommand
            Dim number As String

            con.ConnectionString = DBConStr
            con.Open()
            Dim trans As OleDbTransaction = con.BeginTransaction

            number = GetNextDocNumber(con, trans, deptID, InstrumentID, Pages, autoBook, True, 0)
            If autoBook.AutoEnabled Then
                cmd.Connection = con
                cmd.Transaction = trans
                cmd.CommandText = "UPDATE BookTypes SET NextAvailPage = ? WHERE BookTypeID = ?"
                cmd.Parameters.AddWithValue("?", autoBook.NextAvailPage)
                cmd.Parameters.AddWithValue("?", autoBook.BookTypeID)
                cmd.ExecuteNonQuery()
            End If

            trans.Commit()
            cmd.Dispose()
            con.Close()
            con.Dispose()
            Return number
        End Function

    End Class
End Namespace
