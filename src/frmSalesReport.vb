' Builds two sales reports from the dates typed into the form: a sales report ordered by
' jurisdiction and a land transfers report ordered by book and page. Both include only documents
' whose primary instrument is flagged for sales reporting. The preview button checks the inputs,
' locks the form and calls DoReport or DoAssessorReport. DoReport gets its rows from
' GetReportData; DoAssessorReport calls GetDocList and then GetAssessorReportData. The data
' methods write the sCriteria caption and the bSales flag, and the report methods read them
' afterwards, so the data call must come first. The chosen format is saved to an option on preview
' and restored on load.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BrateNo.modMain

Namespace BrateNo
Public Class frmSalesReport

    ''' <summary>
    ''' Caption for the date filter, written by GetReportData or GetDocList and read by the report
    ''' methods after those calls; it is only assigned when a date was parsed, otherwise it keeps
    ''' its last value.
    ''' </summary>
    Dim sCriteria As String

    ''' <summary>
    ''' Whether the last data fetch returned rows; GetReportData sets it either way on each run,
    ''' GetAssessorReportData only ever raises it, and only DoReport reads it.
    ''' </summary>
    Dim bSales As Boolean

    ''' <summary>
    ''' Persists the checked state of the two format radio buttons, which Load registers before
    ''' restoring the saved state.
    ''' </summary>
    Private css As New ControlStateSerialization
    Private _controlHandler As New ControlHandler
    Private _masterListOfControls As New List(Of Handle)
    Private _allFormControls As New List(Of Control)

    ''' <summary>
    ''' Returns one row per sales document for the jurisdiction report, with display columns added
    ''' to the raw query columns; one main query runs, then three more per row, all on a single
    ''' connection closed at the end.
    ''' </summary>
    Public Function GetReportData() As DataTable

        Dim DBCon As New OleDbConnection
        Dim DBCmd As New OleDbCommand
        Dim DBAdapt As New OleDbDataAdapter

        Dim CustInfo As CustomerInfo

        Dim SQL As String = ""

        Dim recs As New DataTable
        Dim drec As DataRow

        Dim DocID As Integer
        Dim Rec As Decimal

        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        Dim ds As New DataSet

        Dim dReportStart As Date
        Dim dReportEnd As Date

        Dim Grantor As String
        Dim Grantee As String
        Dim Lot As String
        Dim Blk As String
        Dim Subdiv As String
        Dim Twp As String
        Dim Rng As String
        Dim Sec As String

        DBCon.ConnectionString = DBConStr
        DBCon.Open()

        ' A missing start falls back to a fixed early date and a missing end to today, so one
        ' typed date gives an open-ended range; btnPreview ensures at least one box parses before
        ' this runs.
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) Then
                dReportStart = DateValue(txtDateStart.Text)
            Else
                dReportStart = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) Then
                dReportEnd = DateValue(txtDateEnd.Text)
            Else
                dReportEnd = Now.Date
            End If
            ' Moves the end to the last second of its day so the <= test in the query takes in
            ' records stamped at any time that day: midnight plus one day minus one second is
            ' 23:59:59 of the same day.
            dReportEnd = DateAdd(DateInterval.Day, 1, dReportEnd)
            dReportEnd = DateAdd(DateInterval.Second, -1, dReportEnd)
            ' Compares date parts only: when both boxes name the same day the end sits at 23:59:59
            ' of the start day, so the caption shows one date rather than a range.
            If DateValue(dReportStart) = DateValue(dReportEnd) Then
                sCriteria = "Date: " & dReportStart.ToShortDateString
            Else
                sCriteria = "Date Range: " & dReportStart.ToShortDateString & " - " & dReportEnd.ToShortDateString
            End If
        End If

        'Compose SQL Query Based on selected filters
        'Documents should only be included as sales if they have an instrument that is marked as a sales report item, so this becaomes a condition in the 'where' clause.
        'We record names for only the first party on each side of the transaction.
        SQL = "SELECT " & _
                    "Jurisdictions.JurisdictionName, " & _
                    "Documents.DocNumber, " & _
                    "Documents.DocID, " & _
                    "Documents.RecordDateTime, " & _
                    "Documents.Consideration, " & _
                    "Grantors.PartyName AS Grantor, " & _
                    "Grantees.PartyName AS Grantee, " & _
                    "Instruments.Name AS Instrument, " & _
                    "Subdivisions.SubdivisionName, " & _
                    "Legals.Lot, " & _
                    "Legals.Block, " & _
                    "Legals1.Twp, " & _
                    "Legals1.Rge, " & _
                    "Legals1.Sec " & _
                    "FROM Documents " & _
                    "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                    "LEFT JOIN Parties AS Grantors ON Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
                    "LEFT JOIN Parties AS Grantees ON Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                    "LEFT JOIN Legals ON Documents.DocID = Legals.DocID AND Legals.Sort = 1 " & _
                    "LEFT JOIN (SELECT Legals.Twp, Legals.Rge, Legals.Sec, Legals.DocID FROM Legals WHERE Legals.Sort = 2) AS Legals1 ON Documents.DocID = Legals1.DocID " & _
                    "LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                    "LEFT JOIN Jurisdictions ON Subdivisions.JurisdictionID = Jurisdictions.JurisdictionID " & _
                    "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                    "WHERE " & _
                    "Documents.RecordDateTime >= <DT>" & dReportStart.ToString & "</DT> AND " & _
                    "Documents.RecordDateTime <= <DT> " & dReportEnd.ToString & "</DT> AND " & _
                    "Instruments.SalesReport = <TRUE /> " & _
                    "ORDER BY " & _
                    "Jurisdictions.JurisdictionName, " & _
                    "Subdivisions.SubdivisionName"

        ' Only the primary DocInstruments row is joined; the first legal (Sort = 1) supplies lot,
        ' block and subdivision, township, range and section come from the second legal via the
        ' Legals1 subquery, and jurisdiction is reached through the subdivision. Every query
        ' holding the <TRUE /> or <DT> markers goes through SQLCompat before it runs.
        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(SQL)
        Debug.WriteLine(SQLCompat(SQL))
        DBAdapt.SelectCommand = DBCmd
        DBAdapt.Fill(recs)

        ' This flag is set from the row count on every run, so a reused form starts fresh.
        If recs.Rows.Count > 0 Then
            bSales = True
        Else
            bSales = False
        End If

        ' Yields to the message loop so the waiting form can repaint between the main query and
        ' the per-row loop.
        Application.DoEvents()

        ' Columns added by name only are string columns that start empty on every row; the loop
        ' below fills all six.
        recs.Columns.Add("GrantorX")
        recs.Columns.Add("GranteeX")
        recs.Columns.Add("SubdivX")
        recs.Columns.Add("LotSec")
        recs.Columns.Add("BlkTown")
        recs.Columns.Add("Range")

        For Each drec In recs.Rows

            ' Concatenating with an empty string turns a DBNull field into empty text, so a null
            ' DocID becomes 0 through Val.
            DocID = CInt(Val(drec("DocID") & ""))
            Grantor = drec("Grantor") & ""
            Grantee = drec("Grantee") & ""
            Subdiv = drec("SubdivisionName") & ""
            Lot = drec("Lot") & ""
            Blk = drec("Block") & ""
            Twp = drec("Twp") & ""
            Rng = drec("Rge") & ""
            Sec = drec("Sec") & ""

            'First check for multiple grantors, grantees, legals and utility accounts
            dt2 = New DataTable
            ' Each check fills a new DataTable so rows and counts from the previous document do
            ' not carry over; only the count is used, to mark the first grantor with four spaces
            ' and an asterisk when later grantors exist. These queries hold no markers and are set
            ' without SQLCompat.
            SQL = "SELECT * FROM Parties WHERE DocID = " & DocID & " AND PartyType = 1 AND SortOrder > 1"
            DBCmd.CommandText = SQL
            DBAdapt.SelectCommand = DBCmd
            DBAdapt.Fill(dt2)

            If dt2.Rows.Count > 0 Then
                drec("GrantorX") = Grantor & "    *"
            Else
                drec("GrantorX") = Grantor
            End If

            dt3 = New DataTable
            ' Same test for grantees (PartyType 2): a document with a second grantee shows its
            ' first grantee followed by the asterisk marker.
            SQL = "SELECT * FROM Parties WHERE DocID = " & DocID & " AND PartyType = 2 AND SortOrder > 1"
            DBCmd.CommandText = SQL
            DBAdapt.SelectCommand = DBCmd
            DBAdapt.Fill(dt3)

            If dt3.Rows.Count > 0 Then
                drec("GranteeX") = Grantee & "    *"
            Else
                drec("GranteeX") = Grantee
            End If

            dt4 = New DataTable
            ' Legals beyond the first flag the subdivision with three spaces and an asterisk.
            SQL = "SELECT * FROM Legals WHERE DocID = " & DocID & " AND Sort > 1"
            DBCmd.CommandText = SQL
            DBAdapt.SelectCommand = DBCmd
            DBAdapt.Fill(dt4)

            If dt4.Rows.Count > 0 Then
                drec("SubdivX") = Subdiv & "   *"
            Else
                drec("SubdivX") = Subdiv
            End If

            ' The three shared columns show either a section/township/range description or a
            ' lot/block one: if any of Twp, Rng or Sec is non-empty they take Sec, Twp and Rng, so
            ' Twp "12" with empty Rng and Sec gives LotSec "", BlkTown "12", Range "".
            If ((Twp & "") <> "") Or ((Rng & "") <> "") Or ((Sec & "") <> "") Then
                ' Set Lot/Sec to Sec
                drec("LotSec") = Sec
                ' Set Blk/Twn to Twn
                drec("BlkTown") = Twp
                ' Set Rng to Rng
                drec("Range") = Rng
            Else
                ' Reached only when Twp, Rng and Sec are all empty, so Range is always empty here;
                ' Lot "5" and Block "3" give LotSec "5" and BlkTown "3".
                drec("LotSec") = Lot
                drec("BlkTown") = Blk
                drec("Range") = Rng
            End If
        Next

        DBCmd.Dispose()
        DBCon.Close()
        DBCon.Dispose()

        Return recs

    End Function

    ''' <summary>
    ''' Builds the land transfers DataSet for the DocIDs in col: a Documents table with display
    ''' columns, plus Grantors, Grantees and Legals child tables linked to it by DocID relations.
    ''' col must hold at least one ID, since an empty list would put "IN ()" into the SQL;
    ''' DoAssessorReport checks the count before calling.
    ''' </summary>
    Public Function GetAssessorReportData(ByVal col As Collection) As DataSet

        Dim DBCon As New OleDbConnection
        Dim DBCmd As New OleDbCommand
        Dim DBAdapt As New OleDbDataAdapter

        Dim CustInfo As CustomerInfo

        Dim recs As New DataTable
        Dim drec As DataRow

        Dim DocID As Integer
        Dim PartyID As Integer
        Dim RecDate As Date
        Dim Rec As Decimal

        Dim ds As DataSet
        Dim dt1 As DataTable
        Dim dt2 As DataTable
        Dim dt3 As DataTable
        Dim dt4 As DataTable

        Dim Grantor As String
        Dim Grantee As String
        Dim Lot As String
        Dim Blk As String
        Dim Subdiv As String
        Dim Twp As String
        Dim Rng As String
        Dim Sec As String
        Dim Inst As String
        Dim Page As String
        Dim BP As String
        Dim Criteria As String = ""
        Dim DocList As String = ""

        Dim na As String
        Dim cn As String
        Dim al As String
        Dim ex As String = ""
        Dim test As String
        Dim addrs As String
        Dim bg As String = ""

        dt1 = New DataTable
        dt2 = New DataTable
        dt3 = New DataTable
        dt4 = New DataTable
        ds = New DataSet

        DBCon.ConnectionString = DBConStr
        DBCon.Open()

        'Compose SQL Query Based on selected filters


        For Each obj As Object In col
            ' Each ID is written into the SQL as text, so IDs 4, 9 and 17 join as "4, 9, 17", and
            ' the same list is reused by every child query below.
            bg = CStr(obj)
            If DocList = "" Then
                DocList = bg
            Else
                DocList = DocList & ", " & bg
            End If
        Next

        Criteria = "Documents.DocID IN (" & DocList & ")"

        ' Unlike the sales query, lot, block, township, range and section all come from the first
        ' legal. Book and Page are text, so they are left-padded with zeros to fixed widths to
        ' sort numerically: book "9" becomes 29 zeros then "9" and book "12" 28 zeros then "12",
        ' putting 9 before 12 where plain text order would not.
        ex = "SELECT " & _
                "Documents.DocNumber, " & _
                "Documents.DocID, " & _
                "Documents.Consideration, " & _
                "Grantors.PartyName AS Grantor, " & _
                "Grantees.PartyName AS Grantee, " & _
                "Grantees.PartyID AS GranteeID, " & _
                "Legals.Lot, " & _
                "Legals.Block, " & _
                "Legals.Twp, " & _
                "Legals.Rge, " & _
                "Legals.Sec, " & _
                "Legals.Legal, " & _
                "Legals.Notes, " & _
                "Subdivisions.SubdivisionName, " & _
                "DocInstruments.Book, " & _
                "DocInstruments.Page, " & _
                "RIGHT('000000000000000000000000000000' + DocInstruments.Book, 30) AS BookOrder, " & _
                "RIGHT('0000000000' + DocInstruments.Page, 10) AS PageOrder " & _
                "FROM Documents " & _
                "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Parties AS Grantors ON Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
                "LEFT JOIN Parties AS Grantees ON Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                "LEFT JOIN Legals ON Documents.DocID = Legals.DocID AND Legals.Sort = 1 " & _
                "LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE " & Criteria & " ORDER BY BookOrder, PageOrder"

        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(ex)
        Debug.WriteLine(SQLCompat(ex))
        DBAdapt.SelectCommand = DBCmd
        DBAdapt.Fill(recs)

        ' Only raises bSales; DoAssessorReport gates on the ID count instead of this flag.
        If recs.Rows.Count > 0 Then
            bSales = True
        End If

        Application.DoEvents()

        recs.Columns.Add("GrantorX")
        recs.Columns.Add("GranteeX")
        recs.Columns.Add("SubdivX")
        recs.Columns.Add("LotSec")
        recs.Columns.Add("BlkTown")
        recs.Columns.Add("Range")
        recs.Columns.Add("BookPage")
        recs.Columns.Add("FullGrantee")

        For Each drec In recs.Rows

            DocID = CInt(Val(drec("DocID") & ""))
            Grantor = drec("Grantor") & ""
            Grantee = drec("Grantee") & ""
            PartyID = CInt(Val(drec("GranteeID") & ""))
            Subdiv = drec("SubdivisionName") & ""
            Lot = drec("Lot") & ""
            Blk = drec("Block") & ""
            Twp = drec("Twp") & ""
            Rng = drec("Rge") & ""
            Sec = drec("Sec") & ""
            Inst = drec("Book") & ""
            Page = drec("Page") & ""

            ' Book-page text is built when either part is present: Book "12" and Page "34" give
            ' "12-34", and Book "12" with no page gives "12-".
            If Inst & Page <> "" Then
                BP = drec("Book") & "-" & drec("Page") & ""
            Else
                BP = ""
            End If

            drec("BookPage") = BP


            'Get Addresses for first grantee
            dt2 = New DataTable
            ' A document with no first grantee gives PartyID 0 from Val, so this looks up party 0.
            ex = "SELECT * FROM PartyAddresses WHERE PartyID = " & PartyID
            DBCmd.CommandText = ex
            DBAdapt.SelectCommand = DBCmd
            DBAdapt.Fill(dt2)

            If dt2.Rows.Count > 0 Then
                ' Each address row overwrites the five variables, so with several addresses the
                ' last row read is used; with no rows the Else clears them so the previous
                ' document's values do not leak in.
                For Each drec1 As DataRow In dt2.Rows
                    If drec1("Address1") IsNot System.Convert.DBNull Then
                        addrs = drec1("Address1") & ""
                    Else
                        addrs = ""
                    End If

                    If drec1("Address2") IsNot System.Convert.DBNull Then
                        na = drec1("Address2") & ""
                    Else
                        na = ""
                    End If

                    If drec1("City") IsNot System.Convert.DBNull Then
                        cn = drec1("City") & ""
                    Else
                        cn = ""
                    End If

                    If drec1("State") IsNot System.Convert.DBNull Then
                        al = drec1("State") & ""
                    Else
                        al = ""
                    End If

                    If drec1("Zip") IsNot System.Convert.DBNull Then
                        test = drec1("Zip") & ""
                    Else
                        test = ""
                    End If
                Next

            Else
                addrs = ""
                na = ""
                cn = ""
                al = ""
                test = ""
            End If


            ' FullGrantee combines the first grantee's name and address through FormatAddress.
            CustInfo = New CustomerInfo
            CustInfo.Name = Grantee & ""
            CustInfo.Address1 = addrs & ""
            CustInfo.Address2 = na & ""
            CustInfo.City = cn & ""
            CustInfo.State = al & ""
            CustInfo.Zip = test & ""
            drec("FullGrantee") = FormatAddress(CustInfo)

            dt4 = New DataTable
            ex = "SELECT * FROM Legals WHERE DocID = " & DocID & " AND Sort > 1"
            DBCmd.CommandText = ex
            DBAdapt.SelectCommand = DBCmd
            DBAdapt.Fill(dt4)

            If dt4.Rows.Count > 0 Then
                drec("SubdivX") = Subdiv & "   *"
            Else
                drec("SubdivX") = Subdiv
            End If

            ' Same choice as in GetReportData, except that Twp, Rng and Sec here come from the
            ' first legal rather than the second.
            If ((Twp & "") <> "") Or ((Rng & "") <> "") Or ((Sec & "") <> "") Then
                ' Set Lot/Sec to Sec
                drec("LotSec") = Sec
                ' Set Blk/Twn to Twn
                drec("BlkTown") = Twp
                ' Set Rng to Rng
                drec("Range") = Rng
            Else
                drec("LotSec") = Lot
                drec("BlkTown") = Blk
                drec("Range") = Rng
            End If
        Next

        ' The relations below and DoAssessorReport's DataMember refer to these table names, so
        ' they must match exactly.
        recs.TableName = "Documents"

        ds.Tables.Add(recs)

        recs = New DataTable
        ' Additional grantors only (SortOrder > 1); the first grantor already sits on the
        ' Documents row.
        ex = "SELECT PartyName, Parties.DocID FROM Parties WHERE Parties.DocID in(" & DocList & ") AND Parties.PartyType = 1 and Parties.SortOrder > 1 ORDER BY Parties.SortOrder"
        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(ex)
        DBAdapt.SelectCommand = DBCmd
        DBAdapt.Fill(recs)
        recs.TableName = "Grantors"
        ds.Tables.Add(recs)

        ' Adding a relation with default settings puts a unique constraint on Documents.DocID and
        ' a foreign key on the child, so each document must appear once in Documents and every
        ' child DocID must have a parent row there, or Add throws.
        ds.Relations.Add("AdditionalGrantors", ds.Tables("Documents").Columns("DocID"), ds.Tables("Grantors").Columns("DocID"))

        recs = New DataTable

        ' The left join keeps grantees with no address; a grantee with several addresses appears
        ' once per address.
        ex = "SELECT PartyName, Parties.DocID, Address1, Address2, City, State, Zip FROM Parties LEFT JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID WHERE Parties.DocID IN(" & DocList & ") AND Parties.PartyType = 2 and Parties.SortOrder > 1 ORDER BY Parties.SortOrder"
        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(ex)
        DBAdapt.SelectCommand = DBCmd
        DBAdapt.Fill(recs)
        Application.DoEvents()

        ' PartyInfo holds each additional grantee formatted with its address by FormatAddress.
        recs.Columns.Add("PartyInfo")

        For Each drec In recs.Rows
            CustInfo = New CustomerInfo
            CustInfo.Name = drec("PartyName") & ""
            CustInfo.Address1 = drec("Address1") & ""
            CustInfo.Address2 = drec("Address2") & ""
            CustInfo.City = drec("City") & ""
            CustInfo.State = drec("State") & ""
            CustInfo.Zip = drec("Zip") & ""
            drec("PartyInfo") = FormatAddress(CustInfo)
            Application.DoEvents()
        Next


        recs.TableName = "Grantees"

        ds.Tables.Add(recs)

        ds.Relations.Add("AdditionalGrantees", ds.Tables("Documents").Columns("DocID"), ds.Tables("Grantees").Columns("DocID"))


        ' Includes every legal of each document, the first among them, ordered by Sort; dt3 was
        ' created empty at the start and is filled only here.
        ex = "SELECT Legals.DocID, Legals.Lot, Legals.Block, Legals.Sec, Legals.Twp, Legals.Rge, Legals.Legal, " & _
             "Legals.Notes, Cities.CityName, Subdivisions.SubdivisionName, Legals.Custom1, Legals.Custom2, Legals.Custom3 " & _
             "FROM Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID LEFT JOIN Subdivisions " & _
             "ON Legals.SubdivisionID = Subdivisions.SubdivisionID WHERE Legals.DocID IN(" & DocList & ") ORDER BY Legals.Sort"
        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(ex)
        DBAdapt.SelectCommand = DBCmd
        DBAdapt.Fill(dt3)
        dt3.TableName = "Legals"
        ds.Tables.Add(dt3)

        ' Links Legals to Documents by DocID under the same uniqueness and parent-row rule as the
        ' relations above.
        ds.Relations.Add("SubLegals", ds.Tables("Documents").Columns("DocID"), ds.Tables("Legals").Columns("DocID"))

        DBCmd.Dispose()
        DBCon.Close()
        DBCon.Dispose()

        Return ds

    End Function

    ''' <summary>
    ''' Also writes the "By Date:" caption into sCriteria, which DoAssessorReport reads after this
    ''' call.
    ''' </summary>
    Public Function GetDocList() As Collection

        ' Iterates through the set of documents selected by the criteria provided
        ' by the user, and returns a collection containing document IDs that was
        ' built with those criteria.

        Dim DBCon As New OleDbConnection
        Dim DBCmd As New OleDbCommand
        Dim DBRead As OleDbDataReader

        Dim col As Collection
        Dim nvp As NameValuePair

        Dim RecMin As DateTime
        Dim RecMax As DateTime

        Dim Joins As String = ""
        Dim Where As String = ""
        Dim SQL As String = ""
        Dim Criteria As String = ""

        col = New Collection

        ' RecMax holds the start and RecMin the end. The end is advanced one day and compared with
        ' a strict <, so records from any time on the end day are included, the same coverage
        ' GetReportData gets with its 23:59:59 bound.
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) Then
                RecMax = DateValue(txtDateStart.Text)
            Else
                RecMax = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) Then
                RecMin = DateValue(txtDateEnd.Text)
            Else
                RecMin = Now.Date
            End If
            ' The caption is built before the end is advanced, so it shows the day as typed.
            sCriteria = "By Date: " & RecMax.ToShortDateString & " - " & RecMin.ToShortDateString
            RecMin = DateAdd(DateInterval.Day, 1, RecMin)
            Where = "Documents.RecordDateTime >= <DT>" & RecMax.ToString & "</DT> AND Documents.RecordDateTime < <DT>" & RecMin.ToString & "</DT> "
        End If

        Joins &= "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> "
        Joins &= "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "

        ' Where is non-empty only when a date parsed, which btnPreview ensures before either
        ' report runs; the sales flag condition follows it.
        SQL = "SELECT Documents.DocID FROM Documents " & Joins & "WHERE " & Where & " AND Instruments.SalesReport = <TRUE />"

        Debug.WriteLine(SQLCompat(SQL))

        DBCon.ConnectionString = DBConStr
        DBCon.Open()
        DBCmd.Connection = DBCon
        DBCmd.CommandText = SQLCompat(SQL)
        DBRead = DBCmd.ExecuteReader

        Do While DBRead.Read
            ' Items are added without keys, so Count equals the number of rows read.
            col.Add(DBRead("DocID"), , , )
        Loop

        DBRead.Close()
        DBCmd.Dispose()
        DBCon.Close()
        DBCon.Dispose()

        Return col

    End Function

    ''' <summary>
    ''' Runs the typed text through AutoFormatDate as focus leaves, so the later IsDate checks see
    ''' the result.
    ''' </summary>
    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    ''' <summary>
    ''' The end box gets the same treatment on LostFocus.
    ''' </summary>
    Private Sub txtDateEnd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    ''' <summary>
    ''' Fetches data before testing bSales and reading sCriteria because GetReportData sets both;
    ''' the report runs and a preview parented to this form's owner opens only when rows were found.
    ''' </summary>
    Public Sub DoReport(ByVal Preview As Boolean)

        Dim sr As New rptSales
        Dim srv As New frmPreview(Me)

        sr.DataSource = GetReportData()
        sr.CriteriaString = sCriteria

        If bSales Then
            sr.Run()
            Application.DoEvents()
            srv.arView.Document = sr.Document
            srv.Text = "Sales Report Preview"
            srv.MdiParent = Me.Owner
            srv.Show()
        Else
            MessageBox.Show("There are no records in the selected date range.")
        End If

    End Sub

    ''' <summary>
    ''' A zero count shows the no-records message and keeps GetAssessorReportData from building an
    ''' empty IN list; the report binds to the Documents table, and its caption comes from
    ''' GetDocList.
    ''' </summary>
    Public Sub DoAssessorReport(ByVal Preview As Boolean)

        Dim sr As New rptSalesAssessors
        Dim srv As New frmPreview(Me)
        Dim docNumList As Collection

        docNumList = GetDocList()

        If docNumList.Count > 0 Then
            sr.DataSource = GetAssessorReportData(docNumList)
            sr.DataMember = "Documents"
            sr.CriteriaString = sCriteria
            sr.Run()
            Application.DoEvents()
            srv.arView.Document = sr.Document
            srv.Text = "Land Transfers Report Preview"
            srv.MdiParent = Me.Owner
            srv.Show()
        Else
            MessageBox.Show("There are no records in the selected date range.")
        End If

    End Sub

    ''' <summary>
    ''' Disables the date and format groups and both buttons when Locked is true; DoEvents lets the
    ''' disabled look paint before the long queries begin.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)

        Dim state = Not Locked

        ' Locks and unlocks controls depending on the state specified in Locked
        gbDate.Enabled = state
        gbFormat.Enabled = state
        btnCancel.Enabled = state
        btnPreview.Enabled = state

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Saves the format choice before validation, so it is stored even when the inputs are
    ''' rejected.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Get view string, save it, and set it in our options
        Dim viewState As String = css.GetState()
        SetOption("sales_report_options", viewState)

        ' The start box must hold text and at least one box must hold a date. A blank end falls
        ' back to today.
        If txtDateStart.Text = "" Or (Not IsDate(txtDateStart.Text) And Not IsDate(txtDateEnd.Text)) Then
            MessageBox.Show("Please enter a date range")
            txtDateStart.Focus()
            Exit Sub
        End If

        ' One of the two formats must be chosen: jurisdiction runs DoReport, book/page runs
        ' DoAssessorReport.
        If Not radBookPage.Checked And Not radJurisdiction.Checked Then
            MessageBox.Show("Please select a report format")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' The form stays locked while the report is built; it is then hidden, and the Activated
        ' handler unlocks it when it is shown again.
        SetFormLockState(True)

        If radJurisdiction.Checked Then
            DoReport(True)
        Else
            DoAssessorReport(True)
        End If

        Cursor = Cursors.Default
        Application.DoEvents()

        Hide()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Undoes the lock set by btnPreview whenever the form comes back to the foreground.
    ''' </summary>
    Private Sub frmSalesReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFormLockState(False)
    End Sub

    Private Sub frmSalesReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set up appearance stuff, remembering the state across runs
        css.AddControl(radJurisdiction)
        ' Both radio buttons are registered before SetState so the saved string can be applied to
        ' them; an empty option leaves their designer state.
        css.AddControl(radBookPage)

        Dim viewState As String = GetOption("sales_report_options")

        If viewState <> "" Then
            css.SetState(viewState)
        End If

    End Sub
End Class
End Namespace
