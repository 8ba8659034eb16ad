' Collects report options from the user, remembers them per user, and turns a list of document IDs
' into a preview of a search results report or a tract index report. The caller fills the public
' fields colDocs, sFilters, sTract and bTract; Load then registers the option controls with a
' ControlStateSerialization object and restores the user's last saved settings. Changing a mode or
' format radio button runs ReportOptionsStatus, which forces the option checkboxes into the
' combination that mode allows. Preview saves the settings under a locate or tract key, locks the
' form and calls one of four Do* methods. Each Do* method calls GetReportData to build a DataSet
' of documents plus child tables, copies the options onto a report object, runs it and hands the
' result to a preview window.
Imports BrateNo.modMain

Namespace BrateNo
Public Class frmSearchResultsReport

#Region "Variables"
    ''' <summary>
    ''' Document IDs to report on. Each item is read as a String and pasted into SQL IN lists, so it
    ''' must already be a valid SQL literal. It must be set before Preview is clicked, because every
    ''' Do* method reads its Count.
    ''' </summary>
    Public colDocs As Collection
    ''' <summary>
    ''' sFilters is passed unchanged to each report as its CriteriaString. sTract, when not empty,
    ''' is appended to the tract-mode main query as an extra AND condition, so it must be a complete
    ''' SQL condition.
    ''' </summary>
    Public sFilters, sTract As String
    ''' <summary>
    ''' Decides whether the tract index mode can be picked; Load copies it onto radTract.Enabled.
    ''' </summary>
    Public bTract As Boolean

    ''' <summary>
    ''' Holds the option controls registered in Load and turns their values into one string
    ''' (GetState) or restores them from one (SetState). The same instance serves both the locate
    ''' settings and the tract settings; only the key they are stored under differs.
    ''' </summary>
    Private css As New ControlStateSerialization
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSearchResultsReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sState, sConfig As String
        Dim sAssessor As String = ""

        'Set controls not tethered to a schema element
        If Not IsLicensedFor("XF") Then chkShowExtended.Visible = False

        'Add the controls to control state management
        css.AddControl(radSummary)
        css.AddControl(radDetail)
        css.AddControl(radCustom)
        css.AddControl(chkLegals)
        css.AddControl(chkParties)
        css.AddControl(chkRelating)
        css.AddControl(chkNotes)
        css.AddControl(chkAddresses)
        css.AddControl(chkAssessor)
        css.AddControl(chkCollateral)
        css.AddControl(chkShowExtended)
        css.AddControl(radLetter)
        css.AddControl(radLegal)
        css.AddControl(radShade)
        css.AddControl(radLine)
        css.AddControl(radDoc)
        css.AddControl(radRecDate)
        css.AddControl(radTRS)
        ' radLocate and radTract are not registered, so a restored state never changes the report
        ' mode. txtTitle is registered, so a custom title from the last locate preview comes back.
        css.AddControl(txtTitle)

        'Set form to editable (no disabled controls that should be enabled)
        SetFormLockState(False)

        'retrieve current state
        sState = GetOptionByUser("srr_state_doc", CurrentUser.UserID)

        'set control states as appropriate
        If sState <> "" Then css.SetState(sState)

        ' Runs after the restore. In locate mode the saved title is kept and is replaced only when
        ' blank. In any other mode the tract title is forced, whatever was restored.
        If radLocate.Checked Then
            If txtTitle.Text = "" Then txtTitle.Text = "Search Results Report"
        Else
            txtTitle.Text = "Tract Index Report"
        End If

        ' Must come after SetFormLockState(False), which has just enabled radTract for users with
        ' the right. Without this line, tract mode would be selectable even when the caller set
        ' bTract to False.
        radTract.Enabled = bTract

        'Get the label text to display in the document contents options
        sAssessor = GetOption("assessor_tab_label")
        ' Uses the configured assessor tab label so the checkbox matches the tab. For example, a
        ' label of "Parcel" gives "Show Parcel Information", and an empty option falls back to the
        ' default wording.
        If sAssessor = "" Then
            sAssessor = "Show Assessor Information"
        Else
            sAssessor = "Show " & sAssessor & " Information"
        End If

        chkAssessor.Text = sAssessor
    End Sub

    ''' <summary>
    ''' Runs the preview. The options are saved before the report is built, so they persist even if
    ''' generation fails. Any exception from building or running the report ends in one generic
    ''' message box. The cursor is restored and the form closes on success and on failure alike.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Dim sConfig As String
        Try
            ' Locate mode and tract mode keep separate saved settings (srr_state_doc and
            ' srr_state_tract), so each mode reopens with its own last choices.
            If radLocate.Checked Then
                sConfig = css.GetState
                SetOptionByUser("srr_state_doc", CurrentUser.UserID, sConfig)
                SetFormLockState(True)
                ' radLetter selects the letter-size report class; any other paper choice uses the
                ' LglSize class. GetReportData also reads radLetter to pick the wrap width for
                ' extended fields.
                If radLetter.Checked Then DoReport(True) Else DoReportLegal(True)
            Else
                sConfig = css.GetState
                SetOptionByUser("srr_state_tract", CurrentUser.UserID, sConfig)
                SetFormLockState(True)
                If radLetter.Checked Then DoTractIndex(True) Else DoTractIndexLegal(True)
            End If
        Catch ex As Exception
            ' Catches errors from the SQL queries, from the report run and from showing the
            ' preview. The user sees only this fixed message and the exception text is not shown.
            MessageBox.Show("Document Pro was not able to generate your report.  If you are using the QuickSearch feature, try using the full document search.", "Error while generating report", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        ' The preview window is a separate form parented to this form's Owner, so closing here
        ' leaves it open.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds a DataSet with the tables Documents, PrimaryGrantor, Grantors, PrimaryGrantee,
    ''' Grantees, Legals, RelateTo and RelateFrom, all limited to the IDs in col. One connection and
    ''' one command serve every query. Per-row lookups run inside the Documents loop, and each
    ''' reader is closed before the command runs again. The caller must pass a non-empty collection,
    ''' because an empty one produces "IN ()". The radio buttons on this form decide the query
    ''' shape, the sort order, the wrap width and whether relations are added.
    ''' </summary>
    Public Function GetReportData(ByVal col As Collection) As DataSet
        Dim cnConnection As New OleDb.OleDbConnection()
        Dim cmdCommand As New OleDb.OleDbCommand()
        Dim adapter As New OleDb.OleDbDataAdapter()
        Dim dsData As New DataSet()
        Dim dtDocs As New DataTable
        Dim intBuffer, intHasWrapped As Integer
        Dim r As DataRow
        Dim rsChild As OleDb.OleDbDataReader
        Dim sChildSQL, sChild As String
        Dim sAssessors As String
        Dim sCollateral As String
        Dim sCollYear As String
        Dim sCollMake As String
        Dim sCollVin As String
        Dim sCollNotes As String
        Dim sCustomers, sWhere, sOrder, sLongFieldValue, sLongFieldText As String
        Dim sTractWhere As String = ""
        Dim sWrapText As String = ""
        Dim s As String
        Dim oSort As CustomerInfo
        Dim sLeft, sLeftText As String

        'Format docid's for queries
        sChild = ""
        ' Joins the IDs into a comma list. For example, items "12", "15" and "40" give "12, 15,
        ' 40", which becomes Documents.DocID IN (12, 15, 40).
        For Each s In col
            sChildSQL = s
            If sChild = "" Then sChild = sChildSQL Else sChild &= ", " & sChildSQL
        Next
        sWhere = "Documents.DocID IN (" & sChild & ")"
        ' Applies only to the locate query; the tract query has its own fixed ORDER BY.
        If radDoc.Checked Then sOrder = "Order By DocNumber" Else sOrder = "Order By RecordDateTime"
        ' Wraps the caller's condition in parentheses behind an AND. For example, "Twp = 5"
        ' becomes "AND (Twp = 5) " and is placed after the IN clause of the tract query.
        If sTract <> "" Then sTractWhere = sTractWhere & "AND (" & sTract & ") "

        'Create the SQL statement for the first DataAdapter to fill dsData with all
        'specified records from the Document database.
        If radLocate.Checked Then
            ' Locate query, one row per document. The LEFT JOINs keep documents that have no
            ' primary instrument or no first grantor or grantee. The grantor and grantee shown are
            ' the parties of type 1 and type 2 with SortOrder 1.
            sCustomers = "SELECT Documents.DocNumber, Documents.RecordDateTime, " & _
                "Documents.DocumentDate, Documents.DocID, Documents.ReceivedFrom, " & _
                "Documents.ReturnTo, Documents.ReturnAdd1, Documents.ReturnAdd2, " & _
                "Documents.ReturnCity, Documents.ReturnState, Documents.ReturnZip, " & _
                "Documents.FileNumber, Documents.Consideration, Documents.UCCDesc, Documents.Pages, " & _
                "Documents.Notes, Grantors.PartyName AS Grantor, Grantees.PartyName " & _
                "AS Grantee, DocInstruments.Book, DocInstruments.Page, " & _
                "Instruments.Name AS Instrument FROM Documents LEFT JOIN DocInstruments " & _
                "ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Instruments ON DocInstruments.InstrumentID = " & _
                "Instruments.InstrumentID LEFT JOIN Parties AS Grantors ON " & _
                "Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND " & _
                "Grantors.SortOrder = 1 LEFT JOIN Parties AS Grantees ON " & _
                "Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND " & _
                "Grantees.SortOrder = 1 WHERE " & sWhere & " " & sOrder
        Else
            ' Tract query. Documents is inner-joined to Legals, so a document appears once per
            ' legal and documents without legals are dropped. The ORDER BY pads Block to 3
            ' characters and Lot to 10 with leading zeros so text numbers sort numerically. For
            ' example, Block "7" becomes "007" and sorts before "12" ("012"). A longer Block such
            ' as "1234" is cut to its last three characters, "234".
            sCustomers = "SELECT Documents.DocNumber, Documents.RecordDateTime, " & _
                "Documents.DocumentDate, Documents.DocID, Documents.ReceivedFrom, " & _
                "Documents.ReturnTo, Documents.ReturnAdd1, Documents.ReturnAdd2, " & _
                "Documents.ReturnCity, Documents.ReturnState, Documents.ReturnZip, " & _
                "Documents.FileNumber, Documents.Consideration, Documents.UCCDesc, Documents.Pages, " & _
                "Documents.Notes, Grantors.PartyName AS Grantor, Grantees.PartyName " & _
                "AS Grantee, DocInstruments.Book, DocInstruments.Page, " & _
                "Instruments.Name AS Instrument, Legals.Twp, Legals.Rge, " & _
                "Legals.Sec, Legals.Block, Legals.Lot, Legals.Notes AS " & _
                "LegalNotes, Legals.Legal, Legals.Custom1, Legals.Custom2, " & _
                "Legals.Custom3, Cities.CityName, Subdivisions.SubdivisionName " & _
                "FROM  Cities RIGHT OUTER JOIN " & _
                         "Legals ON Cities.CityID = Legals.CityID LEFT OUTER JOIN " & _
                         "Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID INNER JOIN " & _
                         "Documents ON dbo.Legals.DocID = Documents.DocID LEFT OUTER JOIN " & _
                         "DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                         "LEFT OUTER JOIN " & _
                         "Instruments ON dbo.DocInstruments.InstrumentID = Instruments.InstrumentID LEFT OUTER JOIN " & _
                         "Parties AS Grantors ON Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND " & _
                         "Grantors.SortOrder = 1 LEFT OUTER JOIN " & _
                         "Parties AS Grantees ON Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND " & _
                         "Grantees.SortOrder = 1 " & _
                         "WHERE (Documents.DocID IN (" & sChild & ")) " & sTractWhere & _
                         " ORDER BY Twp, Rge, Sec, CityName, SubdivisionName, RIGHT('000' + Block, 3), " & _
                         "RIGHT('0000000000' + Lot, 10), DocNumber"
        End If

        'Open the connection to the database
        cnConnection.ConnectionString = DBConStr
        ' All work after Open sits inside the Try. The Finally therefore disposes the adapter and
        ' the command and closes the connection even when a query throws; the exception still
        ' reaches btnPreview_Click.
        cnConnection.Open()
        Try

        'Set the command type for the DataAdapter
        cmdCommand.Connection = cnConnection
        ' The query text passes through SQLCompat before it runs. The Debug line writes the same
        ' converted text.
        cmdCommand.CommandText = SQLCompat(sCustomers)
        Debug.WriteLine(SQLCompat(sCustomers))


        'Set the DataAdapter to use the DataCommand Object
        adapter.SelectCommand = cmdCommand

        'Fill the Data Set
        adapter.Fill(dtDocs)

        Application.DoEvents()

        ' These columns are added after the fill and are filled row by row below. Columns added by
        ' name alone are String columns.
        dtDocs.Columns.Add("FullReturnTo")
        dtDocs.Columns.Add("Fees")
        dtDocs.Columns.Add("AssessorNumbers")
        dtDocs.Columns.Add("Collateral")
        dtDocs.Columns.Add("Extended")
        dtDocs.Columns.Add("GrantorInfo")
        dtDocs.Columns.Add("GranteeInfo")

        'For each record loop through and gather the other informations
        For Each r In dtDocs.Rows
            'Set the FullReturnTo column for the report
            oSort = New CustomerInfo
            ' Appending "" turns DBNull values into empty strings before they reach FormatAddress.
            ' The party tables below build PartyInfo the same way.
            With oSort
                .Name = r("ReturnTo") & ""
                .Address1 = r("ReturnAdd1") & ""
                .Address2 = r("ReturnAdd2") & ""
                .City = r("ReturnCity") & ""
                .State = r("ReturnState") & ""
                .Zip = r("ReturnZip") & ""
            End With
            r("FullReturnTo") = FormatAddress(oSort)

            'Get the fee amount
            sCustomers = "SELECT SUM(Amount) AS Fees FROM Transactions " & _
                "WHERE DocumentID = " & r("DocID") & " " & _
                "AND PaymentType = 'Charge' " & _
                "AND Transactions.Void = <FALSE />"
            cmdCommand.CommandText = SQLCompat(sCustomers)
            sLeft = cmdCommand.ExecuteScalar() & ""
            If IsNumeric(sLeft) Then r("Fees") = Math.Abs(CDbl(sLeft)) Else r("Fees") = 0

            'Fill assessor numbers
            sCustomers = "SELECT AssessorNumber FROM AssessorNumbers " & _
                "WHERE DocID = " & r("DocID") & ""
            cmdCommand.CommandText = SQLCompat(sCustomers)
            ' Joins the document's assessor numbers with ", " and skips blank ones. For example,
            ' "A1", "" and "B2" give "A1, B2".
            rsChild = cmdCommand.ExecuteReader()
            sAssessors = ""
            While rsChild.Read
                If rsChild("AssessorNumber") & "" <> "" Then
                    If sAssessors = "" Then
                        sAssessors = rsChild("AssessorNumber")
                    Else
                        sAssessors &= ", " & rsChild("AssessorNumber")
                    End If
                End If
            End While
            rsChild.Close()
            r("AssessorNumbers") = sAssessors

            'Fill collateral info
            sCustomers = "SELECT Year, Make, VIN, Notes FROM Collateral " & _
                "WHERE DocID = " & r("DocID") & ""
            cmdCommand.CommandText = SQLCompat(sCustomers)
            rsChild = cmdCommand.ExecuteReader()
            sCollateral = ""
            ' Each collateral row becomes "Year Make VIN Notes", with a space after every part
            ' that is present. Rows are joined with "; " after the trailing space of the text so
            ' far is trimmed. For example, rows (2010, Ford, X1) and (Make "Trailer") give "2010
            ' Ford X1; Trailer ", and the last row keeps its trailing space. Each value passes
            ' through SQLSafe with False.
            While rsChild.Read
                If rsChild("Year") & "" <> "" Then sCollYear = SQLSafe(rsChild("Year"), False) & " " Else sCollYear = ""
                If rsChild("Make") & "" <> "" Then sCollMake = SQLSafe(rsChild("Make"), False) & " " Else sCollMake = ""
                If rsChild("VIN") & "" <> "" Then sCollVin = SQLSafe(rsChild("VIN"), False) & " " Else sCollVin = ""
                If rsChild("Notes") & "" <> "" Then sCollNotes = SQLSafe(rsChild("Notes"), False) & " " Else sCollNotes = ""
                If sCollateral = "" Then
                    sCollateral = sCollYear & sCollMake & sCollVin & sCollNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sCollYear & sCollMake & sCollVin & sCollNotes
                End If
            End While
            rsChild.Close()
            r("Collateral") = sCollateral

            'Fill customfield values
            sCustomers = "SELECT CustomFields.FieldName, CustomFieldValues.FieldValue" & _
                " FROM CustomFields INNER JOIN CustomFieldValues ON CustomFields.FieldID" & _
                " = CustomFieldValues.FieldID WHERE CustomFieldValues.DocID = " & r("DocID")
            cmdCommand.CommandText = sCustomers
            rsChild = cmdCommand.ExecuteReader

            sLeft = "" : sLeftText = ""
            ' intBuffer is the plain-text character budget per line: 160 for letter size and 210
            ' otherwise. intHasWrapped counts the lines written so far and starts at 1.
            If radLetter.Checked Then intBuffer = 160 Else intBuffer = 210
            intHasWrapped = 1

            ' sLeft holds the piece being appended and sLeftText the whole RTF so far.
            ' sLongFieldValue is sLeftText with the bold and \par codes removed, so that only
            ' visible characters are measured. After each field, sLeft is reset to " " so the next
            ' field starts with a separating space.
            While rsChild.Read
                If rsChild("FieldValue") & "" <> "" Then
                    sLeft = sLeft & "\b " & rsChild("FieldName") & ":\b0 " & " " & rsChild("FieldValue")
                    sLeftText &= sLeft
                    sLongFieldValue = sLeftText.Replace("\b ", "")
                    sLongFieldValue = sLongFieldValue.Replace(":\b0 ", ":")
                    sLongFieldValue = sLongFieldValue.Replace("\par", "")
                    ' Compares the average characters per line with the budget. For example, on
                    ' letter size with one line used, 170 visible characters exceed 160. Words are
                    ' then peeled off the end of sLeftText into sWrapText until the measured text
                    ' drops to 160 or less. "\par" is inserted before the peeled words and
                    ' intHasWrapped becomes 2, so the next break happens only once the text passes
                    ' 320 characters.
                    If (sLongFieldValue.Length / intHasWrapped) > intBuffer Then
                        Do While (sLongFieldValue.Length / intHasWrapped) > intBuffer
                            sLongFieldText = Microsoft.VisualBasic.Right(sLeftText, (sLeftText.Length - (sLeftText.LastIndexOf(" "))))
                            sLeftText = Microsoft.VisualBasic.Left(sLeftText, sLeftText.LastIndexOf(" "))
                            sLongFieldValue = Microsoft.VisualBasic.Left(sLongFieldValue, sLongFieldValue.LastIndexOf(" "))
                            ' Peeled words are prepended, so sWrapText keeps them in their
                            ' original order when it is re-attached after the \par.
                            sWrapText = sLongFieldText & sWrapText
                        Loop
                        sLeftText = sLeftText & "\par" & sWrapText
                        intHasWrapped += 1
                        sLeft = " "
                        sWrapText = ""
                    Else
                        sLeft = " "
                    End If
                End If
            End While
            rsChild.Close()
            ' Wraps the field text in a minimal RTF document using Tahoma at \fs16, which the RTF
            ' standard reads as half-points, so 8 point. A document with no custom values still
            ' gets a valid RTF shell with no text.
            r("Extended") = "{\rtf\ansi\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Tahoma;}}\fs16 " & sLeftText & "}"
            Application.DoEvents()
        Next

        ' The report subs set DataMember to this table name, so the name must stay "Documents".
        dtDocs.TableName = "Documents"
        dsData.Tables.Add(dtDocs)

        ' A new DataTable is needed each time, because the previous one now belongs to dsData.
        dtDocs = New DataTable
        'Add a table with content for the Primary Grantors
        sCustomers = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
            "FROM Parties " & _
            "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
            "WHERE DocID IN (" & sChild & ") AND PartyType = 1 "
        ' When both addresses and all parties are shown, this table holds every grantor ordered by
        ' SortOrder, not only the first one. Otherwise it is limited to SortOrder 1. The LEFT
        ' OUTER JOIN gives one row per address, so a party with two addresses appears twice.
        If chkAddresses.Checked And chkParties.Checked Then sCustomers &= "ORDER BY SortOrder" Else sCustomers &= "AND SortOrder = 1"
        cmdCommand.CommandText = sCustomers
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.Columns.Add("PartyInfo")
        For Each r In dtDocs.Rows
            'Set the PartyInfo column for the report
            oSort = New CustomerInfo
            With oSort
                .Name = r("PartyName") & ""
                .Address1 = r("Address1") & ""
                .Address2 = r("Address2") & ""
                .City = r("City") & ""
                .State = r("State") & ""
                .Zip = r("Zip") & ""
            End With
            r("PartyInfo") = FormatAddress(oSort)
            Application.DoEvents()
        Next

        dtDocs.TableName = "PrimaryGrantor"
        dsData.Tables.Add(dtDocs)
        ' Relations tie each child table to Documents by DocID. They are added only in locate
        ' mode: the tract query can repeat a DocID once per legal, and a relation needs unique
        ' parent keys.
        If radLocate.Checked Then dsData.Relations.Add("DocPrimaryGrantor", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("PrimaryGrantor").Columns("DocID"))

        dtDocs = New DataTable
        'Add a table with content for the Additional Grantors
        sCustomers = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                     "FROM Parties " & _
                     "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                     "WHERE DocID IN (" & sChild & ") AND PartyType = 1 AND " & _
                     "SortOrder > 1 ORDER BY SortOrder"
        ' Additional grantors are the type 1 parties with SortOrder above 1, ordered by SortOrder;
        ' this table is filled whatever the checkboxes say.
        cmdCommand.CommandText = sCustomers
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.Columns.Add("PartyInfo")
        For Each r In dtDocs.Rows
            'Set the PartyInfo column for the report
            oSort = New CustomerInfo
            With oSort
                .Name = r("PartyName") & ""
                .Address1 = r("Address1") & ""
                .Address2 = r("Address2") & ""
                .City = r("City") & ""
                .State = r("State") & ""
                .Zip = r("Zip") & ""
            End With
            r("PartyInfo") = FormatAddress(oSort)
            Application.DoEvents()
        Next

        dtDocs.TableName = "Grantors"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocGrantors", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("Grantors").Columns("DocID"))

        dtDocs = New DataTable
        'Add a table with content for the Primary Grantee
        sCustomers = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                     "FROM Parties " & _
                     "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                     "WHERE DocID IN (" & sChild & ") AND PartyType = 2 "
        ' Same rule as for grantors, applied to type 2 parties: all grantees when both addresses
        ' and all parties are shown, otherwise only SortOrder 1.
        If chkAddresses.Checked And chkParties.Checked Then sCustomers &= "ORDER BY SortOrder" Else sCustomers &= "AND SortOrder = 1"
        cmdCommand.CommandText = sCustomers
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.Columns.Add("PartyInfo")
        For Each r In dtDocs.Rows
            'Set the PartyInfo column for the report
            oSort = New CustomerInfo
            With oSort
                .Name = r("PartyName") & ""
                .Address1 = r("Address1") & ""
                .Address2 = r("Address2") & ""
                .City = r("City") & ""
                .State = r("State") & ""
                .Zip = r("Zip") & ""
            End With
            r("PartyInfo") = FormatAddress(oSort)
            Application.DoEvents()
        Next

        dtDocs.TableName = "PrimaryGrantee"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocPrimaryGrantee", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("PrimaryGrantee").Columns("DocID"))

        dtDocs = New DataTable
        'Add a table with content for the Additional Grantees
        sCustomers = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                 "FROM Parties " & _
                 "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                 "WHERE DocID IN (" & sChild & ") AND PartyType = 2 AND " & _
                 "SortOrder > 1 ORDER BY SortOrder"
        ' Additional grantees are the type 2 parties with SortOrder above 1.
        cmdCommand.CommandText = sCustomers
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.Columns.Add("PartyInfo")
        For Each r In dtDocs.Rows
            'Set the PartyInfo column for the report
            oSort = New CustomerInfo
            With oSort
                .Name = r("PartyName") & ""
                .Address1 = r("Address1") & ""
                .Address2 = r("Address2") & ""
                .City = r("City") & ""
                .State = r("State") & ""
                .Zip = r("Zip") & ""
            End With
            r("PartyInfo") = FormatAddress(oSort)

            Application.DoEvents()
        Next

        dtDocs.TableName = "Grantees"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocGrantees", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("Grantees").Columns("DocID"))

        dtDocs = New DataTable
        'Add a table with content for the Legals
        sCustomers = "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, " & _
            "Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, " & _
            "Legals.Custom1, Legals.Custom2, Legals.Custom3, " & _
            "Cities.CityName, Subdivisions.SubdivisionName " & _
            "FROM (Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID) " & _
            "LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
            "WHERE Legals.DocID IN (" & sChild & ") ORDER BY Legals.Sort"
        ' The LEFT JOINs keep legals that have no city or subdivision. Rows follow Legals.Sort so
        ' they print in the stored order.
        cmdCommand.CommandText = sCustomers
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.TableName = "Legals"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocLegals", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("Legals").Columns("DocID"))

        ' RelateTo lists what each listed document refers to, in two parts. References with
        ' RelatedDocID of 0 or less carry the number, book and page typed on the link and a blank
        ' instrument name. References to documents in the database take the number, book, page and
        ' primary instrument from the target document. UNION also removes duplicate rows.
        dtDocs = New DataTable
        'Add a table with content for the relation documents information (donte rather than complicate things)
        sCustomers = "SELECT RelatedDocs.DocID, RelatedDocs.RelatedDocNumber " & _
            "AS DocNumber, RelatedDocs.RelatedBook AS Book, " & _
            "RelatedDocs.RelatedPage AS Page, '' AS InstrumentName, PrimaryID " & _
            "FROM RelatedDocs WHERE RelatedDocs.DocID IN (" & sChild & ") AND " & _
            "RelatedDocID <=0 " & _
            "UNION SELECT RelatedDocs.DocID, Documents.DocNumber, " & _
            "DocInstruments.Book, DocInstruments.Page, " & _
            "Instruments.Name as InstrumentName, PrimaryID " & _
            "FROM RelatedDocs INNER JOIN Documents ON " & _
            "RelatedDocs.RelatedDocID = Documents.DocID LEFT JOIN " & _
            "DocInstruments ON Documents.DocID = DocInstruments.DocID " & _
            "AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN " & _
            "Instruments ON DocInstruments.InstrumentID = " & _
            "Instruments.InstrumentID WHERE RelatedDocs.DocID IN (" & sChild & ") ORDER BY PrimaryID"
        cmdCommand.CommandText = SQLCompat(sCustomers)
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.TableName = "RelateTo"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocRelateTo", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("RelateTo").Columns("DocID"))

        ' RelateFrom is the reverse direction: the rows where a listed document is the target.
        ' RelatedDocID is aliased to DocID so the rows attach to the listed document, while the
        ' number, book, page and instrument describe the document that points at it.
        dtDocs = New DataTable
        'Add a table with content for the relation documents information (donte rather than complicate things)
        sCustomers = "SELECT RelatedDocs.RelatedDocID AS DocID, " & _
            "Documents.DocNumber, DocInstruments.Book, " & _
            "DocInstruments.Page, Instruments.Name as InstrumentName, PrimaryID " & _
            "FROM RelatedDocs INNER JOIN Documents ON " & _
            "RelatedDocs.DocID = Documents.DocID LEFT JOIN " & _
            "DocInstruments ON Documents.DocID = DocInstruments.DocID " & _
            "AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN " & _
            "Instruments ON DocInstruments.InstrumentID = " & _
            "Instruments.InstrumentID WHERE RelatedDocs.RelatedDocID IN " & _
            "(" & sChild & ") ORDER BY PrimaryID"
        cmdCommand.CommandText = SQLCompat(sCustomers)
        adapter.Fill(dtDocs)

        Application.DoEvents()

        dtDocs.TableName = "RelateFrom"
        dsData.Tables.Add(dtDocs)
        If radLocate.Checked Then dsData.Relations.Add("DocRelateFrom", dsData.Tables("Documents").Columns("DocID"), dsData.Tables("RelateFrom").Columns("DocID"))

        Finally
        ' Disposal order is adapter, command, then connection; the filled tables stay usable
        ' because a DataSet holds no link to the connection.
        adapter.Dispose()
        cmdCommand.Dispose()
        cnConnection.Close()
        cnConnection.Dispose()
        End Try

        ' The DataSet returned is disconnected; the connection was closed in the Finally.
        Return dsData
    End Function

    ''' <summary>
    ''' Builds and previews the letter-size search results report. The buttons are disabled here and
    ''' never re-enabled, because btnPreview_Click closes the form afterwards. With zero documents
    ''' no query runs and only a message is shown.
    ''' </summary>
    Public Sub DoReport(ByVal Preview As Boolean)
        Dim rpt As New rptSearchResults
        Dim frmPreview As New frmPreview
        Dim col As Collection

        btnPreview.Enabled = False
        btnClose.Enabled = False

        col = colDocs
        If col.Count > 0 Then
            rpt.DataSource = GetReportData(col)
            rpt.DataMember = "Documents"

            ' The checkbox values are copied as they stand. ReportOptionsStatus has already forced
            ' them for the summary and detail formats, so they reflect the mode rules.
            rpt.ShowAllParties = chkParties.Checked
            rpt.ShowLegals = chkLegals.Checked
            rpt.ShowRelated = chkRelating.Checked
            rpt.ShowNotes = chkNotes.Checked

            rpt.ShowExtendedFields = chkShowExtended.Checked
            rpt.ShowAssessorInfo = chkAssessor.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.ShowAddresses = chkAddresses.Checked

            rpt.DoShading = radShade.Checked
            rpt.CriteriaString = sFilters
            rpt.sTitle = txtTitle.Text

            ' The full return-to address appears for the Custom and Detail formats and not for
            ' Summary.
            If radCustom.Checked Or radDetail.Checked Then rpt.ShowFullReturnTo = True Else rpt.ShowFullReturnTo = False

            rpt.Run()

            Application.DoEvents()

            ' The report must have run before its Document is handed to the viewer. MdiParent uses
            ' this form's Owner, so the Owner must be an MDI container for this assignment to
            ' succeed.
            frmPreview.arView.Document = rpt.Document
            frmPreview.Text = txtTitle.Text & " Preview"
            frmPreview.MdiParent = Me.Owner
            frmPreview.Show()
        Else
            MessageBox.Show("No records found")
        End If

    End Sub

    ''' <summary>
    ''' Same steps as DoReport, using the LglSize report class; any change to the options passed
    ''' must be made in both methods.
    ''' </summary>
    Public Sub DoReportLegal(ByVal Preview As Boolean)
        Dim rpt As New rptSearchResultsLglSize
        Dim frmPreview As New frmPreview
        Dim col As Collection

        btnPreview.Enabled = False
        btnClose.Enabled = False

        col = colDocs
        If col.Count > 0 Then
            rpt.DataSource = GetReportData(col)
            rpt.DataMember = "Documents"

            rpt.ShowAllParties = chkParties.Checked
            rpt.ShowLegals = chkLegals.Checked
            rpt.ShowRelated = chkRelating.Checked
            rpt.ShowNotes = chkNotes.Checked

            rpt.ShowExtendedFields = chkShowExtended.Checked
            rpt.ShowAssessorInfo = chkAssessor.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.ShowAddresses = chkAddresses.Checked

            rpt.DoShading = radShade.Checked
            rpt.CriteriaString = sFilters
            rpt.sTitle = txtTitle.Text

            If radCustom.Checked Or radDetail.Checked Then rpt.ShowFullReturnTo = True Else rpt.ShowFullReturnTo = False

            rpt.Run()

            Application.DoEvents()

            frmPreview.arView.Document = rpt.Document
            frmPreview.Text = txtTitle.Text & " Preview"
            frmPreview.MdiParent = Me.Owner
            frmPreview.Show()
        Else
            MessageBox.Show("No records found")
        End If

    End Sub


    ''' <summary>
    ''' Locked=True disables every option. Locked=False enables them only for users with the
    ''' mod_srch_crt right; without it, everything stays disabled either way. radTRS is never
    ''' enabled here; ReportOptionsStatus enables it for tract mode. Load calls this with False
    ''' before restoring settings, then narrows radTract with bTract.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim bolLocked As Boolean

        bolLocked = Not Locked

        If CurrentUser.HasRights("mod_srch_crt") Then
            radLocate.Enabled = bolLocked
            radTract.Enabled = bolLocked
            radSummary.Enabled = bolLocked
            radDetail.Enabled = bolLocked
            radCustom.Enabled = bolLocked

            chkLegals.Enabled = bolLocked
            chkParties.Enabled = bolLocked
            chkRelating.Enabled = bolLocked
            chkNotes.Enabled = bolLocked
            chkShowExtended.Enabled = bolLocked
            chkAddresses.Enabled = bolLocked
            chkAssessor.Enabled = bolLocked
            chkCollateral.Enabled = bolLocked

            radLetter.Enabled = bolLocked
            radLegal.Enabled = bolLocked
            radShade.Enabled = bolLocked
            radLine.Enabled = bolLocked

            radDoc.Enabled = bolLocked
            radRecDate.Enabled = bolLocked
            radTRS.Enabled = False
            txtTitle.Enabled = bolLocked
        Else
            radLocate.Enabled = False
            radTract.Enabled = False
            radSummary.Enabled = False
            radDetail.Enabled = False
            radCustom.Enabled = False

            chkLegals.Enabled = False
            chkParties.Enabled = False
            chkRelating.Enabled = False
            chkNotes.Enabled = False
            chkShowExtended.Enabled = False
            chkAddresses.Enabled = False
            chkAssessor.Enabled = False
            chkCollateral.Enabled = False

            radLetter.Enabled = False
            radLegal.Enabled = False
            radShade.Enabled = False
            radLine.Enabled = False

            radDoc.Enabled = False
            radRecDate.Enabled = False
            radTRS.Enabled = False
            txtTitle.Enabled = False
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Forces the checkbox values and enabled states from the mode (locate or tract) and the format
    ''' (summary, detail or custom). Tract detail checks only Related, and summary in either mode
    ''' checks nothing. Locate detail checks everything, all locked. The custom format is handled
    ''' after the mode branches and only for users with the mod_srch_crt right. Each call overwrites
    ''' any values the user or a restored state had set for the chosen combination.
    ''' </summary>
    Public Sub ReportOptionsStatus()
        'This set of code handles enabling or disabling the different print options
        'Whether on a tractindex or locate report with summary, detail or custom formats

        If radTract.Checked Then
            If radDetail.Checked Then
                chkLegals.Checked = False
                chkParties.Checked = False
                chkRelating.Checked = True
                chkNotes.Checked = False
                chkShowExtended.Checked = False
                chkAssessor.Checked = False
                chkCollateral.Checked = False
                chkAddresses.Checked = False

                chkLegals.Enabled = False
                chkParties.Enabled = False
                chkRelating.Enabled = False
                chkNotes.Enabled = False
                chkShowExtended.Enabled = False
                chkAssessor.Enabled = False
                chkCollateral.Enabled = False
                chkAddresses.Enabled = False
            ElseIf radSummary.Checked Then
                chkLegals.Checked = False
                chkParties.Checked = False
                chkRelating.Checked = False
                chkNotes.Checked = False
                chkShowExtended.Checked = False
                chkAssessor.Checked = False
                chkCollateral.Checked = False
                chkAddresses.Checked = False

                chkLegals.Enabled = False
                chkParties.Enabled = False
                chkRelating.Enabled = False
                chkNotes.Enabled = False
                chkShowExtended.Enabled = False
                chkAssessor.Enabled = False
                chkCollateral.Enabled = False
                chkAddresses.Enabled = False
            End If

            ' Tract mode always sorts by TRS; it is the only sort option left enabled, and the
            ' title is fixed and locked.
            radDoc.Checked = False
            radRecDate.Checked = False
            radTRS.Checked = True

            radDoc.Enabled = False
            radRecDate.Enabled = False
            radTRS.Enabled = True
            txtTitle.Enabled = False

            txtTitle.Text = "Tract Index Report"
        Else
            ' Locate mode re-enables the format and sort radios and the title. It does not change
            ' which sort radio is checked.
            txtTitle.Enabled = True
            radCustom.Enabled = True
            radDetail.Enabled = True
            radSummary.Enabled = True
            radTRS.Enabled = False
            radDoc.Enabled = True
            radRecDate.Enabled = True

            If radSummary.Checked Then
                chkLegals.Checked = False
                chkParties.Checked = False
                chkRelating.Checked = False
                chkNotes.Checked = False
                chkShowExtended.Checked = False
                chkAssessor.Checked = False
                chkCollateral.Checked = False
                chkAddresses.Checked = False

                chkLegals.Enabled = False
                chkParties.Enabled = False
                chkRelating.Enabled = False
                chkNotes.Enabled = False
                chkShowExtended.Enabled = False
                chkAssessor.Enabled = False
                chkCollateral.Enabled = False
                chkAddresses.Enabled = False
            ElseIf radDetail.Checked Then
                chkLegals.Checked = True
                chkParties.Checked = True
                chkRelating.Checked = True
                chkNotes.Checked = True
                chkShowExtended.Checked = True
                chkAssessor.Checked = True
                chkCollateral.Checked = True
                chkAddresses.Checked = True

                chkLegals.Enabled = False
                chkParties.Enabled = False
                chkRelating.Enabled = False
                chkNotes.Enabled = False
                chkShowExtended.Enabled = False
                chkAssessor.Enabled = False
                chkCollateral.Enabled = False
                chkAddresses.Enabled = False
            End If
        End If

        ' In custom locate mode every box is enabled and cleared, so the user starts from none. In
        ' custom tract mode only Related is offered, and it is checked. When neither mode is
        ' checked, all boxes are disabled and only Related is checked. Users without the right
        ' keep whatever the mode branches left.
        If radCustom.Checked Then
            If CurrentUser.HasRights("mod_srch_crt") Then
                If radLocate.Checked Then
                    chkLegals.Enabled = True
                    chkParties.Enabled = True
                    chkRelating.Enabled = True
                    chkNotes.Enabled = True
                    chkShowExtended.Enabled = True
                    chkAssessor.Enabled = True
                    chkCollateral.Enabled = True
                    chkAddresses.Enabled = True

                    chkLegals.Checked = False
                    chkParties.Checked = False
                    chkRelating.Checked = False
                    chkNotes.Checked = False
                    chkShowExtended.Checked = False
                    chkAssessor.Checked = False
                    chkCollateral.Checked = False
                    chkAddresses.Checked = False
                ElseIf radTract.Checked Then
                    chkLegals.Enabled = False
                    chkParties.Enabled = False
                    chkRelating.Enabled = True
                    chkNotes.Enabled = False
                    chkShowExtended.Enabled = False
                    chkAssessor.Enabled = False
                    chkCollateral.Enabled = False
                    chkAddresses.Enabled = False

                    chkLegals.Checked = False
                    chkParties.Checked = False
                    chkRelating.Checked = True
                    chkNotes.Checked = False
                    chkShowExtended.Checked = False
                    chkAssessor.Checked = False
                    chkCollateral.Checked = False
                    chkAddresses.Checked = False
                Else
                    chkLegals.Enabled = False
                    chkParties.Enabled = False
                    chkRelating.Enabled = False
                    chkNotes.Enabled = False
                    chkShowExtended.Enabled = False
                    chkAssessor.Enabled = False
                    chkCollateral.Enabled = False
                    chkAddresses.Enabled = False

                    chkLegals.Checked = False
                    chkParties.Checked = False
                    chkRelating.Checked = True
                    chkNotes.Checked = False
                    chkShowExtended.Checked = False
                    chkAssessor.Checked = False
                    chkCollateral.Checked = False
                    chkAddresses.Checked = False

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tract index, letter size. Only related documents, shading and criteria are passed to the
    ''' report; the title is used only for the preview caption. radLocate is unchecked on this path,
    ''' so GetReportData builds the tract query, sTract included.
    ''' </summary>
    Public Sub DoTractIndex(ByVal Preview As Boolean)
        Dim rpt As New rptTractIndex
        Dim frmPreview As New frmPreview
        Dim col As Collection

        btnPreview.Enabled = False
        btnClose.Enabled = False

        col = colDocs
        If col.Count > 0 Then
            rpt.DataSource = GetReportData(col)
            rpt.DataMember = "Documents"
            rpt.ShowRelated = chkRelating.Checked
            rpt.DoShading = radShade.Checked
            rpt.CriteriaString = sFilters

            rpt.Run()

            Application.DoEvents()

            frmPreview.arView.Document = rpt.Document
            frmPreview.Text = txtTitle.Text & " Preview"
            frmPreview.MdiParent = Me.Owner
            frmPreview.Show()
        Else
            MessageBox.Show("No records found")
        End If

    End Sub

    ''' <summary>
    ''' Same steps as DoTractIndex, using the LglSize tract report class.
    ''' </summary>
    Public Sub DoTractIndexLegal(ByVal Preview As Boolean)
        Dim rpt As New rptTractIndexLglSize
        Dim frmPreview As New frmPreview
        Dim col As Collection

        btnPreview.Enabled = False
        btnClose.Enabled = False

        col = colDocs
        If col.Count > 0 Then
            rpt.DataSource = GetReportData(col)
            rpt.DataMember = "Documents"
            rpt.ShowRelated = chkRelating.Checked
            rpt.DoShading = radShade.Checked
            rpt.CriteriaString = sFilters

            rpt.Run()

            Application.DoEvents()

            frmPreview.arView.Document = rpt.Document
            frmPreview.Text = txtTitle.Text & " Preview"
            frmPreview.MdiParent = Me.Owner
            frmPreview.Show()
        Else
            MessageBox.Show("No records found")
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being checked and on the one being unchecked, so a single
    ''' format switch can run ReportOptionsStatus twice; the last call sees the final state.
    ''' </summary>
    Private Sub radCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged
        ReportOptionsStatus()
    End Sub

    Private Sub radDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDetail.CheckedChanged
        ReportOptionsStatus()
    End Sub

    Private Sub radSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSummary.CheckedChanged
        ReportOptionsStatus()
    End Sub

    ''' <summary>
    ''' Forces the mode rules first and then restores the saved locate settings, so in locate mode
    ''' the user's saved checkboxes override the defaults just set. The restore happens only when
    ''' radLocate becomes checked.
    ''' </summary>
    Private Sub radLocate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLocate.CheckedChanged
        Dim sState As String
        ReportOptionsStatus()

        'retrieve current state
        sState = GetOptionByUser("srr_state_doc", CurrentUser.UserID)

        'set control states as appropriate
        If sState <> "" And radLocate.Checked Then css.SetState(sState)
    End Sub

    ''' <summary>
    ''' Unlike radLocate, this handler restores the saved tract settings first and then runs
    ''' ReportOptionsStatus, so the forced tract rules win over anything restored.
    ''' </summary>
    Private Sub radTract_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTract.CheckedChanged
        'retrieve current state
        Dim sState As String
        sState = GetOptionByUser("srr_state_tract", CurrentUser.UserID)

        'set control states as appropriate
        If sState <> "" And radTract.Checked Then css.SetState(sState)

        ReportOptionsStatus()

        ' Sets the title after the restore and rules, so a restored txtTitle never survives here.
        ' Unchecking tract resets the title to the search results default.
        If radTract.Checked Then txtTitle.Text = "Tract Index Report" Else txtTitle.Text = "Search Results Report"
    End Sub
End Class
End Namespace
