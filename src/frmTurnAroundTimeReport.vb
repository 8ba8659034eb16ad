' Builds a turnaround-time report from a date range and a set of checked departments, in either
' detail or per-date summary form. The preview button locks the form and picks DoSummaryReport or
' DoDetailReport. Each of these calls GetDocList for returned documents and GetNonReturnedDocsList
' for unreturned ones, then passes each ID list to a data builder that queries the documents and
' computes TotalDays with GetWorkingDays. The pages of the unreturned-document report are appended
' to the main report, which is then shown in a preview form. The form-level fields sCriteria,
' iTotalDocs, iTotalDays and colDepartments carry state between these steps, so the order of calls
' matters.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Namespace BrateNo
Public Class frmTurnAroundTimeReport
    ''' <summary>
    ''' Maps each department name, used as the Collection key, to its DeptID. LoadDepartments fills
    ''' it, and the list builders look up checked list text in it to get IDs.
    ''' </summary>
    Dim colDepartments As New Collection
    ''' <summary>
    ''' Text describing the active filters, which is handed to every report. GetDocList and
    ''' GetNonReturnedDocsList each rebuild it from scratch, so it holds the same text after either
    ''' call.
    ''' </summary>
    Dim sCriteria As String
    ''' <summary>
    ''' Document count for the summary report. GroupRecDates and GroupSubRecDates overwrite it with
    ''' their input row count, so its value depends on which of them ran last.
    ''' </summary>
    Dim iTotalDocs As Integer
    ''' <summary>
    ''' Sum of TotalDays across the summary rows. GetSummaryData resets it to zero and then
    ''' accumulates it.
    ''' </summary>
    Dim iTotalDays As Integer
    ''' <summary>
    ''' Set only once a preview window has been shown. btnPreview_Click uses it to decide between
    ''' hiding the form and unlocking it.
    ''' </summary>
    Dim bPreviewShown As Boolean

    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        ' The text is passed through AutoFormatDate when focus leaves the box. The list builders
        ' later test the resulting text with IsDate.
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub txtDateEnd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        ' The end box hooks LostFocus rather than Leave, but it applies the same AutoFormatDate
        ' step as the start box.
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    ''' <summary>
    ''' Clears and refills the checked list and colDepartments together in DeptName order, so each
    ''' list entry's text can find its ID. A repeated DeptName would make Collection.Add raise on
    ''' the duplicate key, and the Finally block would still close the reader and connection.
    ''' </summary>
    Sub LoadDepartments()
        Dim conBrateno As New OleDbConnection
        Dim cmdBrateno As New OleDbCommand
        Dim sSQL As String
        Dim rdrBrateno As OleDbDataReader = Nothing
        Dim sName As String
        Dim iDeptId As Integer

        conBrateno.ConnectionString = DBConStr
        ' Open sits outside the Try, so if the connection fails to open, the Finally block does
        ' not run and there is nothing to close.
        conBrateno.Open()
        Try

        clbDepartments.Items.Clear()
        colDepartments.Clear()

        sSQL = "SELECT * FROM Departments ORDER BY DeptName"
        cmdBrateno.Connection = conBrateno
        cmdBrateno.CommandText = sSQL
        rdrBrateno = cmdBrateno.ExecuteReader
        Do While rdrBrateno.Read = True
            ' Appending "" turns a DBNull name into an empty string instead of raising.
            sName = rdrBrateno.Item("DeptName") & ""
            ' Val returns 0 for empty or non-numeric text, so a missing DeptID is stored as 0.
            iDeptId = Val(rdrBrateno.Item("DeptID") & "")
            colDepartments.Add(iDeptId, sName)
            clbDepartments.Items.Add(sName, CheckState.Unchecked)
        Loop
        Finally
        If rdrBrateno IsNot Nothing Then rdrBrateno.Close()

        cmdBrateno.Dispose()

        conBrateno.Close()
        conBrateno.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the DocIDs of returned documents (DateReturned not null) that match the date range
    ''' and checked departments, and rebuilds sCriteria along the way.
    ''' </summary>
    Function GetDocList() As Collection
        Dim conBrateno As New OleDbConnection
        Dim cmdBrateno As New OleDbCommand
        Dim rdrBrateno As OleDbDataReader = Nothing
        Dim dtStartDate, dtEndDate As Date
        Dim sSQL As String = ""
        Dim sDepts As String = ""
        Dim sLocSQL As String = ""
        Dim colDocs As New Collection
        Dim I As CheckedListBoxItem

        sCriteria = ""
        ' A date filter applies when either box parses. A missing start falls back to 1/1/1700 and
        ' a missing end falls back to today.
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) = True Then
                dtStartDate = DateValue(txtDateStart.Text)
            Else
                dtStartDate = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) = True Then
                dtEndDate = DateValue(txtDateEnd.Text)
            Else
                dtEndDate = Now.Date
            End If

            ' The criteria text shows the end date the user typed, before it is moved forward one
            ' day below.
            sCriteria = "Date Range: " & dtStartDate.ToShortDateString & " - " & _
                        dtEndDate.ToShortDateString
            'Datefiltering
            dtEndDate = DateAdd(DateInterval.Day, 1, dtEndDate)
            ' Because the end bound is pushed forward one day and compared with <, records made at
            ' any time on the end day are included: an end of 3/10 becomes RecordDateTime < 3/11
            ' 00:00. The date text sits inside <DT> tags, and the whole statement goes through
            ' SQLCompat before it runs.
            sSQL = "Documents.RecordDateTime >= <DT>" & dtStartDate.ToString & _
                      "</DT> AND Documents.RecordDateTime < <DT>" & dtEndDate.ToString & "</DT> "
        End If
        ' With no date filter, "1 = 1" keeps the WHERE clause valid so later " AND ..." fragments
        ' can still be appended.
        If sSQL = "" Then sSQL = "1 = 1"

        ' When no dates were given, sCriteria is still empty here, so the text starts with ";
        ' Departments: ".
        If clbDepartments.CheckedItems.Count > 0 Then
            sCriteria &= "; Departments: "
        End If

        ' Each checked item's text is looked up in colDepartments for its ID, and the conditions
        ' are joined with OR. Checking A (ID 3) and B (ID 7) gives "Documents.DepartmentID = 3 OR
        ' Documents.DepartmentID = 7" and adds "A, B" to the criteria.
        For Each I In clbDepartments.CheckedItems
            If sDepts <> "" Then
                sDepts &= " OR "
                sCriteria &= ", "
            End If
            sCriteria &= I.Value
            sDepts &= "Documents.DepartmentID = " & colDepartments(I.Value)
        Next
        If sDepts <> "" Then
            ' The parentheses keep the OR group from binding loosely against the date conditions
            ' joined with AND.
            sSQL &= " AND (" & sDepts & ")"
        End If
        sLocSQL = "SELECT Documents.DocID FROM Documents WHERE " & sSQL & " AND Documents.DateReturned IS NOT NULL"

        Debug.WriteLine(SQLCompat(sLocSQL))

        conBrateno.ConnectionString = DBConStr
        conBrateno.Open()
        Try

        cmdBrateno.Connection = conBrateno
        cmdBrateno.CommandText = SQLCompat(sLocSQL)
        rdrBrateno = cmdBrateno.ExecuteReader

        Do While rdrBrateno.Read = True
            ' IDs are added without keys, in reader order, and later joined into an IN list.
            colDocs.Add(rdrBrateno.Item("DocID"))
        Loop

        Finally
        If rdrBrateno IsNot Nothing Then rdrBrateno.Close()
        cmdBrateno.Dispose()

        conBrateno.Close()
        conBrateno.Dispose()
        End Try

        Return colDocs
    End Function

    ''' <summary>
    ''' Builds the same filter and sCriteria as GetDocList, but keeps only documents whose
    ''' DateReturned IS NULL.
    ''' </summary>
    Function GetNonReturnedDocsList() As Collection
        Dim conBrateno As New OleDbConnection
        Dim cmdBrateno As New OleDbCommand
        Dim rdrBrateno As OleDbDataReader = Nothing
        Dim dtStartDate, dtEndDate As Date
        Dim sSQL As String = ""
        Dim sDepts As String = ""
        Dim sLocSQL As String = ""
        Dim colDocs As New Collection
        Dim I As CheckedListBoxItem

        sCriteria = ""
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) = True Then
                dtStartDate = DateValue(txtDateStart.Text)
            Else
                dtStartDate = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) = True Then
                dtEndDate = DateValue(txtDateEnd.Text)
            Else
                dtEndDate = Now.Date
            End If

            sCriteria = "Date Range: " & dtStartDate.ToShortDateString & " - " & _
                        dtEndDate.ToShortDateString
            'Datefiltering
            dtEndDate = DateAdd(DateInterval.Day, 1, dtEndDate)
            sSQL = "Documents.RecordDateTime >= <DT>" & dtStartDate.ToString & _
                      "</DT> AND Documents.RecordDateTime < <DT>" & dtEndDate.ToString & "</DT> "
        End If
        If sSQL = "" Then sSQL = "1 = 1"

        If clbDepartments.CheckedItems.Count > 0 Then
            sCriteria &= "; Departments: "
        End If

        For Each I In clbDepartments.CheckedItems
            If sDepts <> "" Then
                sDepts &= " OR "
                sCriteria &= ", "
            End If
            sCriteria &= I.Value
            sDepts &= "Documents.DepartmentID = " & colDepartments(I.Value)
        Next
        If sDepts <> "" Then
            sSQL &= " AND (" & sDepts & ")"
        End If
        sLocSQL = "SELECT Documents.DocID FROM Documents WHERE " & sSQL & " AND Documents.DateReturned IS NULL"

        Debug.WriteLine(SQLCompat(sLocSQL))

        conBrateno.ConnectionString = DBConStr
        conBrateno.Open()
        Try

        cmdBrateno.Connection = conBrateno
        cmdBrateno.CommandText = SQLCompat(sLocSQL)
        rdrBrateno = cmdBrateno.ExecuteReader

        Do While rdrBrateno.Read = True

            colDocs.Add(rdrBrateno.Item("DocID"))

        Loop

        Finally
        If rdrBrateno IsNot Nothing Then rdrBrateno.Close()
        cmdBrateno.Dispose()

        conBrateno.Close()
        conBrateno.Dispose()
        End Try

        Return colDocs
    End Function


    ''' <summary>
    ''' Loads detail rows for the given DocIDs and adds a TotalDays value per row. The IN list is
    ''' built from col, so callers pass it only when its Count is above zero; an empty col would
    ''' produce "IN ()".
    ''' </summary>
    Function GetReportData(ByVal col As Collection) As DataSet
        Dim conTemp As New OleDbConnection
        Dim cmdTemp As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim tbl As DataTable
        Dim sSQL As String
        Dim sTemp As String
        Dim ds As New DataSet
        Dim row As DataRow
        Dim sConstraint As String
        Dim sSelDocs As String = ""

        tbl = New DataTable

        ' Each collection item is converted to a String by the typed loop variable, then joined
        ' with ", ".
        For Each sTemp In col
            If sSelDocs = "" Then
                sSelDocs = sTemp
            Else
                sSelDocs &= ", " & sTemp
            End If
        Next
        sConstraint = "Documents.DocID IN (" & sSelDocs & ")"

        ' The LEFT JOINs keep documents that have no primary instrument, in which case Instrument
        ' is null. Putting the IsPrimary test in the ON clause, rather than in WHERE, is what
        ' preserves those rows.
        sSQL = "SELECT Documents.DocNumber, Documents.RecordDateTime" & _
                ", Documents.DocumentDate, Documents.DocID" & _
                ", Documents.DateReturned, Documents.ReturnTo" & _
                ", Documents.Pages, Instruments.Name AS Instrument" & _
                " FROM Documents" & _
                " LEFT JOIN DocInstruments" & _
                " ON Documents.DocID = DocInstruments.DocID" & _
                " AND DocInstruments.IsPrimary = <TRUE />" & _
                " LEFT JOIN Instruments" & _
                " ON DocInstruments.InstrumentID = Instruments.InstrumentID" & _
                " WHERE " & sConstraint & " ORDER BY DocNumber"
        conTemp.ConnectionString = DBConStr
        conTemp.Open()
        Try
        cmdTemp.Connection = conTemp
        cmdTemp.CommandText = SQLCompat(sSQL)

        Debug.WriteLine(SQLCompat(sSQL))

        da.SelectCommand = cmdTemp
        da.Fill(tbl)
        Application.DoEvents()
        ' TotalDays is added after Fill as an untyped column, so it stores the working-day counts
        ' as text.
        tbl.Columns.Add("TotalDays")

        For Each row In tbl.Rows
            ' DateValue drops the time part of both dates. DateReturned is present here because
            ' GetDocList kept only returned documents.
            row("TotalDays") = GetWorkingDays(DateValue(row("RecordDateTime")), DateValue(row("DateReturned")))
        Next

        ' The table is named "Documents" to match the DataMember that the reports are given.
        tbl.TableName = "Documents"
        ds.Tables.Add(tbl)

        Finally
        da.Dispose()
        cmdTemp.Dispose()
        conTemp.Close()
        conTemp.Dispose()
        End Try

        Return ds
    End Function
    ''' <summary>
    ''' Runs the same detail query for unreturned documents. It adds an empty TotalDays column
    ''' because these rows have no DateReturned to measure against.
    ''' </summary>
    Function GetReportSubData(ByVal col As Collection) As DataSet
        Dim conTemp As New OleDbConnection
        Dim cmdTemp As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim tbl As DataTable
        Dim sSQL As String
        Dim sTemp As String
        Dim ds As New DataSet
        Dim sConstraint As String
        Dim sSelDocs As String = ""

        tbl = New DataTable

        For Each sTemp In col
            If sSelDocs = "" Then
                sSelDocs = sTemp
            Else
                sSelDocs &= ", " & sTemp
            End If
        Next
        sConstraint = "Documents.DocID IN (" & sSelDocs & ")"

        sSQL = "SELECT Documents.DocNumber, Documents.RecordDateTime" & _
                ", Documents.DocumentDate, Documents.DocID" & _
                ", Documents.DateReturned, Documents.ReturnTo" & _
                ", Documents.Pages, Instruments.Name AS Instrument" & _
                " FROM Documents" & _
                " LEFT JOIN DocInstruments" & _
                " ON Documents.DocID = DocInstruments.DocID" & _
                " AND DocInstruments.IsPrimary = <TRUE />" & _
                " LEFT JOIN Instruments" & _
                " ON DocInstruments.InstrumentID = Instruments.InstrumentID" & _
                " WHERE " & sConstraint & " ORDER BY DocNumber"
        conTemp.ConnectionString = DBConStr
        conTemp.Open()
        Try
        cmdTemp.Connection = conTemp
        cmdTemp.CommandText = SQLCompat(sSQL)

        Debug.WriteLine(SQLCompat(sSQL))

        da.SelectCommand = cmdTemp
        da.Fill(tbl)
        Application.DoEvents()
        tbl.Columns.Add("TotalDays")

        tbl.TableName = "Documents"
        ds.Tables.Add(tbl)

        Finally
        da.Dispose()
        cmdTemp.Dispose()
        conTemp.Close()
        conTemp.Dispose()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Fetches record and return dates for returned documents, labels each row with its month,
    ''' computes its TotalDays, accumulates iTotalDays, then collapses the rows with GroupRecDates.
    ''' The ORDER BY on RecordDateTime is what lets the grouping treat consecutive equal dates as
    ''' one group.
    ''' </summary>
    Function GetSummaryData(ByVal col As Collection) As DataSet
        Dim conTemp As New OleDbConnection
        Dim cmdTemp As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim tbl As DataTable
        Dim sSQL As String
        Dim sTemp As String
        Dim ds As New DataSet
        Dim row As DataRow
        Dim str As String
        Dim sConstraint As String
        Dim sSelDocs As String = ""
        Dim dtDateStart As Date
        Dim dtDateEnd As Date
        Dim dTotalDays As Integer

        tbl = New DataTable

        For Each sTemp In col
            If sSelDocs = "" Then
                sSelDocs = sTemp
            Else
                sSelDocs &= ", " & sTemp
            End If
        Next
        sConstraint = "Documents.DocID IN (" & sSelDocs & ")"

        sSQL = "SELECT Documents.RecordDateTime, Documents.DateReturned" & _
                " FROM Documents" & _
                " WHERE " & sConstraint & " ORDER BY RecordDateTime, DateReturned"
        conTemp.ConnectionString = DBConStr
        conTemp.Open()
        Try
        cmdTemp.Connection = conTemp
        cmdTemp.CommandText = SQLCompat(sSQL)

        Debug.WriteLine(SQLCompat(sSQL))

        da.SelectCommand = cmdTemp
        da.Fill(tbl)
        Application.DoEvents()
        tbl.Columns.Add("SummaryMonth")
        tbl.Columns.Add("TotalDays")

        ' Only iTotalDays is reset here. The increments to iTotalDocs in the loop are replaced
        ' when GroupRecDates sets it to the row count.
        iTotalDays = 0
        For Each row In tbl.Rows
            dtDateStart = DateValue(row("RecordDateTime"))
            dtDateEnd = DateValue(row("DateReturned"))
            ' "MMMM yyyy" yields the full month name and the four-digit year as the row's label.
            str = Format(dtDateStart, "MMMM yyyy").ToString
            row("SummaryMonth") = str
            ' The record date is written back without its time part, so GroupRecDates compares
            ' whole days.
            row("RecordDateTime") = dtDateStart
            dTotalDays = GetWorkingDays(dtDateStart, dtDateEnd)
            row("TotalDays") = dTotalDays
            iTotalDocs = iTotalDocs + 1
            iTotalDays = iTotalDays + dTotalDays
        Next

        tbl = GroupRecDates(tbl)

        tbl.TableName = "Documents"
        ds.Tables.Add(tbl)

        Finally
        da.Dispose()
        cmdTemp.Dispose()
        conTemp.Close()
        conTemp.Dispose()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Counts unreturned documents per record date: each row gets a month label and a date-only
    ''' RecordDateTime, and GroupSubRecDates then collapses them.
    ''' </summary>
    Function GetSummarySubData(ByVal col As Collection) As DataSet
        Dim conTemp As New OleDbConnection
        Dim cmdTemp As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim tbl As DataTable
        Dim sSQL As String
        Dim sTemp As String
        Dim ds As New DataSet
        Dim row As DataRow
        Dim str As String
        Dim sConstraint As String
        Dim sSelDocs As String = ""
        Dim dtDateStart As Date

        tbl = New DataTable

        For Each sTemp In col
            If sSelDocs = "" Then
                sSelDocs = sTemp
            Else
                sSelDocs &= ", " & sTemp
            End If
        Next
        sConstraint = "Documents.DocID IN (" & sSelDocs & ")"

        sSQL = "SELECT Documents.RecordDateTime" & _
                " FROM Documents" & _
                " WHERE " & sConstraint & " ORDER BY RecordDateTime"
        conTemp.ConnectionString = DBConStr
        conTemp.Open()
        Try
        cmdTemp.Connection = conTemp
        cmdTemp.CommandText = SQLCompat(sSQL)

        Debug.WriteLine(SQLCompat(sSQL))

        da.SelectCommand = cmdTemp
        da.Fill(tbl)
        Application.DoEvents()
        tbl.Columns.Add("SummaryMonth")
        tbl.Columns.Add("TotalDocs")

        For Each row In tbl.Rows
            dtDateStart = DateValue(row("RecordDateTime"))
            str = Format(dtDateStart, "MMMM yyyy").ToString
            row("SummaryMonth") = str
            row("RecordDateTime") = dtDateStart
        Next

        tbl = GroupSubRecDates(tbl)

        tbl.TableName = "Documents"
        ds.Tables.Add(tbl)

        Finally
        da.Dispose()
        cmdTemp.Dispose()
        conTemp.Close()
        conTemp.Dispose()
        End Try

        Return ds
    End Function


    ''' <summary>
    ''' Builds the detail report for returned documents. When unreturned documents exist, their
    ''' report's pages are appended so that the preview shows a single document.
    ''' </summary>
    Sub DoDetailReport(ByVal Preview As Boolean)
        Dim rpt As New rptTurnAroundTime
        Dim rpt1 As New rptSubTurnAroundTime
        Dim prv As New frmPreview(Me)

        Dim col1 As Collection
        Dim col2 As Collection

        Dim iCounter As Integer

        ' Both lists are built before any report. The second call rebuilds sCriteria with the same
        ' text.
        col1 = GetDocList()

        col2 = GetNonReturnedDocsList()


        ' When no returned documents match, only a message is shown, even if unreturned ones
        ' exist.
        If col1.Count > 0 Then
            rpt.DataSource = GetReportData(col1)
            rpt.DataMember = "Documents"
            rpt.CriteriaString = sCriteria
            rpt.DoShading = radShade.Checked

            If col2.Count > 0 Then
                rpt1.DataSource = GetReportSubData(col2)
                rpt1.DataMember = "Documents"
                rpt1.CriteriaString = sCriteria
                rpt1.DoShading = radShade.Checked
                ' Both reports must run before their page collections exist. Each page of rpt1 is
                ' then appended to rpt's document.
                rpt.Run()
                rpt1.Run()

                For iCounter = 0 To rpt1.Document.Pages.Count - 1
                    rpt.Document.Pages.Add(rpt1.Document.Pages(iCounter))

                Next
            Else
                rpt.Run()
            End If

            Application.DoEvents()

            prv.arView.Document = rpt.Document
            prv.Text = "Turn Around Time Report Preview"
            ' The preview becomes an MDI child of this form's owner, so it stays open after this
            ' form hides.
            prv.MdiParent = Me.Owner
            prv.Show()
            bPreviewShown = True

        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as DoDetailReport, using the summary reports and also passing the document and day
    ''' totals.
    ''' </summary>
    Sub DoSummaryReport(ByVal Preview As Boolean)
        Dim rpt As New rptTurnAroundTimeSummary
        Dim rpt1 As New rptSubTurnAroundTimeSummary
        Dim prv As New frmPreview(Me)

        Dim col1 As Collection
        Dim col2 As Collection

        Dim iCounter As Integer

        col1 = GetDocList()

        col2 = GetNonReturnedDocsList()

        If col1.Count > 0 Then
            rpt.DataSource = GetSummaryData(col1)
            rpt.DataMember = "Documents"
            rpt.CriteriaString = sCriteria
            ' These totals are read right after GetSummaryData and before GetSummarySubData, whose
            ' GroupSubRecDates call overwrites iTotalDocs. Reversing the order would pass the
            ' unreturned count instead.
            rpt.iDocCount = iTotalDocs
            rpt.iDays = iTotalDays

            rpt.DoShading = radShade.Checked

            If col2.Count > 0 Then
                rpt1.DataSource = GetSummarySubData(col2)
                rpt1.DataMember = "Documents"
                rpt1.DoShading = radShade.Checked
                rpt1.CriteriaString = sCriteria
                rpt.Run()
                rpt1.Run()


                For iCounter = 0 To rpt1.Document.Pages.Count - 1
                    rpt.Document.Pages.Add(rpt1.Document.Pages(iCounter))

                Next

            Else
                rpt.Run()
            End If

            ' iPages is set after the pages are appended, so it counts the combined document.
            rpt.iPages = rpt.Document.Pages.Count
            Application.DoEvents()

            prv.arView.Document = rpt.Document
            prv.Text = "Turn Around Time Summary Preview"
            prv.MdiParent = Me.Owner
            prv.Show()
            bPreviewShown = True

        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This undoes the lock set in btnPreview_Click, which leaves the form locked when it hides it.
    ''' </summary>
    Private Sub frmTurnAroundTimeReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFormLockState(False)
    End Sub

    Private Sub frmTurnAroundTimeReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The department list must be loaded before a list builder reads a checked item, because
        ' colDepartments is the source of the IDs.
        LoadDepartments()
    End Sub

    ''' <summary>
    ''' Rebuilds the popup's text from the currently checked items, joined with ", ". Because str
    ''' starts as Nothing, the VB comparison with "" is true for the first item.
    ''' </summary>
    Private Sub clbDepartments_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbDepartments.ItemCheck
        Dim str As String
        Dim I As CheckedListBoxItem
        For Each I In clbDepartments.CheckedItems
            If str = "" Then
                str = I.Value
            Else
                str &= ", " & I.Value
            End If
        Next
        popDepartments.Text = str
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()


        ' The flag is cleared before building so that a "No records found" run leaves it False.
        bPreviewShown = False
        SetFormLockState(True)
        ' The subtotal option selects the summary report; otherwise the detail report is built.
        If radSubtotal.Checked = True Then
            DoSummaryReport(True)
        Else
            DoDetailReport(True)
        End If

        Me.Cursor = Cursors.Default
        Application.DoEvents()
        ' After a preview, the form hides while still locked, and the Activated handler unlocks it
        ' when it returns. When nothing was shown, it unlocks here.
        If bPreviewShown Then
            Me.Hide()
        Else
            SetFormLockState(False)
        End If
    End Sub

    ''' <summary>
    ''' Passing True disables the filter groups and both buttons, and False re-enables them.
    ''' DoEvents lets the change repaint before long work starts.
    ''' </summary>
    Sub SetFormLockState(ByVal Locked As Boolean)
        gbDateRange.Enabled = Not Locked
        gbFilter.Enabled = Not Locked
        gbOptions.Enabled = Not Locked
        gbSeparation.Enabled = Not Locked
        btnPreview.Enabled = Not Locked
        btnCancel.Enabled = Not Locked
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Collapses rows sorted by RecordDateTime into one row per calendar day, keeping a running
    ''' average of TotalDays. For three rows on one day with 2, 3 and 5 days, the sums go 2, 5, 10
    ''' over counts 1, 2, 3, so the day's row ends at 10/3, formatted "3.33".
    ''' </summary>
    Public Function GroupRecDates(ByVal tbl As DataTable) As DataTable
        Dim newtbl As DataTable
        Dim dtGroupDate As Date
        Dim row As DataRow
        Dim obj As Object
        Dim start As Boolean = False
        Dim iCountDocs, iCountDays As Integer
        newtbl = New DataTable
        newtbl = tbl.Clone

        ' The document total is the number of input rows, not the number of grouped days.
        iTotalDocs = tbl.Rows.Count

        For Each obj In tbl.Rows
            Dim rwOld As DataRow = CType(obj, DataRow)

            ' dtGroupDate starts at the default Date value, so the first row always starts a new
            ' group.
            If DateValue(rwOld("RecordDateTime")) <> dtGroupDate Then
                If start = True Then
                    ' The finished group is added only when a new date begins, and its counters
                    ' reset to zero before counting the new row.
                    newtbl.Rows.Add(row)
                    iCountDocs = 0
                    iCountDays = 0
                End If

                row = newtbl.NewRow

                start = True
                dtGroupDate = DateValue(rwOld("RecordDateTime"))
                iCountDocs += 1
                iCountDays = iCountDays + Val(rwOld("TotalDays") & "")
                row("SummaryMonth") = rwOld("SummaryMonth")
                row("RecordDateTime") = rwOld("RecordDateTime")
                ' The average is stored as "##.##" text and is rewritten as each later row with
                ' the same date arrives.
                row("TotalDays") = Format(iCountDays / iCountDocs, "##.##")

            Else
                iCountDocs += 1
                iCountDays = iCountDays + Val(rwOld("TotalDays") & "")
                row("totalDays") = Format(iCountDays / iCountDocs, "##.##")
            End If
        Next
        ' The last group is added after the loop. With no input rows, start stays False and an
        ' empty clone is returned.
        If start = True Then
            newtbl.Rows.Add(row)
        End If
        Return (newtbl)
    End Function

    ''' <summary>
    ''' Counts rows per calendar day of RecordDateTime in the sorted input. sGroupDate holds the
    ''' current day as text, and an empty value means no group has started yet.
    ''' </summary>
    Public Function GroupSubRecDates(ByVal tbl As DataTable) As DataTable
        Dim newtbl As DataTable
        Dim row As DataRow
        Dim obj As Object
        Dim iCountDocs As Integer
        Dim sGroupDate As String = ""
        newtbl = New DataTable
        newtbl = tbl.Clone
        iTotalDocs = tbl.Rows.Count
        For Each obj In tbl.Rows
            Dim rwOld As DataRow = CType(obj, DataRow)
            If sGroupDate = "" Then
                row = newtbl.NewRow
                sGroupDate = DateValue(rwOld("RecordDateTime"))
                iCountDocs = 1
                row("SummaryMonth") = rwOld("SummaryMonth")
                row("RecordDateTime") = rwOld("RecordDateTime")
                row("TotalDocs") = iCountDocs
            ElseIf DateValue(rwOld("RecordDateTime")) <> CDate(sGroupDate) Then
                newtbl.Rows.Add(row)
                iCountDocs = 0
                row = newtbl.NewRow

                sGroupDate = DateValue(rwOld("RecordDateTime"))
                ' The counter was reset to 0 just above, so after this increment the new group
                ' starts at 1.
                iCountDocs = iCountDocs + 1
                row("SummaryMonth") = rwOld("SummaryMonth")
                row("RecordDateTime") = rwOld("RecordDateTime")
                row("TotalDocs") = iCountDocs
            Else
                sGroupDate = DateValue(rwOld("RecordDateTime"))
                iCountDocs = iCountDocs + 1
                row("SummaryMonth") = rwOld("SummaryMonth")
                row("RecordDateTime") = rwOld("RecordDateTime")
                row("TotalDocs") = iCountDocs
            End If

        Next
        ' With no input rows, row is still Nothing and Rows.Add raises; the empty Catch lets an
        ' empty table be returned.
        Try
            newtbl.Rows.Add(row)
        Catch ex As Exception

        End Try

        Return (newtbl)
    End Function

End Class
End Namespace
