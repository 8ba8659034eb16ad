' Builds a tract index report with one detail section per row of the "Documents" table in the
' DataSet data source. Callers set ShowRelated, CriteriaString and DoShading before the run,
' because ReportStart and each Detail1_Format read them. ReportStart fills the header, sets up or
' hides the two related-document subreports, and applies the custom labels. Each detail format
' reads row mRow, toggles the custom fields, and with ShowRelated queries both relation directions
' into the subreports. It then advances mRow and applies shading, while the page footer adds
' paging text and an optional disclaimer.
Imports DataDynamics.ActiveReports.Document
Namespace BrateNo
Public Class rptTractIndex

    Public ShowRelated As Boolean
    Public CriteriaString As String
    Public DoShading As Boolean

    ''' <summary>
    ''' Index of the next "Documents" row to format. Only Detail1_Format changes it, adding one per
    ''' formatted detail, so it follows the order in which details are formatted.
    ''' </summary>
    Dim mRow As Integer = 0

    Private Sub rptTractIndex_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString

        ' Each subreport gets its own rptSubFNRRelated instance, so the two titles and data
        ' sources stay separate.
        If ShowRelated Then
            Dim subReport As New rptSubFNRRelated
            subReport.SetTitle("Relates To:")
            subRelateTo.Report = subReport

            subReport = New rptSubFNRRelated
            subReport.SetTitle("Relates From:")
            subRelateFrom.Report = subReport
        Else
            subRelateTo.Visible = False
            subRelateFrom.Visible = False
        End If

        Dim strTmp As String
        strTmp = GetOption("legal_custom1_label")
        ' A blank option falls back to a default label, so the label is never empty.
        If strTmp = "" Then strTmp = "Custom1"
        SetCustom1Label(strTmp)
        strTmp = GetOption("legal_custom2_label")
        If strTmp = "" Then strTmp = "Custom2"
        SetCustom2Label(strTmp)
        strTmp = GetOption("legal_custom3_label")
        If strTmp = "" Then strTmp = "Custom3"
        SetCustom3Label(strTmp)

    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' This joins the footer page fields as text, for example "Page 3 of 12".
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim qry As String
        Dim dtTo As New DataTable
        Dim dtFrom As New DataTable
        Dim da As New OleDb.OleDbDataAdapter
        Dim dr As DataRow
        ' The bound DocID is placed straight into both query strings below.
        Dim DocID As Long = txtDocID.Value

        ' Once mRow reaches the row count, nothing in the section is changed, and earlier
        ' visibility and colour settings carry over.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then

            dr = CType(DataSource, DataSet).Tables("Documents").Rows(mRow)

            If GetOption("show_custom1") = "yes" Then
                lblCust1.Visible = True
                txtCust1.Visible = True
            Else
                lblCust1.Visible = False
                txtCust1.Visible = False
            End If
            If GetOption("show_custom2") = "yes" Then
                lblCust2.Visible = True
                txtCust2.Visible = True
            Else
                lblCust2.Visible = False
                txtCust2.Visible = False
            End If
            If GetOption("show_custom3") = "yes" Then
                lblCust3.Visible = True
                txtCust3.Visible = True
            Else
                lblCust3.Visible = False
                txtCust3.Visible = False
            End If

            If ShowRelated Then
                cn.ConnectionString = DBConStr
                cn.Open()
                cmd.Connection = cn
                ' The first half covers relations whose RelatedDocID is zero or negative, which
                ' have no Documents row, so number, book and page come from RelatedDocs and the
                ' instrument name is blank. The UNION adds relations joined to a real document
                ' with its primary instrument, and the combined result is sorted by PrimaryID.
                qry = "Select RelatedDocs.DocID, RelatedDocs.RelatedDocNumber AS DocNumber, RelatedDocs.RelatedBook AS Book, RelatedDocs.RelatedPage AS Page, '' AS InstrumentName, PrimaryID " & _
                       "FROM RelatedDocs " & _
                       "WHERE RelatedDocs.DocID = " & DocID & " AND RelatedDocs.RelatedDocID <= 0 " & _
                       "UNION " & _
                       "SELECT RelatedDocs.DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS InstrumentName, PrimaryID " & _
                       "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.RelatedDocID = Documents.DocID " & _
                       "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                       "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                       "WHERE RelatedDocs.DocID = " & DocID & " " & _
                       "ORDER BY PrimaryID"
                cmd.CommandText = SQLCompat(qry)
                da.SelectCommand = cmd
                da.Fill(dtTo)
                ' The subreport is shown only when this document relates to at least one other.
                If dtTo.Rows.Count > 0 Then
                    subRelateTo.Visible = True
                Else
                    subRelateTo.Visible = False
                End If

                ' This is the reverse direction: rows where other documents name this DocID. Their
                ' number, book, page and primary instrument come from the referring document.
                qry = "SELECT RelatedDocs.RelatedDocID AS DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name as InstrumentName, PrimaryID " & _
                    "FROM RelatedDocs " & _
                    "INNER JOIN Documents ON RelatedDocs.DocID = Documents.DocID " & _
                    "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                    "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                    "WHERE RelatedDocs.RelatedDocID IN (" & DocID & ") " & _
                    "ORDER BY PrimaryID"
                cmd.CommandText = SQLCompat(qry)
                da.SelectCommand = cmd
                da.Fill(dtFrom)
                If dtFrom.Rows.Count > 0 Then
                    subRelateFrom.Visible = True
                Else
                    subRelateFrom.Visible = False
                End If
                cmd.Dispose()
                cn.Close()
                cn.Close()

                ' Both tables are bound only after both fills, so each subreport renders this
                ' row's data.
                subRelateTo.Report.DataSource = dtTo
                subRelateFrom.Report.DataSource = dtFrom
            End If

            ' The counter rises before the parity test, so the first row (mRow 1) is white and the
            ' second (mRow 2, where 2/2 equals Int(1)) is grey 220.
            mRow += 1

            If DoShading Then
                If mRow / 2 = Int(mRow / 2) Then
                    Detail1.BackColor = Color.FromArgb(220, 220, 220)
                Else
                    Detail1.BackColor = Color.White
                End If
            Else
                ' Without shading, rows are separated by Line1 instead, and the shading branch
                ' leaves it as it is.
                Line1.Visible = True
            End If

        End If

    End Sub

    Public Sub SetCustom1Label(ByVal Label As String)
        lblCust1.Text = Label
    End Sub

    Public Sub SetCustom2Label(ByVal Label As String)
        lblCust2.Text = Label
    End Sub

    Public Sub SetCustom3Label(ByVal Label As String)
        lblCust3.Text = Label
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Appending "" turns a Nothing result into an empty string, so a missing option counts as
        ' no disclaimer.
        If GetOption("locate_disclaimer") & "" <> "" Then
            txtDisclaimer.Visible = True
            txtDisclaimer.Text = GetOption("locate_disclaimer")
        End If
    End Sub
End Class
End Namespace
