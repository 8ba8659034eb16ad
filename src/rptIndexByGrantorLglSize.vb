Imports System
Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.SqlClient


Namespace BrateNo
Public Class rptIndexByGrantorLglSize
    Private mRow As Integer = 0
    Public PageBreakByLetter As Boolean
    Public DoShading As Boolean
    Public ShowCollateralInfo As Boolean
    Public CriteriaString As String
    Public bDuplex As Boolean
    Dim iDocCount As Integer
    Dim iPageCount As Integer
    Dim iCurrentPageNumber As Integer
    Dim bHideHeader As Boolean

    Private Sub rptIndexByGrantorLglSize_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        iCurrentPageNumber = iCurrentPageNumber + 1
    End Sub

    Private Sub rptIndexByGrantorLglSize_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim RelSub As New rptSubFNRRelated
        RelSub.ShowHeader = False

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format$(Now, "Long Date") & " " & Format$(Now, "Short Time")
        lblCriteria.Text = CriteriaString

        SubGrantees.Report = New rptSubParty
        subGrantors.Report = New rptSubParty
        subRelateTo.Report = RelSub

        ' The page count restarts so the duplex even/odd tests hold on a rerun.
        iCurrentPageNumber = 0
        mRow = 0

        If GetOption("use_long_time_format") = "yes" Then
            ' With the long format, the recorded time includes seconds.
            TextBox10.OutputFormat = "M/d/yyyy h:mm:ss tt"
        Else
            TextBox10.OutputFormat = "M/d/yyyy h:mm tt"
        End If

    End Sub

    Dim sLetter As String

    Private Sub Detail1_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.AfterPrint
        If sLetter <> UCase$(Left$(txtGrantor.Text, 1)) Then
            If bDuplex = True Then
                If iCurrentPageNumber Mod 2 = 0 Then
                    HideHeader(True)
                Else
                    HideHeader(False)
                End If
            End If
        Else
            If bDuplex = True Then
                HideHeader(False)
            End If
        End If

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim connection As New OleDb.OleDbConnection
        Dim command As New OleDb.OleDbCommand
        Dim adapter As New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader
        Dim drRow As DataRow
        Dim ds As DataTable = New DataTable
        Dim RDs As DataTable = New DataTable
        Dim SDs As DataTable = New DataTable 'Contains rows of related docs

        ' The hidden bound fields txtDocID and txtPartyID supply the keys for the party and
        ' related-document queries below.
        Dim lDocID As Long = txtDocID.Value
        Dim lPartyID As Long = txtPartyID.Value

        ' Both are cleared for every row, so a duplex break fires only on the row where a new
        ' letter starts.
        pbDuplex.Enabled = False
        bHideHeader = False

        ' mRow walks the Documents table in step with the detail rows and advances only while rows
        ' remain.
        If Me.DataSource.Tables("Documents").Rows.Count > mRow Then
            drRow = Me.DataSource.Tables("Documents").Rows(mRow)

            iDocCount = iDocCount + 1

            connection.ConnectionString = DBConStr

            Try
            connection.Open()

            command.Connection = connection

            ' This fills subGrantors with PartyType 1 rows but leaves out the party this row is
            ' already listed under.
            command.CommandText = "Select DocID, PartyName From Parties " & _
                "Where DocID = " & lDocID & " And PartyType = 1" & _
                " AND PartyID <> " & lPartyID & _
                " Order by SortOrder"

            adapter.SelectCommand = command
            adapter.Fill(RDs)

            command.CommandText = "Select DocID, PartyName From Parties " & _
                "Where DocID = " & lDocID & " And PartyType = 2 " & _
                "Order by SortOrder"

            adapter.SelectCommand = command
            adapter.Fill(ds)

            ' The union has three parts: references stored only on RelatedDocs (RelatedDocID <= 0,
            ' no instrument name), documents this one points to, and documents pointing to this
            ' one, reported under their own DocID.
            Dim sSQL As String = "Select RelatedDocs.DocID, RelatedDocs.RelatedDocNumber AS " & _
                "DocNumber, RelatedDocs.RelatedBook AS Book, RelatedDocs.RelatedPage AS " & _
                "Page, '' AS InstrumentName, PrimaryID " & _
                "FROM RelatedDocs " & _
                "WHERE RelatedDocs.DocID = " & lDocID & " AND RelatedDocs.RelatedDocID <= 0 " & _
                "UNION SELECT RelatedDocs.DocID, Documents.DocNumber, DocInstruments.Book, " & _
                "DocInstruments.Page, Instruments.Name AS InstrumentName, PrimaryID " & _
                "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.RelatedDocID = " & _
                "Documents.DocID LEFT JOIN DocInstruments ON Documents.DocID = " & _
                "DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT " & _
                "JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE RelatedDocs.DocID = " & lDocID & " UNION SELECT " & _
                "RelatedDocs.RelatedDocID AS DocID, Documents.DocNumber, " & _
                "DocInstruments.Book, DocInstruments.Page, Instruments.Name as " & _
                "InstrumentName, PrimaryID FROM RelatedDocs INNER JOIN Documents ON " & _
                "RelatedDocs.DocID = Documents.DocID LEFT JOIN DocInstruments ON " & _
                "Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Instruments ON DocInstruments.InstrumentID = " & _
                "Instruments.InstrumentID WHERE RelatedDocs.RelatedDocID IN (" & _
                lDocID & ") ORDER BY PrimaryID"

            command.CommandText = SQLCompat(sSQL)
            adapter.SelectCommand = command
            adapter.Fill(SDs)

            Finally
            command.Dispose()
            adapter.Dispose()

            connection.Close()
            connection.Dispose()
            End Try

            ' A new subreport per row gives each row its own party list; subRelateTo keeps the
            ' single instance made in ReportStart.
            subGrantors.Report = New rptSubParty
            subGrantors.Report.DataSource = RDs

            SubGrantees.Report = New rptSubParty
            SubGrantees.Report.DataSource = ds

            subRelateTo.Report.DataSource = SDs

            mRow += 1
        End If

        ' The & "" turns a null Collateral into an empty string, so the label shows only when the
        ' option is on and the text is non-empty.
        If ShowCollateralInfo = True AndAlso drRow IsNot Nothing AndAlso drRow("Collateral") & "" <> "" Then
            txtCollateral.Visible = True
            lblCollateral.Visible = True
        Else
            txtCollateral.Visible = False
            lblCollateral.Visible = False
        End If

        If PageBreakByLetter = True Then

            If sLetter <> UCase$(Left$(txtGrantor.Text, 1)) Then
                GroupHeader1.NewPage = NewPage.Before
                If bDuplex = True Then
                    ' iCurrentPageNumber counts PageStart events. When a letter changes on an even
                    ' count, pbDuplex adds a page whose header shows only lblBlank.
                    If iCurrentPageNumber Mod 2 = 0 Then
                        pbDuplex.Enabled = True
                        HideHeader(True)
                    Else
                        HideHeader(False)
                    End If
                End If

                ' AfterPrint compares against this value, so it sees the letter as unchanged and
                ' shows the header again.
                sLetter = UCase$(Left$(txtGrantor.Text, 1))
            Else
                Detail1.NewPage = NewPage.None
                If bDuplex = True Then HideHeader(False)

                sLetter = UCase$(Left$(txtGrantor.Text, 1))
            End If
        End If

        If DoShading = True Then
            '---------Multiple colors approach-----------
            If mRow / 2 = Int(mRow / 2) Then
                Detail1.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Detail1.BackColor = Color.White
            End If
        Else
            ' Without shading, each row gets a divider line at its top instead.
            Line3.Visible = True
        End If

        If Not drRow Is Nothing Then
            ' Each document gets a bookmark in the viewer's table of contents.
            Detail1.AddBookmark("Doc #" & drRow("DocNumber"))
        End If

    End Sub

    ''' <summary>
    ''' Swaps the whole header for the lblBlank notice, or restores it; the footer letter follows
    ''' the same switch.
    ''' </summary>
    Sub HideHeader(ByVal Hide As Boolean)
        If Hide = True Then
            Label.Visible = False
            lblDate.Visible = False
            lblCountyName.Visible = False
            lblCriteria.Visible = False
            Line.Visible = False
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            Label10.Visible = False
            Label11.Visible = False
            Label12.Visible = False
            Label13.Visible = False
            Label14.Visible = False
            Label15.Visible = False
            Line2.Visible = False
            lblBlank.Visible = True
            txtLetter.Visible = False
        Else
            Label.Visible = True
            lblDate.Visible = True
            lblCountyName.Visible = True
            lblCriteria.Visible = True
            Line.Visible = True
            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            Label13.Visible = True
            Label14.Visible = True
            Label15.Visible = True
            Line2.Visible = True
            lblBlank.Visible = False
            txtLetter.Visible = True
        End If

    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' Both hidden boxes are PageCount summaries: txtPage runs across pages, txtPageCount holds
        ' the total.
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        If PageBreakByLetter = True Then
            ' The footer letter comes from the grantee being formatted when the header is built.
            txtLetter.Text = UCase$(Left$(txtGrantor.Text, 1))
        Else
            txtLetter.Text = ""
        End If


    End Sub

End Class
End Namespace
