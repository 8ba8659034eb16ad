' Builds and runs the index reports. The user picks a recording-date or document-number range plus
' optional class, book type, instrument group, department and creator filters, and the form turns
' these into SQL. LoadLookups fills the pick lists and the name-to-ID collections when the form
' loads. GetDocs then turns the current selections into a query of matching DocIDs, rebuilding the
' shared sBookFilter and sCriteria fields as it goes. The grantor, grantee and reception data
' methods wrap that query in a larger SELECT, add a Collateral text column row by row, and hand
' the DataSet to a report that opens in a frmPreview window. Because sBookFilter and sCriteria are
' shared, GetDocs must run before any report query reads them.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Namespace BrateNo
''' <summary>
''' The form stays alive after a preview: btnPreview hides it instead of closing it, and the
''' Activated handler unlocks its controls when it is shown again.
''' </summary>
Public Class frmIndexReport
    ''' <summary>
    ''' Maps each book type name, as shown in clbBookTypes, to its BookTypeID; the key is the
    ''' display text, so the filter builders look IDs up by oItem.Value.
    ''' </summary>
    Dim colBookTypes As New Collection
    ''' <summary>
    ''' Maps each class name, as shown in clbClasses, to its ClassID, keyed by the display text.
    ''' </summary>
    Dim colClasses As New Collection
    ''' <summary>
    ''' Maps each instrument group name, as shown in clbInstrumentGroups, to its ID, keyed by the
    ''' display text.
    ''' </summary>
    Dim colInstGroups As New Collection
    ''' <summary>
    ''' Holds the DeptIDs of every department linked to the current user, with no keys; the builders
    ''' join them into the IN list used when no single department is chosen.
    ''' </summary>
    Dim colDeptUser As New Collection

    ''' <summary>
    ''' Quoted, comma-separated list of the checked book type names. The report data methods add it
    ''' as a BookTypes.TypeName IN(...) test, so it matches the screen only right after a builder
    ''' has run.
    ''' </summary>
    Dim sBookFilter As String = ""
    ''' <summary>
    ''' Readable summary of the chosen filters, built alongside the SQL and shown on the report
    ''' through CriteriaString; the grantor and grantee data methods append the sort text after
    ''' GetDocs has rewritten it.
    ''' </summary>
    Dim sCriteria As String

    ''' <summary>
    ''' Switching to or from the reception sort changes which option boxes apply.
    ''' </summary>
    Private Sub radReception_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReception.CheckedChanged
        ReportOptionStatus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Refills clbBookTypes and colBookTypes from the BookTypes table in TypeName order. It runs on
    ''' the caller's open connection and leaves it open; only the reader and command are released
    ''' here.
    ''' </summary>
    Public Sub LoadBookTypes(ByVal con As OleDb.OleDbConnection)
        Dim comDeptUser As New OleDb.OleDbCommand
        Dim drDeptUser As OleDb.OleDbDataReader
        Dim sDeptUserSQL As String
        Dim sName As String
        Dim lID As Integer

        ' List and collection are cleared together so a reload cannot leave names in the list that
        ' have no ID in the collection.
        clbBookTypes.Items.Clear()
        colBookTypes.Clear()
        sDeptUserSQL = "SELECT * FROM BookTypes ORDER BY TypeName"
        comDeptUser.Connection = con
        comDeptUser.CommandText = sDeptUserSQL
        drDeptUser = comDeptUser.ExecuteReader

        Do While drDeptUser.Read
            sName = drDeptUser.Item("TypeName") & ""
            ' Val of the concatenated text turns a null BookTypeID into 0 instead of raising an
            ' error.
            lID = Val(drDeptUser.Item("BookTypeID") & "")
            ' The name is the Collection key, so two book types with the same name (compared
            ' without regard to case) make Add raise an error and end the load.
            colBookTypes.Add(lID, sName)
            clbBookTypes.Items.Add(sName, CheckState.Unchecked)
        Loop

        drDeptUser.Close()
        comDeptUser.Dispose()

    End Sub
    ''' <summary>
    ''' Same pattern as LoadBookTypes for the InstrumentGroups table: Name is both the list text and
    ''' the key, and ID is the stored value.
    ''' </summary>
    Public Sub LoadInstrumentGroups(ByVal con As OleDb.OleDbConnection)
        Dim comGroup As New OleDb.OleDbCommand
        Dim drGroup As OleDb.OleDbDataReader
        Dim sGroupSQL As String
        Dim sName As String
        Dim lID As Integer

        clbInstrumentGroups.Items.Clear()
        colInstGroups.Clear()
        sGroupSQL = "SELECT * FROM InstrumentGroups ORDER BY Name"
        comGroup.Connection = con
        comGroup.CommandText = sGroupSQL
        drGroup = comGroup.ExecuteReader

        Do While drGroup.Read
            sName = drGroup.Item("Name") & ""
            lID = Val(drGroup.Item("ID") & "")
            colInstGroups.Add(lID, sName)
            clbInstrumentGroups.Items.Add(sName, CheckState.Unchecked)
        Loop

        drGroup.Close()
        comGroup.Dispose()

    End Sub
    ''' <summary>
    ''' Same pattern for Classes: ClassName is both the list text and the key into colClasses, and
    ''' ClassID is the stored value.
    ''' </summary>
    Public Sub LoadClasses(ByVal con As OleDb.OleDbConnection)
        Dim comClasses As New OleDb.OleDbCommand
        Dim drClasses As OleDb.OleDbDataReader
        Dim sClassesSQL As String
        Dim sClass As String
        Dim lClassID As Integer

        clbClasses.Items.Clear()
        colClasses.Clear()
        sClassesSQL = "SELECT * FROM Classes ORDER BY ClassName"
        comClasses.Connection = con
        comClasses.CommandText = sClassesSQL
        drClasses = comClasses.ExecuteReader

        Do While drClasses.Read
            sClass = drClasses.Item("ClassName") & ""
            lClassID = Val(drClasses.Item("ClassID") & "")
            colClasses.Add(lClassID, sClass)
            clbClasses.Items.Add(sClass, CheckState.Unchecked)
        Loop

        drClasses.Close()
        comClasses.Dispose()

    End Sub
    ''' <summary>
    ''' Opens one connection for all lookups and reuses one command object, closing each reader
    ''' before the next query runs. The three Load methods receive this connection and must run
    ''' before it is closed.
    ''' </summary>
    Public Sub LoadLookups()
        Dim con As New OleDb.OleDbConnection
        Dim comDeptUser As New OleDb.OleDbCommand
        Dim drDeptUser As OleDb.OleDbDataReader
        Dim sDeptUserSQL As String

        con.ConnectionString = DBConStr
        con.Open()
        comDeptUser.Connection = con

        colDeptUser.Clear()
        ' Only departments linked to the current user through UserDept are offered; the UserID is
        ' concatenated straight into the SQL text.
        sDeptUserSQL = "SELECT Departments.* FROM Departments INNER JOIN UserDept ON Departments.DeptID = UserDept.DeptID WHERE UserDept.UserID = " & CurrentUser.UserID & " ORDER BY DeptName"
        comDeptUser.CommandText = sDeptUserSQL
        drDeptUser = comDeptUser.ExecuteReader
        ' A blank first entry lets the user choose no department; the builders then filter by
        ' every ID in colDeptUser instead of a single one.
        cboDepartments.Items.Add("")
        Do While drDeptUser.Read
            ' The combo shows DeptName and carries DeptID as text in a NameValuePair, while
            ' colDeptUser keeps the raw DeptID for the IN list.
            cboDepartments.Items.Add(New NameValuePair(drDeptUser.Item("DeptName") & "", drDeptUser.Item("DeptID") & ""))
            colDeptUser.Add(drDeptUser.Item("DeptID"))
        Loop
        drDeptUser.Close()

        ' The combo holds mixed item types: the blank entry is a plain String and the rest are
        ' NameValuePair. That is why the builders cast SelectedItem only after checking that Text
        ' is not empty.
        cboDepartments.DisplayMember = "Name"
        cboDepartments.ValueMember = "Value"

        sDeptUserSQL = "SELECT * FROM Users ORDER BY UserName"
        comDeptUser.CommandText = sDeptUserSQL
        drDeptUser = comDeptUser.ExecuteReader
        ' Every user is listed, not only those in the current user's departments. The blank entry
        ' means no creator filter, and each other item reads as UserName [FullName].
        cboUsers.Items.Add("")
        Do While drDeptUser.Read
            cboUsers.Items.Add(New NameValuePair(drDeptUser.Item("UserName") & " [" & drDeptUser.Item("FullName") & "]", drDeptUser.Item("UserID") & ""))
        Loop
        drDeptUser.Close()

        cboUsers.DisplayMember = "Name"
        cboUsers.ValueMember = "Value"


        ' Classes, book types and instrument groups load on the same open connection before it is
        ' closed below.
        LoadClasses(con)
        LoadBookTypes(con)
        LoadInstrumentGroups(con)

        con.Close()
        con.Dispose()
    End Sub

    ''' <summary>
    ''' Enables the option boxes for the chosen sort. Page breaks are offered only for the grantor
    ''' and grantee name sorts. Choosing reception also unchecks chkPageBrk, which through
    ''' chkPageBrk_CheckedChanged disables chkDuplex. When only an initial-letter sort is checked,
    ''' no branch runs and the current states stay as they are.
    ''' </summary>
    Public Sub ReportOptionStatus()
        If radGrantorSort.Checked = True Then
            chkPageBrk.Enabled = True
            chkExcludeLegal.Enabled = True
            chkCollateral.Enabled = True
        ElseIf radGranteeSort.Checked = True Then
            chkPageBrk.Enabled = True
            chkExcludeLegal.Enabled = True
            chkCollateral.Enabled = True
        ElseIf radReception.Checked = True Then
            ' The check is cleared before disabling because SetFormLockedState and
            ' chkPageBrk_CheckedChanged read chkPageBrk.Checked to decide whether chkDuplex is
            ' enabled.
            chkPageBrk.Checked = False
            chkPageBrk.Enabled = False

            chkExcludeLegal.Enabled = True
            chkCollateral.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each wired sort radio re-runs ReportOptionStatus on every change, both when it becomes
    ''' checked and when it becomes unchecked.
    ''' </summary>
    Private Sub radGrantorSort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGrantorSort.CheckedChanged
        ReportOptionStatus()
    End Sub

    Private Sub radGranteeSort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGranteeSort.CheckedChanged
        ReportOptionStatus()
    End Sub

    Private Sub radGrantorRN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportOptionStatus()
    End Sub

    Private Sub radGranteeRN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportOptionStatus()
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub


    ''' <summary>
    ''' Rebuilds the popup's text from scratch as a comma list of every checked class, such as "A,
    ''' B". sText starts as Nothing, which VB compares equal to "", so the first item gets no
    ''' leading comma.
    ''' </summary>
    Private Sub clbClasses_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbClasses.ItemCheck
        Dim oItem As CheckedListBoxItem
        Dim sText As String
        For Each oItem In clbClasses.CheckedItems
            If sText = "" Then
                sText = oItem.Value
            Else
                sText = sText & ", " & oItem.Value
            End If
        Next
        popClasses.Text = sText
    End Sub
    ''' <summary>
    ''' Same rebuild for the book type popup text.
    ''' </summary>
    Private Sub clbBookTypes_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbBookTypes.ItemCheck
        Dim oItem As CheckedListBoxItem
        Dim sText As String
        For Each oItem In clbBookTypes.CheckedItems
            If sText = "" Then
                sText = oItem.Value
            Else
                sText = sText & ", " & oItem.Value
            End If
        Next
        popBookTypes.Text = sText
    End Sub
    ''' <summary>
    ''' Returns the SQL of a query selecting the DocIDs that match every current filter, passed
    ''' through SQLCompat. It returns "" when neither a valid date nor a starting document number
    ''' was entered. Along the way it clears and rebuilds sBookFilter and sCriteria, which the
    ''' report data methods read right after calling it. The joins can yield a DocID more than once;
    ''' callers put the result inside IN (...), where repeats make no difference.
    ''' </summary>
    Public Function GetDocs() As String
        Dim dDateStart As Date
        Dim dDateEnd As Date
        Dim oItem As CheckedListBoxItem
        Dim sFilter As String = ""
        Dim sClassFilter As String = ""
        Dim sDocFilter As String = ""
        Dim sDeptList As String = ""
        Dim oDeptUser As NameValuePair
        Dim sDeptUser As String
        Dim sSQL As String
        Dim sTables As String = ""
        Dim sGroupFilter As String = ""

        ' Cleared so that book names from an earlier run are not carried into this run's TypeName
        ' IN list.
        sBookFilter = ""

        ' A date in either box selects a date range, and the document-number boxes are then
        ' ignored. The number range applies only when neither box holds a valid date.
        If IsDate(txtDateStart.Text) = True Or IsDate(txtDateEnd.Text) = True Then
            If IsDate(txtDateStart.Text) = True Then
                dDateStart = DateValue(txtDateStart.Text)
            Else
                ' A missing start date becomes 1/1/1700 and a missing end date becomes today, so
                ' one valid date is enough. For example, a blank start with an end of 3/15 covers
                ' 1/1/1700 through 3/15.
                dDateStart = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) = True Then
                dDateEnd = DateValue(txtDateEnd.Text)
            Else
                dDateEnd = Now().Date
            End If
            sCriteria = "By Date: " & dDateStart.ToShortDateString & " - " & dDateEnd.ToShortDateString
            ' Adding one day makes the end date cover that whole day, because RecordDateTime holds
            ' a time as well as a date. For an end of 3/15 the test becomes RecordDateTime < 3/16
            ' 00:00, so a record made at 3/15 16:40 is included. sCriteria above still shows the
            ' end date as typed.
            dDateEnd = DateAdd(DateInterval.Day, 1, dDateEnd)
            ' The dates are wrapped in <DT> tags instead of quotes; the text reaches the database
            ' only after SQLCompat runs on the returned string.
            sFilter = "Documents.RecordDateTime >= <DT>" & dDateStart.ToString & "</DT> AND Documents.RecordDateTime < <DT>" & dDateEnd.ToString & "</DT> "
        Else
            ' Number range: a blank end number means a single document. A start of 1205 with no
            ' end gives DocNumber >= '1205' AND DocNumber <= '1205'.
            If txtDocStart.Text <> "" Then
                Dim sDocStart As String
                Dim sDocEnd As String
                sDocStart = txtDocStart.Text
                If txtDocEnd.Text <> "" Then
                    sDocEnd = txtDocEnd.Text
                Else
                    sDocEnd = sDocStart
                End If
                sCriteria = "By Number: " & sDocStart & " - " & sDocEnd
                ' The bounds go in as quoted literals, with each single quote doubled so it stays
                ' inside the literal: O'1 becomes 'O''1'.
                sFilter = "Documents.DocNumber >= '" & Replace(sDocStart, "'", "''") & "' AND Documents.DocNumber <= '" & Replace(sDocEnd, "'", "''") & "' "
            Else
                ' With no range at all the empty string is returned, and sCriteria keeps whatever
                ' an earlier call left in it.
                Return ""
            End If
        End If

        ' The label is added only when something is checked. The loop below appends the names, and
        ' a non-empty sClassFilter marks every item after the first so that a comma goes before
        ' it.
        If clbClasses.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Classes: "
        End If

        'CLASS SELECTION
        For Each oItem In clbClasses.CheckedItems
            If sClassFilter <> "" Then
                sClassFilter = sClassFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value
            ' Each checked class adds one ClassID test, and the tests are ORed together: two
            ' classes with IDs 3 and 7 give DocClasses.ClassID = 3 OR DocClasses.ClassID = 7. The
            ' ID comes from colClasses by the item's display name.
            sClassFilter = sClassFilter & "DocClasses.ClassID = " & colClasses.Item(oItem.Value)
        Next

        ' The OR list is wrapped in parentheses so it binds as one term of the AND chain, and
        ' DocClasses is joined only when a class was picked.
        If sClassFilter <> "" Then
            sFilter = sFilter & " AND (" & sClassFilter & ")"
            sTables = sTables & "INNER JOIN DocClasses ON Documents.DocID = DocClasses.DocID "
        End If

        If clbBookTypes.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Books: "
        End If

        'BOOK TYPE SELECTION
        For Each oItem In clbBookTypes.CheckedItems
            If sDocFilter <> "" Then
                sDocFilter = sDocFilter & " OR "
                sCriteria = sCriteria & ", "
            End If

            sCriteria = sCriteria & oItem.Value
            ' sBookFilter collects the trimmed item text as quoted literals, with quotes doubled
            ' and items separated by ", ", for the later TypeName IN(...) test in the report
            ' queries.
            If sBookFilter = "" Then
                sBookFilter = "'" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            Else
                sBookFilter = sBookFilter & ", '" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            End If

            ' The DocID query filters by BookTypeID, while sBookFilter carries the same choice by
            ' name into the report SELECT, which has its own Instruments rows to filter.
            sDocFilter = sDocFilter & "Instruments.BookTypeID = " & colBookTypes.Item(oItem.Value)
        Next
        If sDocFilter <> "" Then
            sFilter = sFilter & " AND (" & sDocFilter & ")"
            ' DocInstruments and Instruments are joined for every instrument of a document, so a
            ' document matches if any of its instruments has a checked book type.
            sTables = sTables & "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID "
            sTables = sTables & "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "
        End If

        If clbInstrumentGroups.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Instrument groups: "
        End If
        'INSTRUMENT GROUP SELECTION
        For Each oItem In clbInstrumentGroups.CheckedItems
            If sGroupFilter <> "" Then
                sGroupFilter = sGroupFilter & " OR "
                sCriteria = sCriteria & ", "
            End If

            sCriteria = sCriteria & oItem.Value
            sGroupFilter = sGroupFilter & "InstrumentGroupInstruments.InstrumentGroupID = " & colInstGroups.Item(oItem.Value)
        Next
        ' How the group filter joins depends on the book type filter. With no book type filter,
        ' DocInstruments is joined here and limited to the primary instrument. With a book type
        ' filter, the Instruments join above is reused and any instrument of the document can
        ' match.
        If sGroupFilter <> "" Then
            sFilter = sFilter & " AND (" & sGroupFilter & ")"
            If sDocFilter = "" Then
                ' Chr(60) and Chr(62) are '<' and '>', so the condition reads IsPrimary = <TRUE
                ' />, another tagged value that reaches the database only through SQLCompat.
                sTables = sTables & "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = " & Chr(60) & "TRUE /" & Chr(62) & " "
                sTables = sTables & "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "
                sTables = sTables & "INNER JOIN InstrumentGroupInstruments ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID "
            Else
                ' Instruments is already joined by the book type block, so only the group table is
                ' added.
                sTables = sTables & "INNER JOIN InstrumentGroupInstruments ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID "
            End If
        End If
        'JOIN FOR SORTS
        If radGrantorInit.Checked Or radGrantorSort.Checked Then
            ' Joining Parties limits the DocIDs to documents with at least one grantor (PartyType
            ' 1). A document with three grantors yields three rows here.
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 1 "
        End If

        ' Same restriction for grantees, PartyType 2.
        If radGranteeInit.Checked Or radGranteeSort.Checked Then
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 2 "
        End If

        ' Joins the user's department IDs into a comma list, such as 4, 9, 12, for the IN test
        ' below.
        For Each sDeptUser In colDeptUser
            If sDeptList = "" Then
                sDeptList = sDeptUser
            Else
                sDeptList = sDeptList & ", " & sDeptUser
            End If
        Next

        ' A chosen department replaces the user's department list. SelectedItem is a NameValuePair
        ' whose Value is the DeptID text.
        If cboDepartments.Text <> "" Then
            oDeptUser = cboDepartments.SelectedItem
            sFilter = sFilter & " AND Documents.DepartmentID = " & oDeptUser.Value
            sCriteria = sCriteria & "; Dept: " & oDeptUser.Name
        Else
            ' With no linked departments the list becomes NULL, which keeps the SQL well formed;
            ' IN (NULL) matches no row, so the query returns nothing.
            If sDeptList = "" Then sDeptList = "NULL"
            sFilter = sFilter & " AND Documents.DepartmentID IN (" & sDeptList & ")"
        End If
        Debug.WriteLine("Department Filter: " & sFilter)
        ' A blank user entry adds no creator test; otherwise CreatorID must equal the chosen
        ' UserID.
        If cboUsers.Text <> "" Then
            oDeptUser = cboUsers.SelectedItem
            sFilter = sFilter & " AND Documents.CreatorID = " & oDeptUser.Value
            sCriteria = sCriteria & "; User: " & oDeptUser.Name
        End If

        ' Documents that have any row in Legals are dropped through a subquery.
        If chkExcludeLegal.Checked = True Then
            sFilter = sFilter & " AND Documents.DocID NOT IN(SELECT DISTINCT DocID FROM Legals)"
            sCriteria = sCriteria & "; Excluding documents with legals"
        End If


        ' sTables follows Documents directly, so every join fragment above ends with a space to
        ' keep keywords apart. The WHERE always starts with the range test, which is set by this
        ' point.
        sSQL = "SELECT Documents.DocID FROM Documents " & sTables & " WHERE " & sFilter
        Debug.WriteLine(SQLCompat(sSQL))
        ' The debug output and the returned string both pass through SQLCompat, so what is logged
        ' is exactly what callers receive.
        Return SQLCompat(sSQL)
    End Function

    ''' <summary>
    ''' Builds the same DocID query as GetDocs, runs it, and returns the IDs in a Collection, or an
    ''' empty Collection when no range was entered. It does not clear sBookFilter before adding
    ''' names, so each call appends to what the field already holds.
    ''' </summary>
    Public Function GetDocList() As Collection
        Dim dDateStart As Date
        Dim dDateEnd As Date
        Dim oItem As CheckedListBoxItem
        Dim sFilter As String = ""
        Dim sClassFilter As String = ""
        Dim sDocFilter As String = ""
        Dim sDeptList As String = ""
        Dim oDeptUser As NameValuePair
        Dim sDeptUser As String
        Dim sSQL As String
        Dim sTables As String = ""
        Dim sGroupFilter As String = ""

        Dim con As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        ' Created before the range checks so the no-range branch can return it empty rather than
        ' Nothing.
        Dim colDocs As New Collection

        If IsDate(txtDateStart.Text) = True Or IsDate(txtDateEnd.Text) = True Then
            If IsDate(txtDateStart.Text) = True Then
                dDateStart = DateValue(txtDateStart.Text)
            Else
                dDateStart = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) = True Then
                dDateEnd = DateValue(txtDateEnd.Text)
            Else
                dDateEnd = Now().Date
            End If
            sCriteria = "By Date: " & dDateStart.ToShortDateString & " - " & dDateEnd.ToShortDateString
            dDateEnd = DateAdd(DateInterval.Day, 1, dDateEnd)
            ' Here the end test is <=, so a record stamped exactly at midnight starting the next
            ' day also matches, besides everything on the end date.
            sFilter = "Documents.RecordDateTime >= <DT>" & dDateStart.ToString & "</DT> AND Documents.RecordDateTime <= <DT>" & dDateEnd.ToString & "</DT> "
        Else
            If txtDocStart.Text <> "" Then
                Dim sDocStart As String
                Dim sDocEnd As String
                sDocStart = txtDocStart.Text
                If txtDocEnd.Text <> "" Then
                    sDocEnd = txtDocEnd.Text
                Else
                    sDocEnd = sDocStart
                End If
                sCriteria = "By Number: " & sDocStart & " - " & sDocEnd
                sFilter = "Documents.DocNumber >= '" & Replace(sDocStart, "'", "''") & "' AND Documents.DocNumber <= '" & Replace(sDocEnd, "'", "''") & "' "
            Else
                Return colDocs
            End If
        End If

        If clbClasses.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Classes: "
        End If

        'CLASS SELECTION
        For Each oItem In clbClasses.CheckedItems
            If sClassFilter <> "" Then
                sClassFilter = sClassFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value
            sClassFilter = sClassFilter & "DocClasses.ClassID = " & colClasses.Item(oItem.Value)
        Next

        If sClassFilter <> "" Then
            sFilter = sFilter & " AND (" & sClassFilter & ")"
            sTables = sTables & "INNER JOIN DocClasses ON Documents.DocID = DocClasses.DocID "
        End If

        If clbBookTypes.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Books: "
        End If

        'BOOK TYPE SELECTION
        For Each oItem In clbBookTypes.CheckedItems
            If sDocFilter <> "" Then
                sDocFilter = sDocFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value

            If sBookFilter = "" Then
                sBookFilter = "'" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            Else
                sBookFilter = sBookFilter & ", '" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            End If

            sDocFilter = sDocFilter & "Instruments.BookTypeID = " & colBookTypes.Item(oItem.Value)
        Next

        If sDocFilter <> "" Then
            sFilter = sFilter & " AND (" & sDocFilter & ")"
            sTables = sTables & "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID "
            sTables = sTables & "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "

        End If
        If clbInstrumentGroups.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Instrument groups: "
        End If
        'INSTRUMENT GROUP SELECTION
        For Each oItem In clbInstrumentGroups.CheckedItems
            If sGroupFilter <> "" Then
                sGroupFilter = sGroupFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value
            sGroupFilter = sGroupFilter & "InstrumentGroupInstruments.InstrumentGroupID = " & colInstGroups.Item(oItem.Value)
        Next

        If sGroupFilter <> "" Then
            sFilter = sFilter & " AND (" & sGroupFilter & ")"
            If sDocFilter = "" Then
                sTables = sTables & "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = " & Chr(60) & "TRUE /" & Chr(62) & " "
                sTables = sTables & "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "
                sTables = sTables & "INNER JOIN InstrumentGroupInstruments ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID "
            Else
                sTables = sTables & "INNER JOIN InstrumentGroupInstruments ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID "
            End If
        End If
        'JOIN FOR SORTS
        If radGrantorInit.Checked Or radGrantorSort.Checked Then
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 1 "
        End If

        If radGranteeInit.Checked Or radGranteeSort.Checked Then
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 2 "
        End If

        For Each sDeptUser In colDeptUser
            If sDeptList = "" Then
                sDeptList = sDeptUser
            Else
                sDeptList = sDeptList & ", " & sDeptUser
            End If
        Next

        If cboDepartments.Text <> "" Then
            oDeptUser = cboDepartments.SelectedItem
            sFilter = sFilter & " AND Documents.DepartmentID = " & oDeptUser.Value
            sCriteria = sCriteria & "; Dept: " & oDeptUser.Name
        Else
            sFilter = sFilter & " AND Documents.DepartmentID IN (" & sDeptList & ")"
        End If
        Debug.WriteLine("Department Filter: " & sFilter)

        If cboUsers.Text <> "" Then
            oDeptUser = cboUsers.SelectedItem
            sFilter = sFilter & " AND Documents.CreatorID = " & oDeptUser.Value
            sCriteria = sCriteria & "; User: " & oDeptUser.Name
        End If

        If chkExcludeLegal.Checked = True Then
            sFilter = sFilter & " AND Documents.DocID NOT IN(SELECT DISTINCT DocID FROM Legals)"
            sCriteria = sCriteria & "; Excluding documents with legals"
        End If


        ' Same SQL shape as GetDocs; SQLCompat is applied before the command runs.
        sSQL = "SELECT Documents.DocID FROM Documents " & sTables & " WHERE " & sFilter
        Debug.WriteLine(SQLCompat(sSQL))
        con.ConnectionString = DBConStr
        con.Open()
        com.Connection = con
        com.CommandText = SQLCompat(sSQL)

        dr = com.ExecuteReader

        Do While dr.Read
            ' One entry per result row, so a document reached through several classes, instruments
            ' or parties is added more than once.
            colDocs.Add(dr.Item("DocID"))
        Loop

        dr.Close()
        com.Dispose()
        con.Close()
        con.Dispose()

        Return colDocs
    End Function


    ''' <summary>
    ''' Repeats the filter build of GetDocs but returns the SQL text without SQLCompat, so the
    ''' &lt;DT&gt; date tags remain in it, and it does not apply the instrument group selection.
    ''' Like the other builders, it rewrites sCriteria and extends sBookFilter.
    ''' </summary>
    Public Function GetCriteria() As String
        Dim dDateStart As Date
        Dim dDateEnd As Date
        Dim oItem As CheckedListBoxItem
        Dim sFilter As String = ""
        Dim sClassFilter As String = ""
        Dim sDocFilter As String = ""
        Dim sDeptList As String = ""
        Dim oDeptUser As NameValuePair
        Dim sDeptUser As String
        Dim sSQL As String
        Dim sTables As String = ""

        If IsDate(txtDateStart.Text) = True Or IsDate(txtDateEnd.Text) = True Then
            If IsDate(txtDateStart.Text) = True Then
                dDateStart = DateValue(txtDateStart.Text)
            Else
                dDateStart = DateValue("1/1/1700")
            End If
            If IsDate(txtDateEnd.Text) = True Then
                dDateEnd = DateValue(txtDateEnd.Text)
            Else
                dDateEnd = Now().Date
            End If
            sCriteria = "By Date: " & dDateStart.ToShortDateString & " - " & dDateEnd.ToShortDateString
            dDateEnd = DateAdd(DateInterval.Day, 1, dDateEnd)
            sFilter = "Documents.RecordDateTime >= <DT>" & dDateStart.ToString & "</DT> AND Documents.RecordDateTime <= <DT>" & dDateEnd.ToString & "</DT> "
        Else
            If txtDocStart.Text <> "" Then
                Dim sDocStart As String
                Dim sDocEnd As String
                sDocStart = txtDocStart.Text
                If txtDocEnd.Text <> "" Then
                    sDocEnd = txtDocEnd.Text
                Else
                    sDocEnd = sDocStart
                End If
                sCriteria = "By Number: " & sDocStart & " - " & sDocEnd
                sFilter = "Documents.DocNumber >= '" & Replace(sDocStart, "'", "''") & "' AND Documents.DocNumber <= '" & Replace(sDocEnd, "'", "''") & "' "
            Else
                Return ""
            End If
        End If

        If clbClasses.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Classes: "
        End If

        'CLASS SELECTION
        For Each oItem In clbClasses.CheckedItems
            If sClassFilter <> "" Then
                sClassFilter = sClassFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value
            sClassFilter = sClassFilter & "DocClasses.ClassID = " & colClasses.Item(oItem.Value)
        Next

        If sClassFilter <> "" Then
            sFilter = sFilter & " AND (" & sClassFilter & ")"
            sTables = sTables & "INNER JOIN DocClasses ON Documents.DocID = DocClasses.DocID "
        End If

        If clbBookTypes.CheckedItems.Count > 0 Then
            sCriteria = sCriteria & "; Books: "
        End If

        'BOOK TYPE SELECTION
        For Each oItem In clbBookTypes.CheckedItems
            If sDocFilter <> "" Then
                sDocFilter = sDocFilter & " OR "
                sCriteria = sCriteria & ", "
            End If
            sCriteria = sCriteria & oItem.Value

            If sBookFilter = "" Then
                sBookFilter = "'" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            Else
                sBookFilter = sBookFilter & ", '" & Replace(Trim(oItem.ToString), "'", "''") & "'"
            End If

            sDocFilter = sDocFilter & "Instruments.BookTypeID = " & colBookTypes.Item(oItem.Value)
        Next

        If sDocFilter <> "" Then
            sFilter = sFilter & " AND (" & sDocFilter & ")"
            sTables = sTables & "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID "
            sTables = sTables & "INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "
        End If

        'JOIN FOR SORTS
        If radGrantorInit.Checked Or radGrantorSort.Checked Then
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 1 "
        End If

        If radGranteeInit.Checked Or radGranteeSort.Checked Then
            sTables = sTables & "INNER JOIN Parties ON Parties.DocID = Documents.DocID and Parties.PartyType = 2 "
        End If

        For Each sDeptUser In colDeptUser
            If sDeptList = "" Then
                sDeptList = sDeptUser
            Else
                sDeptList = sDeptList & ", " & sDeptUser
            End If
        Next

        If cboDepartments.Text <> "" Then
            oDeptUser = cboDepartments.SelectedItem
            sFilter = sFilter & " AND Documents.DepartmentID = " & oDeptUser.Value
            sCriteria = sCriteria & "; Dept: " & oDeptUser.Name
        Else
            sFilter = sFilter & " AND Documents.DepartmentID IN (" & sDeptList & ")"
        End If
        Debug.WriteLine("Department Filter: " & sFilter)
        If cboUsers.Text <> "" Then
            oDeptUser = cboUsers.SelectedItem
            sFilter = sFilter & " AND Documents.CreatorID = " & oDeptUser.Value
            sCriteria = sCriteria & "; User: " & oDeptUser.Name
        End If

        If chkExcludeLegal.Checked = True Then
            sFilter = sFilter & " AND Documents.DocID NOT IN(SELECT DISTINCT DocID FROM Legals)"
            sCriteria = sCriteria & "; Excluding documents with legals"
        End If


        sSQL = "SELECT Documents.DocID FROM Documents " & sTables & " WHERE " & sFilter
        Return sSQL
    End Function

    ''' <summary>
    ''' Loads one row per grantor party per instrument of each matching document, sorted as the
    ''' grantor radios ask, and adds a Collateral column built from the Collateral table. GetDocs
    ''' supplies the DocID query and, as a side effect, the sBookFilter and sCriteria values read
    ''' right after it.
    ''' </summary>
    Public Function GetGrantorReportData() As DataSet
        Dim con As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow


        Dim sCollateral As String
        Dim sSQL As String
        Dim sSortCrit As String = ""
        Dim sOrderBy As String = ""
        Dim sYear As String
        Dim sMake As String
        Dim sVIN As String
        Dim sNotes As String

        ' GetDocs must run before the sBookFilter check below because it rebuilds that field. Its
        ' result sits inside IN (...), so duplicate DocIDs from its joins do not repeat rows here.
        sSortCrit = "Documents.DocID IN (" & GetDocs() & ")"

        ' The book filter is applied again by name on the outer rows, so instruments of other book
        ' types within a matching document are left out too. Because it tests a LEFT-joined
        ' column, instruments without a book type drop out whenever any type is checked.
        If sBookFilter <> "" Then
            sSortCrit = sSortCrit & " AND BookTypes.TypeName IN(" & sBookFilter & ")"
        End If

        ' One of the two grantor radios must be checked, as btnPreview ensures, because sOrderBy
        ' has no default. The initial sort groups by first letter and orders by DocNumber within
        ' each letter.
        If radGrantorSort.Checked = True Then
            sOrderBy = "Grantor"
            sCriteria = sCriteria & "; Sort by Grantor"
        ElseIf radGrantorInit.Checked = True Then
            sOrderBy = "GrantorInitial, DocNumber"
            sCriteria = sCriteria & "; Sort by Grantor (1st Letter)/DocNo"
        End If

        ' LEFT(PartyName, 1) produces the GrantorInitial column, so a name beginning with 'S'
        ' gives 'S', which the initial-letter sort orders by.
        sSQL = "SELECT Grantors.PartyName AS Grantor, LEFT(Grantors.PartyName, 1) AS GrantorInitial, Grantors.PartyID, dbo.Documents.DocID, dbo.Documents.RecordDateTime, dbo.Documents.FileNumber, dbo.Documents.ReleasedBy, dbo.Documents.Consideration, dbo.Documents.DocNumber, dbo.Documents.UCCDesc, dbo.Documents.DocumentDate, dbo.DocInstruments.Book, dbo.DocInstruments.Page, dbo.Instruments.Name AS Type, dbo.BookTypes.TypeName "
        ' The nested ON clauses join Instruments to DocInstruments first, and that pair to
        ' Documents, so only documents with at least one instrument row take part.
        sSQL = sSQL & "FROM dbo.Documents INNER JOIN dbo.Instruments INNER JOIN dbo.DocInstruments ON dbo.Instruments.InstrumentID = dbo.DocInstruments.InstrumentID ON "
        ' The RIGHT OUTER JOIN keeps every grantor party row; the DocID test in the WHERE then
        ' removes parties whose document is not in the GetDocs result.
        sSQL = sSQL & "dbo.Documents.DocID = dbo.DocInstruments.DocID RIGHT OUTER JOIN dbo.Parties AS Grantors ON dbo.Documents.DocID = Grantors.DocID AND "
        sSQL = sSQL & "Grantors.PartyType = 1 LEFT OUTER JOIN "
        ' BookTypes is LEFT-joined so that an instrument without a book type still gives a row,
        ' with an empty TypeName.
        sSQL = sSQL & "dbo.BookTypes ON dbo.Instruments.BookTypeID = dbo.BookTypes.BookTypeID "
        sSQL = sSQL & "Where " & sSortCrit & " ORDER BY " & sOrderBy & ""

        con.ConnectionString = DBConStr
        con.Open()
        com.Connection = con
        com.CommandText = SQLCompat(sSQL)
        Debug.WriteLine(SQLCompat(sSQL))
        da.SelectCommand = com
        ' The connection is already open, so Fill leaves it open for the collateral queries;
        ' DoEvents afterwards lets the UI repaint before those queries run.
        da.Fill(dt)
        System.Windows.Forms.Application.DoEvents()
        ' Added after Fill because it is not part of the SELECT; it receives the text built below.
        dt.Columns.Add("Collateral")

        For Each row In dt.Rows
            ' One query per row, reusing the command. Rows that share a DocID, such as several
            ' grantors on one document, each run the query again and get the same text.
            sSQL = "SELECT Year, Make, VIN, Notes FROM Collateral WHERE DocID = " & row.Item("DocID") & ""
            com.CommandText = SQLCompat(sSQL)
            dr = com.ExecuteReader()

            sCollateral = ""

            ' Each non-empty field gets a trailing space: Year 2015, Make Ford and a blank VIN and
            ' Notes give '2015 Ford '.
            Do While dr.Read
                If dr.Item("Year") & "" <> "" Then
                    sYear = dr.Item("Year") & " "
                Else
                    sYear = ""
                End If
                If dr.Item("Make") & "" <> "" Then
                    sMake = dr.Item("Make") & " "
                Else
                    sMake = ""
                End If
                If dr.Item("VIN") & "" <> "" Then
                    sVIN = dr.Item("VIN") & " "
                Else
                    sVIN = ""
                End If
                If dr.Item("Notes") & "" <> "" Then
                    sNotes = dr.Item("Notes") & " "
                Else
                    sNotes = ""
                End If
                ' Entries are joined with '; ' after trimming the previous trailing space, so
                ' '2015 Ford ' then '2018 Chevy X1 ' gives '2015 Ford; 2018 Chevy X1 ', with the
                ' last space left in place.
                If sCollateral = "" Then
                    sCollateral = sYear & sMake & sVIN & sNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sYear & sMake & sVIN & sNotes
                End If
            Loop
            ' The reader is closed before the next row's ExecuteReader on the same command and
            ' connection.
            dr.Close()
            row.Item("Collateral") = sCollateral
        Next
        ' The table name must be "Documents": the Do methods look the table up and set DataMember
        ' by that name.
        dt.TableName = "Documents"
        ds.Tables.Add(dt)

        da.Dispose()
        com.Dispose()

        con.Close()
        con.Dispose()

        Return ds

    End Function

    ''' <summary>
    ''' Runs the letter-size grantor report and opens it in a new preview window; the Preview
    ''' argument is not read. When there are no rows, only a message is shown.
    ''' </summary>
    Public Sub DoGrantorReport(ByVal Preview As Boolean)
        Dim rpt As New rptIndexByGrantor
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetGrantorReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            ' Page-break and duplex settings come from the check boxes, which ReportOptionStatus
            ' and SetFormLockedState keep disabled when they do not apply. sCriteria already holds
            ' the sort text appended by GetGrantorReportData.
            rpt.PageBreakByLetter = chkPageBrk.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.bDuplex = chkDuplex.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            ' Assigning Me.Owner as MdiParent places the preview inside the window that owns this
            ' form.
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Legal-size grantor report, using the same data and settings as DoGrantorReport with
    ''' rptIndexByGrantorLglSize.
    ''' </summary>
    Public Sub DoGrantorReportLegal(ByVal Preveiw As Boolean)
        Dim rpt As New rptIndexByGrantorLglSize
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetGrantorReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            rpt.PageBreakByLetter = chkPageBrk.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.bDuplex = chkDuplex.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Reception report data: one row per instrument of each matching document, ordered by
    ''' DocNumber, with no party join, plus the same Collateral column as the grantor data.
    ''' </summary>
    Public Function GetReceptionReportData() As DataSet
        Dim con As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow

        Dim sCollateral As String
        Dim sSQL As String
        Dim sSortCrit As String = ""
        Dim sYear As String
        Dim sMake As String
        Dim sVIN As String
        Dim sNotes As String

        ' As in the grantor version, GetDocs runs first and refreshes sBookFilter and sCriteria
        ' before they are used.
        sSortCrit = "Documents.DocID IN(" & GetDocs() & ")"

        If sBookFilter <> "" Then
            sSortCrit = sSortCrit & " AND BookTypes.TypeName IN(" & sBookFilter & ")"
        End If

        sSQL = "SELECT dbo.Documents.DocID, dbo.Documents.DocNumber, dbo.Documents.DocumentDate, dbo.Documents.RecordDateTime, dbo.Instruments.Name AS Type, "
        sSQL = sSQL & "dbo.DocInstruments.Book, dbo.DocInstruments.Page, dbo.Documents.Consideration FROM dbo.Documents INNER JOIN "
        sSQL = sSQL & "dbo.Instruments INNER JOIN dbo.DocInstruments ON dbo.Instruments.InstrumentID = dbo.DocInstruments.InstrumentID ON dbo.Documents.DocID "
        sSQL = sSQL & "= dbo.DocInstruments.DocID LEFT OUTER JOIN dbo.BookTypes ON dbo.Instruments.BookTypeID = dbo.BookTypes.BookTypeID "
        sSQL = sSQL & "WHERE " & sSortCrit & " ORDER BY DocNumber"

        con.ConnectionString = DBConStr
        con.Open()
        com.Connection = con
        com.CommandText = SQLCompat(sSQL)
        Debug.WriteLine(SQLCompat(sSQL))
        da.SelectCommand = com
        da.Fill(dt)
        System.Windows.Forms.Application.DoEvents()
        dt.Columns.Add("Collateral")

        For Each row In dt.Rows
            sSQL = "SELECT Year, Make, VIN, Notes FROM Collateral WHERE DocID = " & row.Item("DocID") & ""
            com.CommandText = SQLCompat(sSQL)
            dr = com.ExecuteReader()

            sCollateral = ""

            Do While dr.Read
                If dr.Item("Year") & "" <> "" Then
                    sYear = dr.Item("Year") & " "
                Else
                    sYear = ""
                End If
                If dr.Item("Make") & "" <> "" Then
                    sMake = dr.Item("Make") & " "
                Else
                    sMake = ""
                End If
                If dr.Item("VIN") & "" <> "" Then
                    sVIN = dr.Item("VIN") & " "
                Else
                    sVIN = ""
                End If
                If dr.Item("Notes") & "" <> "" Then
                    sNotes = dr.Item("Notes") & " "
                Else
                    sNotes = ""
                End If
                If sCollateral = "" Then
                    sCollateral = sYear & sMake & sVIN & sNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sYear & sMake & sVIN & sNotes
                End If
            Loop
            dr.Close()
            row.Item("Collateral") = sCollateral
        Next
        dt.TableName = "Documents"
        ds.Tables.Add(dt)

        da.Dispose()
        com.Dispose()

        con.Close()
        con.Dispose()

        Return ds
    End Function
    ''' <summary>
    ''' Same query and Collateral build as GetReceptionReportData, but the IN list comes from the
    ''' caller's Criteria text instead of GetDocs. Because SQLCompat runs on the whole statement
    ''' below, raw text from GetCriteria, &lt;DT&gt; tags included, can be passed in. sBookFilter is
    ''' read as the last builder call left it, since nothing here refreshes it.
    ''' </summary>
    Public Function GetReceptionReportDataByCriteria(ByVal Criteria As String) As DataSet
        Dim con As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim row As DataRow
        Dim sCollateral As String = ""
        Dim sDocID As String = ""
        Dim sSQL As String

        dt = New DataTable
        Dim sSortCrit As String = ""

        Dim sYear As String
        Dim sMake As String
        Dim sVIN As String
        Dim sNotes As String
        sSortCrit = "Documents.docid IN(" & Criteria & ")"

        If sBookFilter <> "" Then
            sSortCrit = sSortCrit & " AND BookTypes.TypeName IN(" & sBookFilter & ")"
        End If

        sSQL = "SELECT dbo.Documents.DocID, dbo.Documents.DocNumber, dbo.Documents.DocumentDate, dbo.Documents.RecordDateTime, dbo.Instruments.Name AS Type, "
        sSQL = sSQL & "dbo.DocInstruments.Book, dbo.DocInstruments.Page, dbo.Documents.Consideration FROM dbo.Documents INNER JOIN "
        sSQL = sSQL & "dbo.Instruments INNER JOIN dbo.DocInstruments ON dbo.Instruments.InstrumentID = dbo.DocInstruments.InstrumentID ON dbo.Documents.DocID "
        sSQL = sSQL & "= dbo.DocInstruments.DocID LEFT OUTER JOIN dbo.BookTypes ON dbo.Instruments.BookTypeID = dbo.BookTypes.BookTypeID "
        sSQL = sSQL & "WHERE " & sSortCrit & " ORDER BY DocNumber"

        con.ConnectionString = DBConStr
        con.Open()
        com.Connection = con
        com.CommandText = SQLCompat(sSQL)
        Debug.WriteLine(SQLCompat(sSQL))
        da.SelectCommand = com
        da.Fill(dt)
        System.Windows.Forms.Application.DoEvents()
        dt.Columns.Add("Collateral")

        For Each row In dt.Rows
            sSQL = "SELECT Year, Make, VIN, Notes FROM Collateral WHERE DocID = " & row.Item("DocID") & ""
            com.CommandText = SQLCompat(sSQL)
            dr = com.ExecuteReader()

            sCollateral = ""

            Do While dr.Read
                If dr.Item("Year") & "" <> "" Then
                    sYear = dr.Item("Year") & " "
                Else
                    sYear = ""
                End If
                If dr.Item("Make") & "" <> "" Then
                    sMake = dr.Item("Make") & " "
                Else
                    sMake = ""
                End If
                If dr.Item("VIN") & "" <> "" Then
                    sVIN = dr.Item("VIN") & " "
                Else
                    sVIN = ""
                End If
                If dr.Item("Notes") & "" <> "" Then
                    sNotes = dr.Item("Notes") & " "
                Else
                    sNotes = ""
                End If
                If sCollateral = "" Then
                    sCollateral = sYear & sMake & sVIN & sNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sYear & sMake & sVIN & sNotes
                End If
            Loop
            dr.Close()

            row.Item("Collateral") = sCollateral
        Next
        dt.TableName = "Documents"
        ds.Tables.Add(dt)

        da.Dispose()
        com.Dispose()

        con.Close()
        con.Dispose()

        Return ds
    End Function

    ''' <summary>
    ''' Letter-size reception report. It passes chkExcludeLegal to the report as well as using it in
    ''' the filter, and it has no page-break or duplex settings.
    ''' </summary>
    Public Sub DoReceptionReport(ByVal Preview As Boolean)
        Dim rpt As New rptIndexByReception
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetReceptionReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            rpt.ExcludeLegals = chkExcludeLegal.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Legal-size reception report, configured like DoReceptionReport with
    ''' rptIndexByReceptionLglSize.
    ''' </summary>
    Public Sub DoReceptionReportLegal(ByVal Preview As Boolean)
        Dim rpt As New rptIndexByReceptionLglSize
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetReceptionReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            rpt.ExcludeLegals = chkExcludeLegal.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Each time the form is activated, including when it is shown again after a preview hid it,
    ''' its controls are unlocked.
    ''' </summary>
    Private Sub frmIndexReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetFormLockedState(False)
    End Sub

    ''' <summary>
    ''' Loads the pick lists, then selects the grantor sort; setting that radio raises
    ''' CheckedChanged, which runs ReportOptionStatus before the explicit enable lines below.
    ''' </summary>
    Private Sub frmIndexReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLookups()
        radGrantorSort.Checked = True
        chkPageBrk.Enabled = radGranteeSort.Checked Or radGrantorSort.Checked
        ' Duplex is offered only while page breaks are on, the same rule that
        ' chkPageBrk_CheckedChanged and SetFormLockedState keep.
        chkDuplex.Enabled = chkPageBrk.Checked
    End Sub

    Private Sub clbBookTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbBookTypes.SelectedIndexChanged
    End Sub

    Private Sub popcClasses_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles popcClasses.Paint

    End Sub

    Private Sub popcBookTypes_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles popcBookTypes.Paint

    End Sub

    ''' <summary>
    ''' The text is rewritten through AutoFormatDate when focus leaves, so later IsDate and
    ''' DateValue calls parse the reformatted text.
    ''' </summary>
    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    ''' <summary>
    ''' Same reformatting for the end date, run on LostFocus instead of Leave.
    ''' </summary>
    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    ''' <summary>
    ''' Validates the input, locks the form, runs the report that matches the sort and paper size,
    ''' then hides the form; the Activated handler unlocks it when it comes back.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor show before the checks and queries.
        System.Windows.Forms.Application.DoEvents()

        ' Each end of the range needs a date or a number: a start date or start number, and an end
        ' date or end number. A start date with only an end number passes here, and GetDocs then
        ' uses a date range ending today.
        If (txtDateStart.Text = "" And txtDocStart.Text = "") Or (txtDateEnd.Text = "" And txtDocEnd.Text = "") Then
            MsgBox("Please enter a number or date range")
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' At least one of the five sort radios must be checked, because the branches below choose
        ' the report by those radios.
        If radGranteeSort.Checked = False And radGrantorSort.Checked = False And radGrantorInit.Checked = False And radGranteeInit.Checked = False And radReception.Checked = False Then
            MsgBox("Please select a sort option")
            Exit Sub
        End If

        ' Locking disables every filter and the buttons while the report is built.
        SetFormLockedState(True)

        ' radLetter selects the letter-size reports; otherwise the legal-size ones run.
        If radLetter.Checked = True Then


            If radGrantorSort.Checked = True Or radGrantorInit.Checked = True Then
                DoGrantorReport(True)
            ElseIf radGranteeSort.Checked = True Or radGranteeInit.Checked = True Then
                DoGranteeReport(True)
            ElseIf radReception.Checked = True Then
                DoReceptionReport(True)
            End If
        Else
            If radGranteeSort.Checked = True Or radGranteeInit.Checked = True Then
                DoGranteeReportLegal(True)
            ElseIf radGrantorSort.Checked = True Or radGrantorInit.Checked = True Then
                DoGrantorReportLegal(True)
            ElseIf radReception.Checked = True Then
                DoReceptionReportLegal(True)
            End If
        End If

        Me.Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
        ' The form is hidden rather than closed, so the selections stay for the next run.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Grantee version of GetGrantorReportData: it joins Parties as Grantees with PartyType 2 and
    ''' sorts by grantee name or initial.
    ''' </summary>
    Public Function GetGranteeReportData() As DataSet
        Dim con As New OleDb.OleDbConnection
        Dim com As New OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow
        Dim sCollateral As String
        Dim sSQL As String
        Dim sSortCrit As String = ""
        Dim sOrderBy As String = ""
        Dim sYear As String
        Dim sMake As String
        Dim sVIN As String
        Dim sNotes As String

        ' GetDocs runs first so that sBookFilter and sCriteria are current for the lines below.
        sSortCrit = "Documents.DocID IN (" & GetDocs() & ")"

        If sBookFilter <> "" Then
            sSortCrit = sSortCrit & " AND BookTypes.TypeName IN(" & sBookFilter & ")"
        End If

        ' One of the grantee radios must be set, because sOrderBy has no default.
        If radGranteeSort.Checked = True Then
            sOrderBy = "Grantee"
            sCriteria = sCriteria & "; Sort by Grantee"
        ElseIf radGranteeInit.Checked = True Then
            sOrderBy = "GranteeInitial, DocNumber"
            sCriteria = sCriteria & "; Sort by Grantee (1st Letter)/DocNo"
        End If
        sSQL = "SELECT Grantees.PartyName AS Grantee, LEFT(Grantees.PartyName, 1) AS GranteeInitial, Grantees.PartyID, dbo.Documents.DocID, dbo.Documents.RecordDateTime, dbo.Documents.FileNumber, dbo.Documents.ReleasedBy, dbo.Documents.Consideration, dbo.Documents.DocNumber, dbo.Documents.UCCDesc, dbo.Documents.DocumentDate, dbo.DocInstruments.Book, dbo.DocInstruments.Page, dbo.Instruments.Name AS Type, dbo.BookTypes.TypeName "
        sSQL = sSQL & "FROM dbo.Documents INNER JOIN dbo.Instruments INNER JOIN dbo.DocInstruments ON dbo.Instruments.InstrumentID = dbo.DocInstruments.InstrumentID ON "
        ' The RIGHT OUTER JOIN keeps every grantee party row; the DocID test in the WHERE then
        ' drops parties whose document was not matched.
        sSQL = sSQL & "dbo.Documents.DocID = dbo.DocInstruments.DocID RIGHT OUTER JOIN dbo.Parties AS Grantees ON dbo.Documents.DocID = Grantees.DocID AND "
        sSQL = sSQL & "Grantees.PartyType = 2 LEFT OUTER JOIN "
        sSQL = sSQL & "dbo.BookTypes ON dbo.Instruments.BookTypeID = dbo.BookTypes.BookTypeID "
        sSQL = sSQL & "Where " & sSortCrit & " ORDER BY " & sOrderBy & ""


        con.ConnectionString = DBConStr
        con.Open()
        com.Connection = con
        com.CommandText = SQLCompat(sSQL)
        da.SelectCommand = com
        da.Fill(dt)
        System.Windows.Forms.Application.DoEvents()
        dt.Columns.Add("Collateral")

        For Each row In dt.Rows
            sSQL = "SELECT Year, Make, VIN, Notes FROM Collateral WHERE DocID = " & row.Item("DocID") & ""
            com.CommandText = SQLCompat(sSQL)
            dr = com.ExecuteReader()

            sCollateral = ""

            Do While dr.Read
                If dr.Item("Year") & "" <> "" Then
                    sYear = dr.Item("Year") & " "
                Else
                    sYear = ""
                End If
                If dr.Item("Make") & "" <> "" Then
                    sMake = dr.Item("Make") & " "
                Else
                    sMake = ""
                End If
                If dr.Item("VIN") & "" <> "" Then
                    sVIN = dr.Item("VIN") & " "
                Else
                    sVIN = ""
                End If
                If dr.Item("Notes") & "" <> "" Then
                    sNotes = dr.Item("Notes") & " "
                Else
                    sNotes = ""
                End If
                If sCollateral = "" Then
                    sCollateral = sYear & sMake & sVIN & sNotes
                Else
                    sCollateral = RTrim(sCollateral) & "; " & sYear & sMake & sVIN & sNotes
                End If
            Loop
            dr.Close()
            row.Item("Collateral") = sCollateral
        Next

        dt.TableName = "Documents"
        ds.Tables.Add(dt)

        da.Dispose()
        com.Dispose()

        con.Close()
        con.Dispose()

        Return ds

    End Function

    ''' <summary>
    ''' Letter-size grantee report, configured like DoGrantorReport.
    ''' </summary>
    Public Sub DoGranteeReport(ByVal Preview As Boolean)
        Dim rpt As New rptIndexByGrantee
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetGranteeReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            rpt.PageBreakByLetter = chkPageBrk.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.bDuplex = chkDuplex.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    ''' <summary>
    ''' Legal-size grantee report, configured like DoGranteeReport with rptIndexByGranteeLglSize.
    ''' </summary>
    Public Sub DoGranteeReportLegal(ByVal preveiw As Boolean)
        Dim rpt As New rptIndexByGranteeLglSize
        Dim frmP As New frmPreview(Me)
        Dim ds As DataSet
        ds = GetGranteeReportData()
        If ds.Tables("Documents").Rows.Count > 0 Then
            rpt.DataSource = ds
            rpt.DataMember = "Documents"
            rpt.PageBreakByLetter = chkPageBrk.Checked
            rpt.DoShading = radShade.Checked
            rpt.ShowCollateralInfo = chkCollateral.Checked
            rpt.bDuplex = chkDuplex.Checked
            rpt.CriteriaString = sCriteria
            rpt.Run()
            Application.DoEvents()
            frmP.arView.Document = rpt.Document
            frmP.Text = "Index Report Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()
        Else
            MessageBox.Show("No records found")
        End If
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub
    ''' <summary>
    ''' Enables or disables the whole form in one place. Locked = True is passed while a report is
    ''' built and False from the Activated handler. Dependent boxes are re-derived from the current
    ''' choices instead of simply enabled.
    ''' </summary>
    Public Sub SetFormLockedState(ByVal Locked As Boolean)
        Dim bEnabled As Boolean


        bEnabled = Not Locked


        txtDateStart.Enabled = bEnabled
        txtDateEnd.Enabled = bEnabled

        txtDocStart.Enabled = bEnabled
        txtDocEnd.Enabled = bEnabled
        popClasses.Enabled = bEnabled
        popBookTypes.Enabled = bEnabled
        popInstrumentGroups.Enabled = bEnabled
        cboDepartments.Enabled = bEnabled
        cboUsers.Enabled = bEnabled


        radGrantorSort.Enabled = bEnabled
        radGrantorInit.Enabled = bEnabled
        radGranteeSort.Enabled = bEnabled
        radGranteeInit.Enabled = bEnabled

        radReception.Enabled = bEnabled

        ' The labels are greyed along with their inputs so the locked state is visible.
        If bEnabled = True Then
            Label6.ForeColor = Color.Black
            Label5.ForeColor = Color.Black
            Label7.ForeColor = Color.Black
        Else
            Label6.ForeColor = Color.Silver
            Label5.ForeColor = Color.Silver
            Label7.ForeColor = Color.Silver
        End If

        ' Page break follows the sort choice and duplex follows page break, so unlocking with
        ' reception chosen leaves both disabled.
        chkPageBrk.Enabled = bEnabled And (radGranteeSort.Checked Or radGrantorSort.Checked)
        chkDuplex.Enabled = bEnabled And chkPageBrk.Checked
        chkExcludeLegal.Enabled = bEnabled
        chkCollateral.Enabled = bEnabled
        radLetter.Enabled = bEnabled
        radLegal.Enabled = bEnabled

        radShade.Enabled = bEnabled
        radLine.Enabled = bEnabled

        ' btnPrint is disabled in both states.
        btnPrint.Enabled = False
        btnPreview.Enabled = bEnabled
        btnCancel.Enabled = bEnabled

        ' DoEvents repaints the changed controls right away, before the report work starts.
        Application.DoEvents()
    End Sub

    Private Sub radGranteeInit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGranteeInit.CheckedChanged

    End Sub

    Private Sub gbFilter_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbFilter.Enter

    End Sub

    ''' <summary>
    ''' Duplex printing is available only while page breaks by letter are on.
    ''' </summary>
    Private Sub chkPageBrk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPageBrk.CheckedChanged
        chkDuplex.Enabled = chkPageBrk.Checked
    End Sub

    ''' <summary>
    ''' Same popup-text rebuild for the instrument groups.
    ''' </summary>
    Private Sub clbInstrumentGroups_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbInstrumentGroups.ItemCheck
        Dim oItem As CheckedListBoxItem
        Dim sText As String
        For Each oItem In clbInstrumentGroups.CheckedItems
            If sText = "" Then
                sText = oItem.Value
            Else
                sText = sText & ", " & oItem.Value
            End If
        Next
        popInstrumentGroups.Text = sText
    End Sub
End Class
End Namespace
