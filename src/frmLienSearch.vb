' Runs a lien search over recorded documents and turns the result into a previewed report. On
' load, the form restores the user's saved role, sort and released-document choices, fills the
' instrument-type list and checks the types flagged for lien searches. The search button fills the
' party list with names that contain the typed text. Preview validates the form, saves the
' settings and locks the controls, then DoReport calls GetDocList for matching DocIDs and
' GetReportData for a DataSet built around them. The fields sDates, sParties and bNoData are
' written by those two functions and read by DoReport right afterwards, so the two must run first
' and in that order.
#Region " Imports "

Imports System.Windows.Forms
Imports System.Data.OleDb

#End Region

Namespace BrateNo
Public Class frmLienSearch

    ''' <summary>
    ''' InstrumentIDs taken from the Tag of each checked instrument item, cleared and refilled on
    ''' each GetDocList call.
    ''' </summary>
    Private colInstruments As New Collection
    ''' <summary>
    ''' Holds the checked party names as shown, refilled by each GetDocList.
    ''' </summary>
    Private colParties As New Collection
    Private sCriteria As String
    ''' <summary>
    ''' Date-range caption passed to the report as DateString. It keeps its previous value when
    ''' GetDocList returns early because neither date box parses.
    ''' </summary>
    Private sDates As String
    ''' <summary>
    ''' Party caption such as "Grantor: SMITH, JONES" passed to the report as CriteriaString. Like
    ''' sDates, it is only rewritten once the date check in GetDocList passes.
    ''' </summary>
    Private sParties As String
    ''' <summary>
    ''' Set by GetReportData to True when the document list is empty. It makes GetReportData skip
    ''' the child tables and is passed on as the report's NoResults.
    ''' </summary>
    Private bNoData As Boolean = False

    ''' <summary>
    ''' Saves and restores the role radios, sort radios and released-documents check as one string,
    ''' stored per user under the "lien_search" option.
    ''' </summary>
    Private css As New ControlStateSerialization()

    ''' <summary>
    ''' Appends to lvwParties each distinct party name that contains the typed text, then checks
    ''' every item. It does not clear the list itself, so btnSearch_Click clears it first. It uses
    ''' the shared conMain connection and does not open or close it.
    ''' </summary>
    Public Sub LoadParties()

        '-- Load parties into the listview
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim lvw As ListViewItem
        Dim sSQL As String

        ' Wildcards on both sides give a substring match, so typing "smi" can return both SMITH
        ' and GOLDSMITH. The text goes through SQLSafe before it is placed between the quotes.
        sSQL = "SELECT DISTINCT PartyName FROM Parties where PartyName Like '%" & SQLSafe(txtPartyName.Text, False) & "%' ORDER BY PartyName"

        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(sSQL)
        Debug.Print(SQLCompat(sSQL))
        r = cmd.ExecuteReader
        While r.Read
            lvw = New ListViewItem
            lvw.Text = r.Item("PartyName")
            lvwParties.Items.Add(lvw)
        End While
        'select all the names as default
        For Each itm As ListViewItem In lvwParties.Items
            itm.Checked = True
        Next

        r.Close()
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Fills lvwInstruments from the Instruments rows marked as document types, sorted by name.
    ''' Each item's Tag holds the InstrumentID, which LoadFlaggedInstrumentTypes,
    ''' SaveFlaggedInstrumentTypes and GetDocList all rely on. Nothing clears the list first, so a
    ''' second call would list every type twice.
    ''' </summary>
    Public Sub LoadInstrumentTypes()

        '-- Load instrument types into the listview
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim lvw As ListViewItem
        Dim sSQL As String

        sSQL = "SELECT * FROM Instruments WHERE [IsDocumentType] = <TRUE /> ORDER BY Name"
        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(sSQL)
        r = cmd.ExecuteReader
        While r.Read
            lvw = New ListViewItem
            lvw.Text = r.Item("Name")
            lvw.Tag = r.Item("InstrumentID")
            lvwInstruments.Items.Add(lvw)
        End While

        r.Close()
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Checks the list items whose InstrumentID is flagged LienSearch. It scans the whole list for
    ''' each flagged ID and stops at the first match, so it must run after LoadInstrumentTypes. It
    ''' only ever checks items and never unchecks them.
    ''' </summary>
    Public Sub LoadFlaggedInstrumentTypes()

        '-- Check the instrument types flagged for lien searches
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim lvw As ListViewItem
        Dim sSQL As String

        sSQL = "SELECT Instruments.InstrumentID FROM Instruments WHERE Instruments.LienSearch = <TRUE />"
        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(sSQL)
        r = cmd.ExecuteReader
        While r.Read
            For Each lvw In lvwInstruments.Items
                If lvw.Tag = r("InstrumentID") Then
                    lvw.Checked = True
                    Exit For
                End If
            Next
        End While

        r.Close()
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the check state of every listed instrument back to its LienSearch flag, one UPDATE
    ''' per item. A later LoadFlaggedInstrumentTypes then reproduces the current checks.
    ''' </summary>
    Public Sub SaveFlaggedInstrumentTypes()

        '-- Save which instruments are flagged for lien searches
        Dim cmd As New OleDbCommand
        Dim sSQL As String

        cmd.Connection = conMain
        For Each lvw As ListViewItem In lvwInstruments.Items
            If lvw.Checked Then
                sSQL = "UPDATE Instruments SET [LienSearch] = <TRUE /> WHERE InstrumentID = " & lvw.Tag
            Else
                sSQL = "UPDATE Instruments SET [LienSearch] = <FALSE /> WHERE InstrumentID = " & lvw.Tag
            End If
            cmd.CommandText = SQLCompat(sSQL)
            cmd.ExecuteNonQuery()
        Next

        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Checks every instrument type; the party list has its own links.
    ''' </summary>
    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked

        For Each lvw As ListViewItem In lvwInstruments.Items
            lvw.Checked = True
        Next

    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked

        For Each lvw As ListViewItem In lvwInstruments.Items
            lvw.Checked = False
        Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Unlocks the controls whenever the form is activated. This undoes the lock that
    ''' btnPreview_Click sets before it hides the form.
    ''' </summary>
    Private Sub frmLienSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        SetFormLockState(False)

    End Sub

    ''' <summary>
    ''' Registers the controls whose state is remembered, restores their saved state, sets both
    ''' dates to today and loads the instrument lists.
    ''' </summary>
    Private Sub frmLienSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '--- Setup the control serialization object
        css.AddControl(radGrantor)
        css.AddControl(radGrantee)
        css.AddControl(radBoth)
        css.AddControl(radDocNumber)
        css.AddControl(radRecDate)
        css.AddControl(chkReleasedDocs)

        '--- Load the saved settings
        Dim Settings As String = GetOptionByUser("lien_search", CurrentUser.UserID)
        ' A user with no saved string keeps the designer defaults.
        If Not Settings = "" Then
            css.SetState(Settings)
        End If

        ' With both boxes set to today, the default range covers only documents recorded today.
        dtRecordStart.Text = Now.Date
        dtRecordEnd.Text = Now.Date

        ' The types must be listed before the flagged ones can be checked.
        Call LoadInstrumentTypes()
        Call LoadFlaggedInstrumentTypes()

        txtPartyName.Focus()

    End Sub

    ''' <summary>
    ''' Returns the DocIDs of documents that match the date range, the checked instrument types, the
    ''' checked parties, the party role and the released-documents option. As side effects it
    ''' refills colInstruments and colParties and sets sDates and sParties. It returns an empty
    ''' collection when neither date parses or when no instrument or no party is checked. It opens
    ''' and closes its own connection from DBConStr instead of using conMain.
    ''' </summary>
    Function GetDocList() As Collection

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim DocIDs As Collection
        Dim item As ListViewItem
        Dim pair As NameValuePair
        Dim sDocs As String
        Dim sPartyNames As String
        Dim sPartyNamesCriteria As String
        Dim sInstruments As String
        Dim sInstrumentsList As String
        Dim sTmp As String
        Dim sRelateDocs As String
        Dim sRelateDocFields As String
        Dim sRelateDocJoins As String
        ' Local criteria text; it is separate from the class field of the same name.
        Dim sCriteria As String = ""
        Dim sPartyType As String

        Dim dStartDate As Date
        Dim dEndDate As Date

        sInstruments = ""
        sDocs = ""
        sInstrumentsList = ""
        sPartyNames = ""
        sPartyNamesCriteria = ""
        sTmp = ""
        sPartyType = ""
        sRelateDocs = ""
        sRelateDocFields = ""
        sRelateDocJoins = ""

        DocIDs = New Collection

        ' Cleared so that repeated previews do not add the same selections again.
        colInstruments.Clear()
        colParties.Clear()

        '-- Grab the list of checked instrument types
        For Each item In lvwInstruments.CheckedItems
            colInstruments.Add(item.Tag)
        Next

        '-- Loop through the list of checked parties
        For Each item In lvwParties.CheckedItems
            ' Names are kept as shown here, and SQLSafe is applied only when the SQL list is
            ' built from these values.
            colParties.Add(item.Text)
        Next

        '-- Handle the date range criteria
        If IsDate(dtRecordStart.Text) Or IsDate(dtRecordEnd.Text) Then

            ' Only one date needs to parse. A blank start becomes 1/1/1700 and a blank end becomes
            ' today, so a blank start with an end of 3/15 searches everything up to and including
            ' 3/15.
            If Not IsDate(dtRecordStart.Text) Then
                dStartDate = DateValue("1/1/1700")
            Else
                dStartDate = DateValue(dtRecordStart.Text)
            End If

            If Not IsDate(dtRecordEnd.Text) Then
                dEndDate = Now.Date
            Else
                dEndDate = DateValue(dtRecordEnd.Text)
            End If

            sDates = "Record Date Range: " & dStartDate.ToShortDateString & " - " & dEndDate.ToShortDateString

            ' The end date is moved one day forward so documents recorded at any time on the
            ' chosen end day match. For example, an end of 3/15 becomes a bound of 3/16 0:00,
            ' which the < test leaves out.
            dEndDate = DateAdd(DateInterval.Day, 1, dEndDate)

            ' The range is half-open, start <= RecordDateTime < end + 1 day. The <DT> markers
            ' around the dates are part of the text handed to SQLCompat.
            sCriteria = "Documents.RecordDateTime >= <DT>" & dStartDate.ToString & "</DT> AND " & _
                       "Documents.RecordDateTime < <DT>" & dEndDate.ToString & "</DT> "

        Else

            ' With no usable date the search stops, and the report receives an empty list.
            Return DocIDs

        End If

        '-- Loop through the instrument types and create a criteria string
        For Each sInstrumentsList In colInstruments
            If sInstruments = "" Then
                sInstruments = sInstrumentsList
            Else
                sInstruments = sInstruments & "," & sInstrumentsList
            End If
        Next
        Debug.WriteLine("InstrumentID list:" & sInstruments)

        '-- Loop through the parties and create the party criteria string
        For Each sTmp In colParties
            If sPartyNames = "" Then
                sPartyNames = "'" & SQLSafe(sTmp, False) & "'"
                sPartyNamesCriteria = sTmp
            Else
                sPartyNames = sPartyNames & ",'" & SQLSafe(sTmp, False) & "'"
                sPartyNamesCriteria = sPartyNamesCriteria & ", " & sTmp
            End If
        Next

        ' Long captions are cut to 160 characters. Characters are then dropped from the end until
        ' the text ends with a comma, so no name is left half shown, and " (more...)" is appended,
        ' giving text such as "A, B, C, (more...)".
        If sPartyNamesCriteria.Length > 160 Then
            sPartyNamesCriteria = sPartyNamesCriteria.Substring(0, 160)
            Do Until sPartyNamesCriteria.EndsWith(",")
                sPartyNamesCriteria = sPartyNamesCriteria.Substring(0, sPartyNamesCriteria.Length - 1)
            Loop
            sPartyNamesCriteria = sPartyNamesCriteria & " (more...)"
        End If
        ' The Both radio falls through to the combined label.
        If radGrantor.Checked Then
            sParties = "Grantor: " & sPartyNamesCriteria
        ElseIf radGrantee.Checked Then
            sParties = "Grantee: " & sPartyNamesCriteria
        Else
            sParties = "Grantor/Grantee: " & sPartyNamesCriteria
        End If

        Debug.WriteLine("Party list:" & sPartyNames)

        '-- Build the criteria string
        If sInstruments = "" Or sPartyNames = "" Then
            Return DocIDs
        End If
        ' The date clause is already in sCriteria, which is why this part begins with AND.
        sCriteria = sCriteria & "AND InstrumentID IN (" & sInstruments & ") AND PartyName IN (" & sPartyNames & ")"

        ' PartyType 1 matches the grantor radio and 2 the grantee radio. Both adds no role filter,
        ' so either role matches.
        If radGrantor.Checked Then
            sPartyType = sPartyType & " AND Partytype = 1 "
        ElseIf radGrantee.Checked Then
            sPartyType = sPartyType & " AND Partytype = 2 "
        End If
        sCriteria = sCriteria & sPartyType

        '-- Leave out released documents unless they are asked for
        If chkReleasedDocs.Checked = False Then
            ' A document counts as unreleased when ReleasedBy is empty or NULL.
            sCriteria = sCriteria & " AND (ReleasedBy = '' OR ReleasedBy IS NULL)"
        End If

        ' The joins make each document appear once per matching party and instrument row. The list
        ' can therefore repeat a DocID, which only repeats that value in GetReportData's IN list.
        sRelateDocs = "INNER JOIN DocInstruments ON Documents.docid = docinstruments.docid " & _
                        "INNER JOIN Parties on documents.docid = Parties.docid "

        '-- Next complete the sql for the docuemnt list
        sDocs = "SELECT Documents.DocID FROM Documents " & _
                sRelateDocs & _
                "WHERE " & sCriteria

        '-- Run the sql
        Debug.WriteLine(SQLCompat(sDocs))
        ' The connection is opened here and closed after the reader has been read.
        conn.ConnectionString = DBConStr
        conn.Open()
        cmd.Connection = conn
        cmd.CommandText = SQLCompat(sDocs)
        r = cmd.ExecuteReader
        While r.Read
            DocIDs.Add(r.Item("DocID"))
        End While

        r.Close()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()

        Return DocIDs

    End Function

    ''' <summary>
    ''' Builds the report DataSet for the given DocIDs. A "Documents" table is always present, with
    ''' one row per document plus the computed return address, fees and collateral text. When there
    ''' are documents, seven child tables are added for parties, legals and related documents, each
    ''' tied to Documents by a DocID relation. It also sets bNoData.
    ''' </summary>
    Function GetReportData(ByVal col As Collection) As DataSet

        '-- Put together all the datasets for the report
        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dr As OleDbDataReader
        Dim dt As DataTable
        Dim row As DataRow
        Dim info As CustomerInfo
        Dim sDocNumbers As String = ""
        Dim sDocs As String = ""
        Dim tmp, sOrder As String
        Dim sCollateral As String
        Dim sMake As String
        Dim sVin As String
        Dim sYear As String
        Dim sNotes As String
        Dim sCriteria As String


        dt = New DataTable
        sOrder = ""
        sCriteria = ""

        ' Joins the IDs with ", " for the IN clauses. sDocs is only a loop variable here and is
        ' reused later to hold the fee total.
        For Each sDocs In col
            If sDocNumbers = "" Then
                sDocNumbers = sDocs
            Else
                sDocNumbers = sDocNumbers & ", " & sDocs
            End If
        Next

        'check to see if any results were found
        If sDocNumbers = "" Then
            sCriteria = "Documents.DocID = 0"
            bNoData = True
        Else
            sCriteria = "Documents.DocID IN (" & sDocNumbers & ")"
            bNoData = False
        End If

        '-- Determine what fields to order the sql by
        If radDocNumber.Checked Then
            sOrder = "Order By DocNumber, RecordDateTime"
        Else
            sOrder = "Order By RecordDateTime, DocNumber"
        End If

        '-- Create the OleDb adapter and get the data
        tmp = "SELECT Documents.DocNumber, " & _
                        "Documents.RecordDateTime, " & _
                        "Documents.DocumentDate, " & _
                        "Documents.DocID, " & _
                        "Documents.ReceivedFrom, " & _
                        "Documents.ReturnTo, " & _
                        "Documents.ReturnAdd1, " & _
                        "Documents.ReturnAdd2, " & _
                        "Documents.ReturnCity, " & _
                        "Documents.ReturnState, " & _
                        "Documents.ReturnZip, " & _
                        "Documents.FileNumber, " & _
                        "Documents.Consideration, " & _
                        "Documents.UCCDesc, " & _
                        "Documents.Pages, " & _
                        "Documents.Notes, " & _
                        "Grantors.PartyName AS Grantor, " & _
                        "Grantees.PartyName AS Grantee, " & _
                        "DocInstruments.Book, " & _
                        "DocInstruments.Page, " & _
                        "Instruments.Name AS Instrument " & _
                "FROM Documents " & _
                        "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID " & _
                        "AND DocInstruments.IsPrimary = <TRUE /> " & _
                        "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                        "LEFT JOIN Parties AS Grantors ON Documents.DocID = Grantors.DocID " & _
                        "AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
                        "LEFT JOIN Parties AS Grantees ON Documents.DocID = Grantees.DocID " & _
                        "AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                "WHERE " & sCriteria & " " & _
                sOrder

        conn.ConnectionString = DBConStr
        conn.Open()
        cmd.Connection = conn
        cmd.CommandText = SQLCompat(tmp)
        da.SelectCommand = cmd
        da.Fill(dt)
        ' Lets the UI repaint between slow steps; the same call is repeated throughout the
        ' function.
        Application.DoEvents()

        ' The computed columns are added after Fill and filled row by row below.
        dt.Columns.Add("FullReturnTo")
        dt.Columns.Add("Fees")
        dt.Columns.Add("Collateral")
        dt.Columns.Add("GrantorInfo")
        dt.Columns.Add("GranteeInfo")
        For Each row In dt.Rows
            'create the return to string
            info = New CustomerInfo
            ' Appending "" turns DBNull into an empty string before the address is formatted.
            info.Name = row("ReturnTo") & ""
            info.Address1 = row("ReturnAdd1") & ""
            info.Address2 = row("ReturnAdd2") & ""
            info.City = row("ReturnCity") & ""
            info.State = row("ReturnState") & ""
            info.Zip = row("ReturnZip") & ""
            row.Item("FullReturnTo") = FormatAddress(info)

            'first get the fees
            tmp = "SELECT SUM(Amount) AS Fees " & _
                            "FROM Transactions " & _
                            "WHERE DocumentID = " & row.Item("DocID") & " " & _
                            "AND PaymentType = 'Charge' " & _
                            "AND Transactions.Void = <FALSE />"

            cmd.CommandText = SQLCompat(tmp)
            sDocs = cmd.ExecuteScalar & ""
            If IsNumeric(sDocs) Then
                ' Abs reports charges as a positive amount, so a stored -25.50 is shown as 25.5.
                row.Item("Fees") = Math.Abs(CDbl(sDocs))
            Else
                row.Item("Fees") = 0
            End If

            'then get the collateral
            tmp = "SELECT Year, Make, VIN, Notes " & _
                            "FROM Collateral WHERE DocID = " & row.Item("DocID") & ""
            cmd.CommandText = SQLCompat(tmp)
            dr = cmd.ExecuteReader
            sCollateral = ""
            While dr.Read
                If dr("Year") & "" <> "" Then
                    sYear = dr("Year") & " "
                Else
                    sYear = ""
                End If
                If dr("Make") & "" <> "" Then
                    sMake = dr("Make") & " "
                Else
                    sMake = ""
                End If
                If dr("VIN") & "" <> "" Then
                    sVin = dr("VIN") & " "
                Else
                    sVin = ""
                End If
                If dr("Notes") & "" <> "" Then
                    sNotes = dr("Notes") & " "
                Else
                    sNotes = ""
                End If
                If sCollateral = "" Then
                    sCollateral = sYear & sMake & sVin & sNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sYear & sMake & sVin & sNotes
                End If
            End While
            ' The reader is closed before the next row's ExecuteScalar reuses the same command and
            ' connection.
            dr.Close()
            row("Collateral") = sCollateral

            Application.DoEvents()
        Next
        ' This name is the DataMember that DoReport sets and the parent table of every relation
        ' below.
        dt.TableName = "Documents"
        ds.Tables.Add(dt)

        If bNoData = False Then

            '-- Get the primary grantor info
            dt = New DataTable
            ' Selects every grantor of the listed documents, with any address, without a SortOrder
            ' filter. The next query differs from this one only by keeping SortOrder > 1.
            tmp = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                            "FROM Parties " & _
                            "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                            "WHERE DocID IN (" & sDocNumbers & ") " & _
                            "AND PartyType = 1 "
            ' da.SelectCommand is cmd, so changing CommandText changes what the next Fill runs.
            cmd.CommandText = tmp
            da.Fill(dt)
            Application.DoEvents()
            dt.Columns.Add("PartyInfo")
            For Each row In dt.Rows
                info = New CustomerInfo
                info.Name = row.Item("PartyName") & ""
                info.Address1 = row.Item("Address1") & ""
                info.Address2 = row.Item("Address2") & ""
                info.City = row.Item("City") & ""
                info.State = row.Item("State") & ""
                info.Zip = row.Item("Zip") & ""
                row.Item("PartyInfo") = FormatAddress(info)
                Application.DoEvents()
            Next
            dt.TableName = "PrimaryGrantor"
            ds.Tables.Add(dt)
            ' The child rows are filtered by the same ID list as Documents, so each child DocID
            ' has a parent row, which the relation's constraints need.
            ds.Relations.Add("DocPrimaryGrantor", _
                             ds.Tables("Documents").Columns("DocID"), _
                             ds.Tables("PrimaryGrantor").Columns("DocID"))

            '-- Get the grantor info
            dt = New DataTable
            ' Grantors after the first, in their stored order.
            tmp = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                            "FROM Parties " & _
                            "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                            "WHERE DocID IN (" & sDocNumbers & ") " & _
                            "AND PartyType = 1 " & _
                            "AND SortOrder > 1 " & _
                            "ORDER BY SortOrder"
            cmd.CommandText = tmp
            da.Fill(dt)
            Application.DoEvents()
            dt.Columns.Add("PartyInfo")
            For Each row In dt.Rows
                info = New CustomerInfo
                info.Name = row.Item("PartyName") & ""
                info.Address1 = row.Item("Address1") & ""
                info.Address2 = row.Item("Address2") & ""
                info.City = row.Item("City") & ""
                info.State = row.Item("State") & ""
                info.Zip = row.Item("Zip") & ""
                row.Item("PartyInfo") = FormatAddress(info)
                Application.DoEvents()
            Next
            dt.TableName = "Grantors"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocGrantors", _
                             ds.Tables("Documents").Columns("DocID"), _
                             ds.Tables("Grantors").Columns("DocID"))

            '-- Get the primary grantee info
            dt = New DataTable
            ' Selects every grantee of the listed documents, with any address, without a SortOrder
            ' filter.
            tmp = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                            "FROM Parties " & _
                            "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                            "WHERE DocID IN (" & sDocNumbers & ") " & _
                            "AND PartyType = 2 "
            cmd.CommandText = tmp
            da.Fill(dt)
            Application.DoEvents()
            dt.Columns.Add("PartyInfo")
            For Each row In dt.Rows
                info = New CustomerInfo
                info.Name = row.Item("PartyName") & ""
                info.Address1 = row.Item("Address1") & ""
                info.Address2 = row.Item("Address2") & ""
                info.City = row.Item("City") & ""
                info.State = row.Item("State") & ""
                info.Zip = row.Item("Zip") & ""
                row.Item("PartyInfo") = FormatAddress(info)
                Application.DoEvents()
            Next
            dt.TableName = "PrimaryGrantee"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocPrimaryGrantee", _
                            ds.Tables("Documents").Columns("DocID"), _
                            ds.Tables("PrimaryGrantee").Columns("DocID"))

            '-- Get the grantee info
            dt = New DataTable
            ' Grantees after the first, in their stored order.
            tmp = "SELECT DocID, PartyName, Address1, Address2, City, State, Zip " & _
                            "FROM Parties " & _
                            "LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                            "WHERE DocID IN (" & sDocNumbers & ") " & _
                            "AND PartyType = 2 " & _
                            "AND SortOrder > 1 " & _
                            "ORDER BY SortOrder"
            cmd.CommandText = tmp
            da.Fill(dt)
            Application.DoEvents()
            dt.Columns.Add("PartyInfo")
            For Each row In dt.Rows
                info = New CustomerInfo
                info.Name = row.Item("PartyName") & ""
                info.Address1 = row.Item("Address1") & ""
                info.Address2 = row.Item("Address2") & ""
                info.City = row.Item("City") & ""
                info.State = row.Item("State") & ""
                info.Zip = row.Item("Zip") & ""
                row.Item("PartyInfo") = FormatAddress(info)
                Application.DoEvents()
            Next
            dt.TableName = "Grantees"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocGrantees", _
                            ds.Tables("Documents").Columns("DocID"), _
                            ds.Tables("Grantees").Columns("DocID"))

            '-- Get the legal info
            dt = New DataTable
            ' Legal descriptions with their city and subdivision names. The LEFT JOINs keep legals
            ' that have neither, and the rows follow the Sort column.
            tmp = "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, Legals.Rge, Legals.Sec, " & _
                            "Legals.Legal, Legals.Notes, Legals.Custom1, Legals.Custom2, Legals.Custom3, " & _
                            "Cities.CityName, Subdivisions.SubdivisionName " & _
                            "FROM (Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID) " & _
                            "LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                            "WHERE Legals.DocID IN (" & sDocNumbers & ") " & _
                            "ORDER BY Legals.Sort"
            cmd.CommandText = tmp
            da.Fill(dt)
            Application.DoEvents()
            dt.TableName = "Legals"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocLegals", _
                            ds.Tables("Documents").Columns("DocID"), _
                            ds.Tables("Legals").Columns("DocID"))

            '-- get the RelateTo info
            dt = New DataTable

            ' References made by the listed documents. The first half takes references with
            ' RelatedDocID <= 0 as stored, with number, book and page and a blank instrument name.
            ' The second half resolves references to existing documents through that document's
            ' primary instrument. UNION drops rows that are exactly the same, and the ordering is
            ' by PrimaryID.
            tmp = "SELECT RelatedDocs.DocID, " & _
                "RelatedDocs.RelatedDocNumber AS DocNumber, " & _
                "RelatedDocs.RelatedBook AS Book, " & _
                "RelatedDocs.RelatedPage AS Page, " & _
                "'' AS InstrumentName, " & _
                "PrimaryID " & _
                "FROM RelatedDocs " & _
                "WHERE RelatedDocs.DocID IN (" & sDocNumbers & ") " & _
                "AND RelatedDocID <=0 " & _
                "UNION " & _
                "SELECT RelatedDocs.DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name as InstrumentName, PrimaryID " & _
                "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.RelatedDocID = Documents.DocID " & _
                "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE RelatedDocs.DocID IN (" & sDocNumbers & ") " & _
                "ORDER BY PrimaryID"

            cmd.CommandText = SQLCompat(tmp)
            da.Fill(dt)
            Application.DoEvents()
            dt.TableName = "RelateTo"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocRelateTo", _
                            ds.Tables("Documents").Columns("DocID"), _
                            ds.Tables("RelateTo").Columns("DocID"))

            dt = New DataTable
            '-- get the RelateFrom info
            tmp = "SELECT RelatedDocs.RelatedDocID AS DocID, " & _
                "Documents.DocNumber, " & _
                "DocInstruments.Book, " & _
                "DocInstruments.Page, " & _
                "Instruments.Name as InstrumentName, " & _
                "PrimaryID " & _
                "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.DocID = Documents.DocID " & _
                "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE RelatedDocs.RelatedDocID IN (" & sDocNumbers & ") " & _
                "ORDER BY PrimaryID"
            cmd.CommandText = SQLCompat(tmp)
            da.Fill(dt)
            Application.DoEvents()
            dt.TableName = "RelateFrom"
            ds.Tables.Add(dt)
            ds.Relations.Add("DocRelateFrom", _
                            ds.Tables("Documents").Columns("DocID"), _
                            ds.Tables("RelateFrom").Columns("DocID"))

        End If

        '-- Clean up
        da.Dispose()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()

        Return ds

    End Function

    ''' <summary>
    ''' Disables Preview and Close, gathers the DocIDs and the report data, runs rptLienSearch and
    ''' shows it in a preview window under the form's Owner.
    ''' </summary>
    Sub DoReport(ByVal Preview As Boolean)

        '-- Create the report
        Dim docs As Collection
        Dim vwer As frmPreview
        Dim rpt As New rptLienSearch

        vwer = New frmPreview(Me)

        btnPreview.Enabled = False
        btnClose.Enabled = False

        '-- Get the list of docs to print
        docs = GetDocList()

        ' GetDocList has already set sDates and sParties, and GetReportData sets bNoData while it
        ' runs, so the three values read just below are current.
        rpt.DataSource = GetReportData(docs)
        rpt.DataMember = "Documents"
        rpt.DateString = sDates
        rpt.CriteriaString = sParties
        rpt.NoResults = bNoData

        rpt.Run()

        Application.DoEvents()

        vwer.arView.Document = rpt.Document
        vwer.Text = "Lien Search Report Preview"
        vwer.MdiParent = Owner
        vwer.Show()

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim sSettings As String
        '-- Validate the page
        If ValidateForm() = False Then Exit Sub

        '--- Save the screen settings
        sSettings = css.GetState()
        ' Settings are saved before the report runs, so they are kept even when the report is
        ' never viewed.
        SetOptionByUser("lien_search", CurrentUser.UserID, sSettings)

        SetFormLockState(True)

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Call DoReport(True)
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        ' The form is hidden, not closed, so its selections remain. The Activated handler unlocks
        ' the controls when the form is shown again.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' While the name box has focus, Enter runs the party search; everywhere else it runs Preview.
    ''' </summary>
    Private Sub txtPartyName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.Enter

        '-- Change the default button of the form
        Me.AcceptButton = btnSearch

    End Sub

    Private Sub txtPartyName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.Leave

        '-- Change the default button of the form
        Me.AcceptButton = btnPreview

    End Sub

    ''' <summary>
    ''' Search needs at least 3 characters. SetFormLockState(False) enables the button whatever the
    ''' length.
    ''' </summary>
    Private Sub txtPartyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.TextChanged

        '-- Enable the search button only if 3 characters have been entered
        If txtPartyName.Text.Length >= 3 Then
            btnSearch.Enabled = True
        Else
            btnSearch.Enabled = False
        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' LoadParties appends, so the old results and their checks are cleared first.
        lvwParties.Items.Clear()
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        LoadParties()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Collects a warning for an empty party list and one for an empty instrument list and shows
    ''' them together. The form counts as valid when there are no warnings, or when the user closes
    ''' the warning dialog with OK.
    ''' </summary>
    Function ValidateForm() As Boolean

        Dim bIsGood As Boolean = True
        Dim frm As New frmWarnList

        If lvwParties.CheckedItems.Count = 0 Then
            frm.AddWarning("You must select at least one party name from the list.", True)
            bIsGood = False
        End If

        If lvwInstruments.CheckedItems.Count = 0 Then
            frm.AddWarning("You must select at least one instrument from the list.", True)
            bIsGood = False
        End If

        If bIsGood = False Then
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then bIsGood = True
        End If

        Return bIsGood

    End Function

    ''' <summary>
    ''' Turns every input, link and button on or off together. The final DoEvents repaints the
    ''' change before any long work that follows.
    ''' </summary>
    Sub SetFormLockState(ByVal Locked As Boolean)

        txtPartyName.Enabled = Not Locked
        btnSearch.Enabled = Not Locked
        lvwParties.Enabled = Not Locked
        lvwInstruments.Enabled = Not Locked
        linkCheckAll.Enabled = Not Locked
        linkUncheckAll.Enabled = Not Locked
        LinkSelectParties.Enabled = Not Locked
        LinkClearParties.Enabled = Not Locked
        radGrantee.Enabled = Not Locked
        radGrantor.Enabled = Not Locked
        radBoth.Enabled = Not Locked
        dtRecordStart.Enabled = Not Locked
        dtRecordEnd.Enabled = Not Locked
        radDocNumber.Enabled = Not Locked
        radRecDate.Enabled = Not Locked
        chkReleasedDocs.Enabled = Not Locked
        btnPreview.Enabled = Not Locked
        btnClose.Enabled = Not Locked

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Checks every listed party name.
    ''' </summary>
    Private Sub LinkSelectParties_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSelectParties.LinkClicked

        For Each lvw As ListViewItem In lvwParties.Items
            lvw.Checked = True
        Next
    End Sub

    Private Sub LinkClearParties_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkClearParties.LinkClicked

        For Each lvw As ListViewItem In lvwParties.Items
            lvw.Checked = False
        Next

    End Sub
End Class
End Namespace
