' Builds a receipt audit report from event log entries, filtered by change date, receipt number
' range and user. Loading the form fills the user list, and each activation unlocks the controls
' and clears the criteria text. Preview locks the form and calls DoReport, which calls
' GetReportData. GetReportData queries the matching events into an EventLogs table, then loads
' their field-level changes into a related EventDetails table, calling GetDocNum for each detail
' row. GetReportData fills the shared fields sCriteria and bData, which DoReport reads only after
' that call returns.
Imports BrateNo.modMain
Imports BrateNo.LegalUtil
Imports System.Data.OleDb
Namespace BrateNo
Public Class frmReceiptAuditReport

    ''' <summary>
    ''' Readable summary of the active filters. It is cleared on activation, appended to by
    ''' GetReportData, and passed to the report as CriteriaString.
    ''' </summary>
    Private sCriteria As String
    ''' <summary>
    ''' True when the last GetReportData run found at least one event row. DoReport decides from it
    ''' whether to show the report.
    ''' </summary>
    Private bData As Boolean

    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        ' GetReportData tests this text with IsDate, so text that still is not a date simply drops
        ' the start bound.
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cboUsers with a blank entry, then one NameValuePair per user in UserName order. Each
    ''' pair shows "UserName [FullName]" and holds the UserID as a string.
    ''' </summary>
    Public Sub LoadUsers()
        Dim oConn As New OleDbConnection
        Dim oCmd As New OleDbCommand
        Dim oReader As OleDbDataReader
        Dim sSql As String

        'Get stuff to fill lists with
        oConn.ConnectionString = modMain.DBConStr
        oConn.Open()

        oCmd.Connection = oConn
        sSql = "SELECT * FROM Users ORDER BY UserName"
        oCmd.CommandText = sSql
        oReader = oCmd.ExecuteReader()
        ' Leaving this blank entry selected keeps cboUsers.Text empty, which GetReportData treats
        ' as no user filter.
        cboUsers.Items.Add("")
        Do While oReader.Read
            cboUsers.Items.Add(New NameValuePair(oReader("UserName") & " [" & oReader("FullName") & "]", oReader("UserID") & ""))
        Loop
        oReader.Close()

        ' These names match the Name and Value properties of the NameValuePair items added above.
        cboUsers.DisplayMember = "Name"
        cboUsers.ValueMember = "Value"
        oConn.Close()
        oConn.Dispose()
    End Sub

    Private Sub frmReceiptAuditReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFormLockState(False)
        ' Cleared on every activation because GetReportData appends to this text. Without the
        ' reset, criteria from an earlier preview would pile up in the next report's heading.
        Me.sCriteria = ""
    End Sub

    Private Sub frmReceiptAuditReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadUsers()
    End Sub

    Public Sub DoReport(ByVal Preview As Boolean)
        Dim rpt As New rptReceiptAuditLog
        Dim vwr As New frmPreview(Me)

        ' GetReportData must run before the next lines because it sets sCriteria and bData.
        rpt.DataSource = GetReportData()
        rpt.DataMember = "EventLogs"
        rpt.CriteriaString = sCriteria
        rpt.DoShading = RadShade.Checked
        If bData = True Then
            rpt.Run()
            System.Windows.Forms.Application.DoEvents()
            vwr.arView.Document = rpt.Document
            vwr.Text = "Receipt Audit Log Preview"
            ' The preview becomes an MDI child of this form's owner, so it stays open after this
            ' form is hidden.
            vwr.MdiParent = Me.Owner
            vwr.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Always returns an EventLogs table. An EventDetails table and the ReceiptEventDetails
    ''' relation are added only when events were found.
    ''' </summary>
    Public Function GetReportData() As DataSet
        Dim oConn As New OleDbConnection
        Dim oCmd As New OleDbCommand
        Dim oAdpt As New OleDbDataAdapter
        Dim oReader As OleDbDataReader
        Dim oReturnSet As New DataSet
        Dim oTable As DataTable
        Dim dStartDate, dEndDate As Date
        Dim oRow As DataRow
        Dim sSql As String
        Dim sNotesFilter As String = ""
        Dim sEntryID As String
        Dim sEntryIDs As String
        Dim sDocNum As String
        Dim sDocString As String


        sEntryID = ""
        sSql = ""
        sEntryIDs = ""

        ' Get entry IDs
        Dim getEntryIDs As New Collection

        'DATE RANGE?
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            ' A date range applies if either box holds a date. A missing start falls back to
            ' 1/1/1700 and a missing end to today.
            If IsDate(txtDateStart.Text) Then
                dStartDate = DateValue(txtDateStart.Text)
            Else
                dStartDate = DateValue("1/1/1700")
            End If

            If IsDate(txtDateEnd.Text) Then
                dEndDate = DateValue(txtDateEnd.Text)
            Else
                dEndDate = Now.Date
            End If

            sCriteria = "By Change Date: " & dStartDate.ToShortDateString & " - " & dEndDate.ToShortDateString

            ' The end date moves forward one day and the filter uses a strict less-than. For
            ' example, an end of 3/5 becomes < 3/6 00:00, so events late on 3/5 are still
            ' included.
            dEndDate = DateAdd(DateInterval.Day, 1, dEndDate)
            sNotesFilter = "AND EventLog.EventDateTime >= <DT>" & dStartDate.ToString & "</DT> AND EventLog.EventDateTime < <DT>" & dEndDate.ToString & "</DT> "
        End If

        'RANGE OF RECEIPT NUMBERS?
        If txtDocStart.Text <> "" Then
            ' Receipt numbers are compared as text, so "10" sorts before "9". With a start of
            ' "100" and a blank end, the range is '100' to '100', matching one receipt. Single
            ' quotes are doubled to keep the SQL literal intact.
            Dim sFromDocnumber As String = txtDocStart.Text
            Dim sToDocnumber As String
            If txtDocEnd.Text <> "" Then
                sToDocnumber = txtDocEnd.Text
            Else
                sToDocnumber = sFromDocnumber
            End If

            If sCriteria = "" Then
                sCriteria = "By Number: " & sFromDocnumber & " - " & sToDocnumber
            Else
                sCriteria &= "; By Number: " & sFromDocnumber & " - " & sToDocnumber
            End If
            sNotesFilter &= "AND Receipts.ReceiptNumber >= '" & sFromDocnumber.Replace("'", "''") & "' AND Receipts.ReceiptNumber <= '" & sToDocnumber.Replace("'", "''") & "' "
        End If

        'SPECIFIC USER?
        If cboUsers.Text <> "" Then
            Dim oValue As NameValuePair
            ' The UserID comes from the selected NameValuePair rather than from the typed text.
            oValue = cboUsers.SelectedItem
            sNotesFilter &= "AND LogUsers.UserID = " & oValue.Value & " "

            If sCriteria = "" Then
                sCriteria = "User: " & oValue.Name
            Else
                sCriteria &= "; User: " & oValue.Name
            End If
        End If

        oTable = New DataTable()

        ' Each filter fragment starts with AND and ends with a space. That lets any combination of
        ' them, including none, sit between the title list and the ItemType condition.
        sSql = "SELECT Receipts.ReceiptNumber, Receipts.ReceiptDateTime, ReceiptUsers.UserName AS RecUser, Receipts.CreateDateTime, Receipts.Memo, EventLog.EntryID, EventLog.EventDateTime, LogUsers.UserName AS LogUser, EventLog.Title, EventLog.Details FROM EventLog INNER JOIN Receipts ON EventLog.ItemID = Receipts.ReceiptID INNER JOIN Users AS ReceiptUsers ON Receipts.UserID = ReceiptUsers.UserID INNER JOIN Users AS LogUsers ON EventLog.UserID = LogUsers.UserID WHERE (EventLog.Title = 'Receipt Voided' OR EventLog.Title = 'Receipt Changed' OR EventLog.Title = 'Receipt Modified' OR EventLog.Title = 'Modified' OR EventLog.Title = 'Item Removed' OR EventLog.Title = 'Item Added' OR EventLog.Title = 'POA Voided') " & sNotesFilter & "AND EventLog.ItemType = 3 ORDER BY EventLog.EventDateTime"

        oConn.ConnectionString = modMain.DBConStr
        oConn.Open()

        oCmd.Connection = oConn
        oCmd.CommandText = SQLCompat(sSql)
        Debug.WriteLine(SQLCompat(sSql))

        oAdpt.SelectCommand = oCmd

        oAdpt.Fill(oTable)

        If oTable.Rows.Count > 0 Then
            bData = True
        Else
            bData = False
        End If

        System.Windows.Forms.Application.DoEvents()

        ' The EntryIDs of the found events are gathered into a comma-separated list for the IN
        ' clause of the details query.
        For Each oRow In oTable.Rows
            getEntryIDs.Add(oRow("EntryID"))
        Next

        oTable.TableName = "EventLogs"
        oReturnSet.Tables.Add(oTable)

        For Each sEntryID In getEntryIDs
            If sEntryIDs = "" Then
                sEntryIDs &= sEntryID
            Else
                sEntryIDs &= ", " & sEntryID
            End If
        Next

        ' The details query runs only when events exist, so the IN list is never empty.
        If bData = True Then

            oTable = New DataTable()
            sSql = "SELECT EventLogReceiptDetails.EntryID, EventLogFields.Name, EventLogFields.Template, EventLogReceiptDetails.OldValue, EventLogReceiptDetails.NewValue, ReceiptItems.DocID, ReceiptItems.Description FROM EventLogReceiptDetails INNER JOIN EventLogFields ON EventLogReceiptDetails.FieldID = EventLogFields.FieldID LEFT JOIN ReceiptItems ON EventLogReceiptDetails.ReceiptItemID = ReceiptItems.ReceiptItemID WHERE EventlogReceiptDetails.EntryID IN(" & sEntryIDs & ")"
            oCmd.Connection = oConn
            oCmd.CommandText = SQLCompat(sSql)
            Debug.WriteLine(SQLCompat(sSql))
            oAdpt.SelectCommand = oCmd

            oAdpt.Fill(oTable)

            ' The Details text is not stored in the database. It is built per row from the field's
            ' Template.
            oTable.Columns.Add("Details")
            Dim sField As String
            Dim sOld As String
            Dim sNew As String
            Dim iDocID As Integer
            Dim sDocDetail As String

            For Each oRow In oTable.Rows
                sField = oRow("Name") & ""
                sOld = oRow("OldValue") & ""
                sNew = oRow("NewValue") & ""
                ' When the LEFT JOIN finds no receipt item, DocID is null and Val gives 0.
                ' GetDocNum still runs and returns an empty string when no document matches.
                iDocID = Val(oRow("DocID") & "")
                sDocNum = GetDocNum(iDocID)
                sDocDetail = oRow("Template") & ""
                ' A suffix is added only for items described as "Document" that have a positive
                ' DocID. For example, Template "[old] to [new]" with old 5, new 7 and DocID 12
                ' gives "5 to 7 for Document " followed by document 12's number.
                If oRow("Description") & "" = "Document" And iDocID > 0 Then
                    sDocString = " for Document " & sDocNum
                Else
                    sDocString = ""
                End If
                sDocDetail = sDocDetail.Replace("[old]", sOld)
                sDocDetail = sDocDetail.Replace("[new]", sNew)
                oRow("Details") = sDocDetail.Replace("[old]", sOld).Replace("[new]", sNew) & sDocString
            Next

            oTable.TableName = "EventDetails"
            oReturnSet.Tables.Add(oTable)

            ' The relation lets the report nest each event's details under it by EntryID. Both
            ' tables must already be in the set, which is why this happens inside the block.
            oReturnSet.Relations.Add("ReceiptEventDetails", oReturnSet.Tables("EventLogs").Columns("EntryID"), oReturnSet.Tables("EventDetails").Columns("EntryID"))
        End If

        ' One connection serves both queries and is closed only here, after all filling is done.
        oCmd.Dispose()
        oConn.Close()
        oConn.Dispose()

        Return oReturnSet
    End Function

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        ' The controls are locked before the report runs so the filters cannot change while the
        ' data is being built.
        SetFormLockState(True)
        DoReport(True)
        Me.Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        ' The form is hidden rather than closed, so its entries remain. The next activation
        ' unlocks them and resets the criteria.
        Me.Hide()
    End Sub
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim bUnLocked As Boolean = Not Locked

        gbDateRange.Enabled = bUnLocked
        gbNumberRange.Enabled = bUnLocked
        gbFilter.Enabled = bUnLocked


        gbRecordSep.Enabled = bUnLocked
        btnPreview.Enabled = bUnLocked
        btnCancel.Enabled = bUnLocked

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens its own connection on every call, and is called once per detail row. If no document
    ''' matches, ExecuteScalar returns Nothing and &amp; "" turns that into an empty string.
    ''' </summary>
    Public Function GetDocNum(ByVal DocID As Integer) As String
        Dim oConn As New OleDbConnection
        Dim oCmd As New OleDbCommand
        Dim sSql As String

        oConn.ConnectionString = modMain.DBConStr
        oConn.Open()

        oCmd.Connection = oConn
        sSql = "SELECT DocNumber FROM Documents WHERE DocID = " & DocID
        oCmd.CommandText = sSql
        GetDocNum = oCmd.ExecuteScalar & ""
        oCmd.Dispose()
        oConn.Dispose()
        oConn.Close()
    End Function

    Private Sub txtDocStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocStart.Leave

    End Sub

    Private Sub txtDocEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocEnd.LostFocus

    End Sub
End Class
End Namespace
