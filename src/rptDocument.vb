Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' The full printout of one document: its index fields, parties with addresses, legals, related
''' documents, images and notes. Set bRelatedSort, call PrepareReport, then Run.
''' </summary>
Public Class rptDocument

    ''' <summary>
    ''' Lists the related documents by book and page rather than in the order they were entered.
    ''' </summary>
    Public bRelatedSort As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub PrepareReport(ByVal DocID As Long)
        Dim cn As New OleDbConnection
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim info As CustomerInfo

        cn.ConnectionString = DBConStr
        cn.Open()

        dt = FillTable(cn, "Documents", "SELECT Documents.DocID, Documents.DocNumber, Documents.RecordDateTime, Documents.DocumentDate, " & _
            "Documents.Pages, Documents.Consideration, Documents.FileNumber, Documents.ReceivedFrom, Documents.ReturnTo, " & _
            "Documents.ReturnAdd1, Documents.ReturnAdd2, Documents.ReturnCity, Documents.ReturnState, Documents.ReturnZip, " & _
            "Documents.UCCDesc, Documents.Notes, Departments.DeptName, Instruments.Name AS Instrument, DocInstruments.Book, DocInstruments.Page " & _
            "FROM Documents LEFT JOIN Departments ON Documents.DepartmentID = Departments.DeptID " & _
            "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
            "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
            "WHERE Documents.DocID = ?", DocID)
        dt.Columns.Add("BookPage")
        dt.Columns.Add("FullReturnTo")
        For Each dr As DataRow In dt.Rows
            If (dr("Book") & dr("Page") & "") <> "" Then dr("BookPage") = dr("Book") & "/" & dr("Page")
            info = New CustomerInfo
            info.Name = dr("ReturnTo") & ""
            info.Address1 = dr("ReturnAdd1") & ""
            info.Address2 = dr("ReturnAdd2") & ""
            info.City = dr("ReturnCity") & ""
            info.State = dr("ReturnState") & ""
            info.Zip = dr("ReturnZip") & ""
            dr("FullReturnTo") = FormatAddress(info)
        Next
        ds.Tables.Add(dt)

        For Each sParty As String In New String() {"Grantors", "Grantees"}
            dt = FillTable(cn, sParty, "SELECT Parties.PartyName, PartyAddresses.Address1, PartyAddresses.Address2, PartyAddresses.City, " & _
                "PartyAddresses.State, PartyAddresses.Zip FROM Parties LEFT JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                "WHERE Parties.DocID = ? AND Parties.PartyType = " & If(sParty = "Grantors", 1, 2) & " ORDER BY Parties.SortOrder", DocID)
            dt.Columns.Add("PartyInfo")
            For Each dr As DataRow In dt.Rows
                info = New CustomerInfo
                info.Name = dr("PartyName") & ""
                info.Address1 = dr("Address1") & ""
                info.Address2 = dr("Address2") & ""
                info.City = dr("City") & ""
                info.State = dr("State") & ""
                info.Zip = dr("Zip") & ""
                dr("PartyInfo") = FormatAddress(info)
            Next
            ds.Tables.Add(dt)
        Next

        ds.Tables.Add(FillTable(cn, "Legals", "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, Legals.Rge, Legals.Sec, Legals.Legal, " & _
            "Legals.Notes, Legals.Custom1, Legals.Custom2, Legals.Custom3, Cities.CityName, Subdivisions.SubdivisionName " & _
            "FROM Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
            "WHERE Legals.DocID = ? ORDER BY Legals.Sort", DocID))

        ' Documents this one relates to: a reference typed in by hand (no RelatedDocID) keeps its own
        ' number, book and page; a linked one takes those of the stored document.
        Dim dtRelated As New DataTable("Related")
        dtRelated.Columns.Add("DocNumber")
        dtRelated.Columns.Add("Instrument")
        dtRelated.Columns.Add("ToFrom")
        dtRelated.Columns.Add("Book")
        dtRelated.Columns.Add("Page")
        dt = FillTable(cn, "RelateTo", "SELECT RelatedDocs.PrimaryID, RelatedDocs.RelatedDocNumber, RelatedDocs.RelatedBook, RelatedDocs.RelatedPage, " & _
            "Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS Instrument " & _
            "FROM RelatedDocs LEFT JOIN Documents ON RelatedDocs.RelatedDocID = Documents.DocID " & _
            "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
            "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
            "WHERE RelatedDocs.DocID = ? ORDER BY RelatedDocs.PrimaryID", DocID)
        For Each dr As DataRow In dt.Rows
            If IsDBNull(dr("DocNumber")) Then
                dtRelated.Rows.Add(dr("RelatedDocNumber"), "", "To", dr("RelatedBook"), dr("RelatedPage"))
            Else
                dtRelated.Rows.Add(dr("DocNumber"), dr("Instrument"), "To", dr("Book"), dr("Page"))
            End If
        Next
        dt = FillTable(cn, "RelateFrom", "SELECT RelatedDocs.PrimaryID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS Instrument " & _
            "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.DocID = Documents.DocID " & _
            "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
            "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
            "WHERE RelatedDocs.RelatedDocID = ? ORDER BY RelatedDocs.PrimaryID", DocID)
        For Each dr As DataRow In dt.Rows
            dtRelated.Rows.Add(dr("DocNumber"), dr("Instrument"), "From", dr("Book"), dr("Page"))
        Next
        If bRelatedSort Then
            Dim dv As New DataView(dtRelated)
            dv.Sort = "Book, Page"
            dtRelated = dv.ToTable("Related")
        End If
        ds.Tables.Add(dtRelated)

        ds.Tables.Add(FillTable(cn, "Images", "SELECT Filename FROM Images WHERE DocID = ? ORDER BY PageNumber", DocID))

        cn.Close()
        cn.Dispose()

        Me.DataSource = ds
        Me.DataMember = "Documents"
    End Sub

    ''' <summary>
    ''' Fills a new table with the rows of a query whose one "?" takes the document's ID.
    ''' </summary>
    Private Function FillTable(ByVal cn As OleDbConnection, ByVal TableName As String, ByVal SQL As String, ByVal DocID As Long) As DataTable
        Dim cm As New OleDbCommand(SQLCompat(SQL), cn)
        Dim da As New OleDbDataAdapter(cm)
        Dim dt As New DataTable(TableName)
        cm.Parameters.AddWithValue("?", DocID)
        da.Fill(dt)
        da.Dispose()
        cm.Dispose()
        Return dt
    End Function

    Private Sub rptDocument_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ds As DataSet = CType(DataSource, DataSet)

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")

        subGrantors.Report = New rptSubPartyWithAddress
        subGrantors.Report.DataSource = ds.Tables("Grantors")
        subGrantees.Report = New rptSubPartyWithAddress
        subGrantees.Report.DataSource = ds.Tables("Grantees")
        subLegals.Report = New rptSubLegals
        subLegals.Report.DataSource = ds
        subLegals.Report.DataMember = "Legals"
        subRelated.Report = New rptSubRelating
        subRelated.Report.DataSource = ds.Tables("Related")
        subImages.Report = New rptSubImages
        subImages.Report.DataSource = ds.Tables("Images")
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim ds As DataSet = CType(DataSource, DataSet)
        Dim y As Single = subGrantors.Top + subGrantors.Height

        ' Each part is stacked under the one before, and left out when it has nothing to show.
        y = PlacePart(ds.Tables("Legals").Rows.Count > 0, y, lblLegals, subLegals)
        y = PlacePart(ds.Tables("Related").Rows.Count > 0, y, lblRelated, subRelated)
        y = PlacePart(ds.Tables("Images").Rows.Count > 0, y, lblImages, subImages)
        y = PlacePart(txtNotes.Text <> "", y, lblNotes, txtNotes)
    End Sub

    Private Function PlacePart(ByVal Show As Boolean, ByVal y As Single, ByVal Caption As DataDynamics.ActiveReports.Label, ByVal Part As DataDynamics.ActiveReports.ARControl) As Single
        Caption.Visible = Show
        Part.Visible = Show
        Caption.Top = y + 0.0625!
        Part.Top = Caption.Top + Caption.Height
        If Show Then Return Part.Top + Part.Height
        Return y
    End Function

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
