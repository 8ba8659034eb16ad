' Edits and prints the PT-55 record of one document, taken from the document window that is active
' when this form loads. On load it fills the sequence, parcel, RN, exemption and memo boxes from
' the PT55 table, or proposes a new sequence number, and fills two grids with each grantor's and
' grantee's last and first names. Saving updates or inserts the PT55 row, depending on bEdit, and
' rewrites the stored party names from the grids. Preview saves first, then builds a DataSet of
' the document, its parties and its legals, and runs the main report. When GetReportData finds
' more parties or legals than the main report holds, it also runs an attachment report and appends
' its pages. Each method that queries opens and closes its own connection.
Imports System.Data
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmPT55Report
    ''' <summary>
    ''' Document whose PT55 data this form edits; every query filters on it. It keeps its default 0
    ''' when the active window at load time was not frmDocument.
    ''' </summary>
    Dim iDocID As Integer
    ''' <summary>
    ''' Record date of that document; DoExport passes its month and year to ExportPT55.
    ''' </summary>
    Dim dtRecorded As Date
    ''' <summary>
    ''' Set by LoadPT55Info: True when a PT55 row already exists for the document, which makes
    ''' SavePT55Info update that row instead of inserting a new one.
    ''' </summary>
    Dim bEdit As Boolean
    ''' <summary>
    ''' Starts False. GetReportData sets it True when there are two or more other grantors or
    ''' grantees, or any legal left for the attachment. DoReport then runs the attachment report and
    ''' appends its pages.
    ''' </summary>
    Dim bRunAttachment As Boolean = False
    ''' <summary>
    ''' Set True by GetReportData when legals remain for the attachment; DoReport passes it to the
    ''' main report as AttachedLegals.
    ''' </summary>
    Dim bMoreLegals As Boolean = False

    ''' <summary>
    ''' Takes the document ID and record date only when the active MDI child is named frmDocument.
    ''' Otherwise iDocID stays 0 and dtRecorded keeps its default date, and the loads below run
    ''' against document 0.
    ''' </summary>
    Private Sub frmPT55Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmCurrent As frmMain = DirectCast(MainForm, frmMain)
        If frmCurrent.ActiveMdiChild.Name = "frmDocument" Then
            Dim frmD As frmDocument = DirectCast(frmCurrent.ActiveMdiChild, frmDocument)
            iDocID = frmD.lDocID
            dtRecorded = frmD.dtRecordDate.DateTime

        End If

        Call LoadPT55Info()
        'Load attached grantors and grantees
        Call LoadGrantors()
        Call LoadGrantees()

    End Sub

    ''' <summary>
    ''' Fills the grantor grid with one row per party of type 1 on the document, in SortOrder. A
    ''' stored PT55PartyNames split is used when it has a last name; otherwise the party name is
    ''' split at its first comma. SavePT55Info later reads this same DataTable back from the grid,
    ''' so the PartyID column must stay in it.
    ''' </summary>
    Public Sub LoadGrantors()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim dt As New DataTable
        Dim row As DataRow
        Dim strSQL As String
        Dim strName As String
        Dim strFirst As String
        Dim strLast As String

        ' Columns added by name only are String columns, so PartyID travels as text and is
        ' concatenated back into SQL on save.
        dt.Columns.Add("PartyID")
        dt.Columns.Add("Grantors")
        dt.Columns.Add("LastName")
        dt.Columns.Add("FirstName")

        ' The LEFT JOIN keeps parties that have no PT55PartyNames row; their LastName and
        ' FirstName come back as DBNull.
        strSQL = "SELECT Parties.PartyName AS Grantors, " & _
                "PT55PartyNames.LastName AS LastName, " & _
                "PT55PartyNames.FirstName as FirstName, " & _
                "Parties.PartyID " & _
                "FROM Parties LEFT JOIN PT55PartyNames " & _
                "ON Parties.PartyID = PT55PartyNames.PartyID " & _
                "WHERE DocID = " & iDocID & " AND PartyType = 1 " & _
                "ORDER BY SortOrder"
        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader

        Do While rd.Read
            ' Concatenating with an empty string turns DBNull into an empty string, so the tests
            ' below work on plain strings.
            strName = rd("Grantors") & ""
            strLast = rd("LastName") & ""
            strFirst = rd("FirstName") & ""
            'if no pt55 partynames, use party name
            If strLast & "" = "" Then
                'regular person name format (LNFN) or business name
                If strName.IndexOf(",") < 0 Then
                    ' A name without a comma, such as "Acme Corp", goes whole into the last name
                    ' and leaves the first name empty.
                    strLast = strName
                    strFirst = ""
                Else
                    ' Example: "Smith, John A" has its comma at index 5. Left takes 5 characters,
                    ' giving "Smith"; Right takes 13 - 6 = 7 characters, giving " John A", which
                    ' the Trim below turns into "John A". Only the first comma splits, so "Doe,
                    ' Jane, Jr" gives the first name "Jane, Jr".
                    strLast = Microsoft.VisualBasic.Left(strName, strName.IndexOf(",")) & ""
                    strFirst = Microsoft.VisualBasic.Right(strName, strName.Length - (strName.IndexOf(",") + 1)) & ""
                End If
            End If
            'trim each
            strLast = Trim(strLast)
            strFirst = Trim(strFirst)

            row = dt.NewRow
            row.Item("Grantors") = rd("Grantors")
            row.Item("PartyID") = rd("PartyID")
            row("LastName") = strLast
            row("FirstName") = strFirst
            dt.Rows.Add(row)
        Loop

        rd.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        ' Setting a new DataSource replaces whatever the grid held before, including unsaved
        ' edits.
        gcGrantors.DataSource = dt
    End Sub

    ''' <summary>
    ''' Same steps as LoadGrantors for parties of type 2, feeding the grantee grid. The unsplit name
    ''' column here is Grantees, and SavePT55Info reads the PartyID, FirstName and LastName columns
    ''' of this table.
    ''' </summary>
    Public Sub LoadGrantees()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim dt As New DataTable
        Dim row As DataRow
        Dim strSQL As String
        Dim strName As String
        Dim strFirst As String
        Dim strLast As String

        dt.Columns.Add("PartyID")
        dt.Columns.Add("Grantees")
        dt.Columns.Add("LastName")
        dt.Columns.Add("FirstName")

        strSQL = "SELECT Parties.PartyName AS Grantees, " & _
                "PT55PartyNames.LastName AS LastName, " & _
                "PT55PartyNames.FirstName as FirstName, " & _
                "Parties.PartyID " & _
                "FROM Parties LEFT JOIN PT55PartyNames " & _
                "ON Parties.PartyID = PT55PartyNames.PartyID " & _
                "WHERE DocID = " & _
                iDocID & " AND PartyType = 2 " & _
                "ORDER BY SortOrder"
        cn.ConnectionString = DBConStr
        cn.Open()

        cmd.Connection = cn
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader

        Do While rd.Read
            strName = rd("Grantees") & ""
            strLast = rd("LastName") & ""
            strFirst = rd("FirstName") & ""
            'if no pt55 partynames, use party name
            If strLast & "" = "" Then
                'regular person name format (LNFN) or business name
                If strName.IndexOf(",") < 0 Then
                    strLast = strName
                    strFirst = ""
                Else
                    ' Same split as for grantors: text before the first comma becomes the last
                    ' name and text after it the first name, both trimmed below.
                    strLast = Microsoft.VisualBasic.Left(strName, strName.IndexOf(",")) & ""
                    strFirst = Microsoft.VisualBasic.Right(strName, strName.Length - (strName.IndexOf(",") + 1)) & ""
                End If
            End If
            'trim each
            strLast = Trim(strLast)
            strFirst = Trim(strFirst)

            row = dt.NewRow
            row.Item("Grantees") = rd("Grantees")
            row.Item("PartyID") = rd("PartyID")
            row("LastName") = strLast
            row("FirstName") = strFirst
            dt.Rows.Add(row)
        Loop

        rd.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        gcGrantees.DataSource = dt
    End Sub

    ''' <summary>
    ''' Reads the document's PT55 row into the text boxes and records in bEdit whether that row
    ''' exists. Without a row, it proposes a sequence number from the next_pt55_number counter and
    ''' the PT55SeqNumberFormat template. SavePT55Info advances that counter only when it inserts.
    ''' </summary>
    Public Sub LoadPT55Info()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim rd As OleDbDataReader
        Dim strSQL As String
        Dim strSeq As String
        Dim strExemp As String
        Dim strMemo As String
        Dim strParcel As String
        Dim strRN As String

        Dim strSeqDefault As String = GetOption("PT55SeqNumberFormat")
        ' An unset format reduces the template to the [inc] tag alone, so the proposed sequence
        ' number is the counter by itself.
        If strSeqDefault = "" Then strSeqDefault = "[inc]"

        strSQL = "SELECT * FROM PT55 WHERE DocID = " & iDocID
        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader

        If rd.Read Then
            ' In edit mode the stored values are shown as they are; the template and the
            ' 10-character cut below apply only to a proposed number.
            strSeq = rd("SeqNumber")
            strParcel = rd("ParcelNo")
            strRN = rd("RN")
            strExemp = rd("ExemptionNo")
            strMemo = rd("Memo")
            bEdit = True
        Else
            strSeq = GetOption("next_pt55_number")
            strSeq = ReplaceTag(strSeqDefault, "[inc]", strSeq)
            ' Only the first 10 characters are kept; a template and counter that together make 12
            ' characters lose the last 2.
            If strSeq.Length > 10 Then strSeq = strSeq.Substring(0, 10)
            bEdit = False
        End If
        'autofill
        txtSequenceNumber.Text = strSeq
        ' In the new-record branch the parcel, RN, exemption and memo variables were never
        ' assigned and are still Nothing here, so these boxes receive no stored value.
        txtParcelNumber.Text = strParcel
        txtRN.Text = strRN
        txtExemption.Text = strExemp
        txtMemo.Text = strMemo

        rd.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the DataSet both reports bind to: PT55Docs, OtherGrantors, OtherGrantees and Legals,
    ''' each child table related to PT55Docs by DocID. Legals with Sort up to 3 are joined into
    ''' LegalInfo on the main row, within about 400 characters. Legals that do not fit go to the
    ''' Legals table for the attachment. Other parties also go to the attachment when there are two
    ''' or more of a kind. One connection and one command serve every query and are closed at the
    ''' end.
    ''' </summary>
    Public Function GetReportData() As DataSet
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection
        Dim adp As New OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow
        Dim rowPT55, row55 As DataRow
        Dim strSQL, strMemo As String
        Dim info As CustomerInfo
        Dim strLegals As String = ""
        Dim strLegal As String
        Dim strLot, strBlock, strSub, strCity, strTwp, strRge, strSec, strLeg, strNotes As String
        Dim strCustom1, strCustom2, strCustom3 As String
        Dim intLegalsLength As Integer = 0
        Dim intLegals As Integer

        strLot = ""
        strBlock = ""
        strSub = ""
        strCity = ""
        strTwp = ""
        strRge = ""
        strSec = ""
        strLeg = ""
        strNotes = ""
        strCustom1 = ""
        strCustom2 = ""
        strCustom3 = ""

        intLegals = 0

        cn.ConnectionString = DBConStr
        cn.Open()
        cmd = New OleDbCommand()
        cmd.Connection = cn

        'Get transfer fee
        Dim dTransFee As String = GetPT55TransFee(cn, iDocID)

        'get document values
        strSQL = "SELECT Documents.DocID, Documents.DocNumber, Documents.RecordDateTime, " & _
                "DocInstruments.Book, DocInstruments.Page, " & _
                "PT55.SeqNumber, PT55.ParcelNo, PT55.RN, PT55.ExemptionNo, PT55.Memo AS PT55Memo, " & _
                "Documents.Notes, " & _
                "Instruments.Name AS Instrument, Documents.Consideration, Documents.DocumentDate, " & _
                "Grantees.PartyName AS Grantee, " & _
                "Grantors.PartyName as Grantor, " & _
                "GrantorAddresses.Address1 AS GrantorAdd1, " & _
                "GrantorAddresses.Address2 AS GrantorAdd2, " & _
                "GrantorAddresses.City AS GrantorCity, " & _
                "GrantorAddresses.State AS GrantorState, " & _
                "GrantorAddresses.Zip As GrantorZip, " & _
                "GranteeAddresses.Address1 AS GranteeAdd1, " & _
                "GranteeAddresses.Address2 AS GranteeAdd2, " & _
                "GranteeAddresses.City AS GranteeCity, " & _
                "GranteeAddresses.State AS GranteeState, " & _
                "GranteeAddresses.Zip AS GranteeZip " & _
                "FROM Documents " & _
                "INNER JOIN DocInstruments " & _
                "ON Documents.DocID = DocInstruments.DocID " & _
                "INNER JOIN PT55 " & _
                "ON Documents.DocID = PT55.DocID " & _
                "INNER JOIN Instruments " & _
                "ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "AND DocInstruments.IsPrimary = " & SQL_TRUE & " " & _
                "LEFT JOIN Parties AS Grantors " & _
                "ON Documents.DocID = Grantors.DocID " & _
                "AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
                "LEFT JOIN PartyAddresses AS GrantorAddresses " & _
                "ON Grantors.PartyID = GrantorAddresses.PartyID " & _
                "LEFT JOIN Parties AS Grantees " & _
                "ON Documents.DocID = Grantees.DocID " & _
                "AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                "LEFT JOIN PartyAddresses AS GranteeAddresses " & _
                "ON Grantees.PartyID = GranteeAddresses.PartyID " & _
                "WHERE Documents.DocID = " & iDocID

        ' The inner joins mean no row comes back unless the document has a PT55 row and a primary
        ' instrument. The left joins bring in only the grantor and grantee with SortOrder 1 and
        ' their addresses; these columns are DBNull when absent.
        cmd.CommandText = SQLCompat(strSQL)
        adp.SelectCommand = cmd
        ' The adapter uses the connection already open above, and the table's columns take the
        ' SELECT aliases as names.
        adp.Fill(dt)
        Application.DoEvents()

        'process DT
        dt.Columns.Add("Memo")
        ' These added columns are filled by the loops below; the reports read them by these names.
        dt.Columns.Add("GrantorInfo")
        dt.Columns.Add("OtherGrantor")
        dt.Columns.Add("OtherGrantorInfo")
        dt.Columns.Add("GranteeInfo")
        dt.Columns.Add("OtherGrantee")
        dt.Columns.Add("OtherGranteeInfo")
        dt.Columns.Add("LegalInfo")
        dt.Columns.Add("TransferFee")

        ' Fills the added columns of each main-query row; the transfer fee is the same value for
        ' every row.
        For Each row In dt.Rows
            'Transfer Fee
            row("TransferFee") = dTransFee

            'Memo Description - document notes or pt-55 info memo
            If GetOption("PT55_docnotes_memo") = "yes" Then
                ' Only the exact option value "yes" selects the document notes. Any other value,
                ' including an unset option, falls to the memo saved on this form.
                row("Memo") = row("Notes") & ""
            Else
                row("Memo") = row("PT55Memo") & ""
            End If

            'Grantor Info
            info = New CustomerInfo
            ' Name is left empty here; the grantor's name is already in the Grantor column from
            ' the query.
            info.Name = ""
            info.Address1 = row("GrantorAdd1") & ""
            info.Address2 = row("GrantorAdd2") & ""
            info.City = row("GrantorCity") & ""
            info.State = row("GrantorState") & ""
            info.Zip = row("GrantorZip") & ""
            row("GrantorInfo") = FormatAddress(info)

            'Grantee Info
            info = New CustomerInfo
            info.Name = ""
            info.Address1 = row("GranteeAdd1") & ""
            info.Address2 = row("GranteeAdd2") & ""
            info.City = row("GranteeCity") & ""
            info.State = row("GranteeState") & ""
            info.Zip = row("GranteeZip") & ""
            row("GranteeInfo") = FormatAddress(info)

            'Legal Info

            strSQL = "SELECT Legals.Block, Legals.Lot, Legals.Twp, " & _
                "Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, Legals.Custom1, " & _
                "Legals.Custom2, Legals.Custom3, " & _
                "SubdivisionName, CityName " & _
                "FROM Legals LEFT JOIN Subdivisions " & _
                "ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                "LEFT JOIN Cities ON Legals.CityID = Cities.CityID " & _
                "WHERE Legals.DocID = " & iDocID & " AND Legals.Sort <= 3 " & _
                "ORDER BY Sort"
            cmd.CommandText = SQLCompat(strSQL)
            rd = cmd.ExecuteReader

            'process legal data
            Do While rd.Read
                ' Both limits are checked before a legal is added, so the text can pass 400
                ' characters by up to one legal's length; the code after the loop removes that
                ' overrun. Rows read after a limit is reached are skipped.
                If strLegals.Length < 400 And intLegals < 3 Then
                    ' PT55LegalFormat is a template. Each tag such as [lot] or [block] is replaced
                    ' below by its label option plus the value, or by nothing when the value is
                    ' empty.
                    strLegal = GetOption("PT55LegalFormat")
                    'lot
                    If rd("Lot") & "" <> "" Then
                        ' Example: with the lot label option "Lot " and a Lot value of 7, the
                        ' [lot] tag becomes "Lot 7".
                        strLot = GetOption("PT55_lbl_lot") & rd("Lot")
                    Else
                        strLot = ""
                    End If
                    ' Trimming after every replacement removes the spaces left at either end when
                    ' a tag at the start or end of the template was empty.
                    strLegal = Trim(strLegal.Replace("[lot]", strLot))
                    'block
                    If rd("Block") & "" <> "" Then
                        strBlock = GetOption("PT55_lbl_block") & rd("Block")
                    Else
                        strBlock = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[block]", strBlock))
                    'sub
                    If rd("SubdivisionName") & "" <> "" Then
                        strSub = GetOption("PT55_lbl_sub") & rd("SubdivisionName")
                    Else
                        strSub = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[sub]", strSub))
                    'city
                    If rd("CityName") & "" <> "" Then
                        strCity = GetOption("PT55_lbl_city") & rd("CityName")
                    Else
                        strCity = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[city]", strCity))
                    'twp
                    If rd("Twp") & "" <> "" Then
                        strTwp = GetOption("PT55_lbl_twp") & rd("Twp")
                    Else
                        strTwp = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[twp]", strTwp))
                    'rge
                    If rd("rge") & "" <> "" Then
                        strRge = GetOption("PT55_lbl_rge") & rd("Rge")
                    Else
                        strRge = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[rge]", strRge))
                    'sec
                    If rd("Sec") & "" <> "" Then
                        strSec = GetOption("PT55_lbl_sec") & rd("Sec")
                    Else
                        strSec = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[sec]", strSec))
                    'legal
                    If rd("Legal") & "" <> "" Then
                        strLeg = GetOption("PT55_lbl_legal") & rd("Legal")
                    Else
                        strLeg = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[legal]", strLeg))
                    'Custom1
                    If rd("Custom1") & "" <> "" Then
                        strCustom1 = GetOption("legal_custom1_label") & rd("Custom1")
                    Else
                        strCustom1 = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[custom1]", strCustom1))
                    'Custom2
                    If rd("Custom2") & "" <> "" Then
                        strCustom2 = GetOption("legal_custom2_label") & rd("Custom2")
                    Else
                        strCustom2 = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[custom2]", strCustom2))
                    'Custom3
                    If rd("Custom3") & "" <> "" Then
                        strCustom3 = GetOption("legal_custom3_label") & rd("Custom3")
                    Else
                        strCustom3 = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[custom3]", strCustom3))
                    'notes
                    If rd("notes") & "" <> "" Then
                        strNotes = GetOption("PT55_lbl_notes") & rd("Notes")
                    Else
                        strNotes = ""
                    End If
                    strLegal = Trim(strLegal.Replace("[notes]", strNotes))
                    ' Each legal ends with two line breaks, four characters in all, which separate
                    ' it from the next legal.
                    strLegal = strLegal & vbCrLf & vbCrLf
                    strLegals &= strLegal
                    ' intLegals counts the legals placed in LegalInfo; the attachment query later
                    ' skips Sort values up to this count.
                    intLegals += 1
                End If
            Loop
            ' The reader must be closed before the same command runs the next query on this
            ' connection.
            rd.Close()

            'trim the last two vbCrLf's
            If strLegals.EndsWith(vbCrLf) Then strLegals = Microsoft.VisualBasic.Left(strLegals, strLegals.Length - 4)

            'if strLegals exceeds 400 chars, trim the last [Legal] that was entered
            If strLegals.Length > 400 Then
                'make sure there are at least 2 legals in the string
                If strLegals.Contains(vbCrLf & vbCrLf) Then
                    ' LastIndexOf finds the last separator, the one in
                    ' front of the final legal, so the cut drops that whole legal. Example: three
                    ' legals of 150 chars each join to 150+4+150+4+150 = 458 chars, and the cut
                    ' keeps the first two.
                    strLegals = Microsoft.VisualBasic.Left(strLegals, strLegals.LastIndexOf(vbCrLf & vbCrLf))
                    'subtract from the count of inserted legals so the attachment picks up correctly
                    intLegals -= 1
                End If
            End If

            ' Trim removes any spaces or line breaks left at either end of the joined legals.
            row("LegalInfo") = Trim(strLegals)

        Next
        ' The reports bind to this table by the name PT55Docs, and the relations below look it up
        ' by that name.
        dt.TableName = "PT55Docs"
        ds.Tables.Add(dt)

        'Other grantors
        dt = New DataTable
        ' Grantors after the first, those with SortOrder above 1, with their address when one
        ' exists.
        strSQL = "SELECT DocID, PartyName, 'Grantor' AS PartyType, " & _
                "Address1, Address2, City, State, Zip " & _
                "FROM Parties LEFT OUTER JOIN PartyAddresses " & _
                "ON Parties.PartyID = PartyAddresses.PartyID " & _
                "WHERE PartyType = 1 AND SortOrder > 1 AND DocID = " & _
                iDocID & " ORDER BY SortOrder "
        cmd.CommandText = strSQL
        ' The adapter's SelectCommand is cmd itself, so changing its text is enough to change what
        ' Fill runs.
        adp.Fill(dt)
        Application.DoEvents()
        dt.TableName = "OtherGrantors"
        ds.Tables.Add(dt)

        'loop through grantors and add info
        For Each rowPT55 In dt.Rows
            ' With exactly one other grantor, its name and address go on the main row. With two or
            ' more, the main row shows a pointer to the attachment and bRunAttachment is set. row
            ' still refers to the last PT55Docs row left by the loop above.
            If dt.Rows.Count = 1 Then
                row("OtherGrantor") = rowPT55("PartyName") & ""
                info = New CustomerInfo
                info.Name = ""
                info.Address1 = rowPT55("Address1") & ""
                info.Address2 = rowPT55("Address2") & ""
                info.City = rowPT55("City") & ""
                info.State = rowPT55("State") & ""
                info.Zip = rowPT55("ZIP") & ""
                row("OtherGrantorInfo") = FormatAddress(info)
            ElseIf dt.Rows.Count > 1 Then
                row("OtherGrantor") = "[More...see attachment]"
                row("OtherGrantorInfo") = ""
                bRunAttachment = True
            End If
        Next
        ' Links OtherGrantors rows to their PT55Docs row by DocID. Both tables must already be in
        ' ds when the relation is added.
        ds.Relations.Add("AttachedGrantors", _
                ds.Tables("PT55Docs").Columns("DocID"), _
                ds.Tables("OtherGrantors").Columns("DocID"))

        'other grantees
        dt = New DataTable
        ' Grantees after the first, those with SortOrder above 1, with their address when one
        ' exists.
        strSQL = "SELECT DocID, PartyName, 'Grantee' AS PartyType, " & _
                "Address1, Address2, City, State, Zip " & _
                "FROM Parties LEFT OUTER JOIN PartyAddresses " & _
                "ON Parties.PartyID = PartyAddresses.PartyID " & _
                "WHERE PartyType = 2 AND SortOrder > 1 AND DocID = " & _
                iDocID & " ORDER BY SortOrder"
        cmd.CommandText = strSQL
        adp.Fill(dt)
        Application.DoEvents()
        dt.TableName = "OtherGrantees"
        ds.Tables.Add(dt)

        'loop through grantee and add info
        For Each row55 In dt.Rows
            ' Same rule as for grantors: one other grantee fills the main row, and two or more
            ' send all of them to the attachment.
            If dt.Rows.Count = 1 Then
                row("OtherGrantee") = row55("PartyName")
                info = New CustomerInfo
                info.Name = ""
                info.Address1 = row55("Address1") & ""
                info.Address2 = row55("Address2") & ""
                info.City = row55("City") & ""
                info.State = row55("State") & ""
                info.Zip = row55("ZIP") & ""
                row("OtherGranteeInfo") = FormatAddress(info)
            ElseIf dt.Rows.Count > 1 Then
                row("OtherGrantee") = "[More...see attachment]"
                row("OtherGranteeInfo") = ""
                bRunAttachment = True
            End If
        Next
        ds.Relations.Add("AttachedGrantees", _
                ds.Tables("PT55Docs").Columns("DocID"), _
                ds.Tables("OtherGrantees").Columns("DocID"))

        'Legals
        dt = New DataTable
        ' DocID is declared Int32; LegalDescription, added by name only, is a String column.
        dt.Columns.Add("DocID", GetType(System.Int32))
        dt.Columns.Add("LegalDescription")

        strLegal = ""
        strSQL = "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, " & _
                "Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, Legals.Custom1, " & _
                "Legals.Custom2, Legals.Custom3, " & _
                "SubdivisionName, CityName " & _
                "FROM Legals LEFT JOIN Subdivisions " & _
                "ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                "LEFT JOIN Cities ON Legals.CityID = Cities.CityID " & _
                "WHERE Legals.DocID = " & iDocID & " " & _
                "AND Legals.Sort > " & intLegals & " " & _
                "ORDER BY Sort"
        ' Selects the legals that did not go into LegalInfo, those whose Sort is greater than
        ' intLegals. Example: with Sort values 1, 2 and 3, if the 400-character rule dropped the
        ' third legal, intLegals is 2, and Sort 3 onward lands here.
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader
        Do While rd.Read
            ' Same template filling as for LegalInfo. Here the lot-to-notes replacements are not
            ' trimmed one by one, and notes are replaced before the custom tags. Trimming starts
            ' with the custom tags and is applied once more when the text is stored.
            strLegal = GetOption("PT55LegalFormat")
            'lot
            If rd("Lot") & "" <> "" Then
                strLot = GetOption("PT55_lbl_lot") & rd("Lot")
            Else
                strLot = ""
            End If
            strLegal = strLegal.Replace("[lot]", strLot)
            'block
            If rd("Block") & "" <> "" Then
                strBlock = GetOption("PT55_lbl_block") & rd("Block")
            Else
                strBlock = ""
            End If
            strLegal = strLegal.Replace("[block]", strBlock)
            'sub
            If rd("SubdivisionName") & "" <> "" Then
                strSub = GetOption("PT55_lbl_sub") & rd("SubdivisionName")
            Else
                strSub = ""
            End If
            strLegal = strLegal.Replace("[sub]", strSub)
            'city
            If rd("CityName") & "" <> "" Then
                strCity = GetOption("PT55_lbl_city") & rd("CityName")
            Else
                strCity = ""
            End If
            strLegal = strLegal.Replace("[city]", strCity)
            'twp
            If rd("Twp") & "" <> "" Then
                strTwp = GetOption("PT55_lbl_twp") & rd("Twp")
            Else
                strTwp = ""
            End If
            strLegal = strLegal.Replace("[twp]", strTwp)
            'rge
            If rd("rge") & "" <> "" Then
                strRge = GetOption("PT55_lbl_rge") & rd("Rge")
            Else
                strRge = ""
            End If
            strLegal = strLegal.Replace("[rge]", strRge)
            'sec
            If rd("Sec") & "" <> "" Then
                strSec = GetOption("PT55_lbl_sec") & rd("Sec")
            Else
                strSec = ""
            End If
            strLegal = strLegal.Replace("[sec]", strSec)
            'legal
            If rd("Legal") & "" <> "" Then
                strLeg = GetOption("PT55_lbl_legal") & rd("Legal")
            Else
                strLeg = ""
            End If
            strLegal = strLegal.Replace("[legal]", strLeg)

            'notes
            If rd("notes") & "" <> "" Then
                strNotes = GetOption("PT55_lbl_notes") & rd("Notes")
            Else
                strNotes = ""
            End If
            strLegal = strLegal.Replace("[notes]", strNotes)

            'Custom1
            If rd("Custom1") & "" <> "" Then
                strCustom1 = GetOption("legal_custom1_label") & rd("Custom1")
            Else
                strCustom1 = ""
            End If
            strLegal = Trim(strLegal.Replace("[custom1]", strCustom1))

            'Custom2
            If rd("Custom2") & "" <> "" Then
                strCustom2 = GetOption("legal_custom2_label") & rd("Custom2")
            Else
                strCustom2 = ""
            End If
            strLegal = Trim(strLegal.Replace("[custom2]", strCustom2))

            'Custom3
            If rd("Custom3") & "" <> "" Then
                strCustom3 = GetOption("legal_custom3_label") & rd("Custom3")
            Else
                strCustom3 = ""
            End If
            strLegal = Trim(strLegal.Replace("[custom3]", strCustom3))

            'Add to dt
            row = dt.NewRow
            row("DocID") = rd("DocID")
            row("LegalDescription") = Trim(strLegal)
            dt.Rows.Add(row)
        Loop
        rd.Close()

        Application.DoEvents()

        dt.TableName = "Legals"
        ds.Tables.Add(dt)

        ' Any leftover legal means an attachment is needed, and the main report is told that
        ' legals are attached.
        If dt.Rows.Count > 0 Then
            bRunAttachment = True
            bMoreLegals = True
        End If

        ' Links the leftover legals to their PT55Docs row by DocID, the same way as the party
        ' tables.
        ds.Relations.Add("AttachedLegals", _
                ds.Tables("PT55Docs").Columns("DocID"), _
                ds.Tables("Legals").Columns("DocID"))

        adp.Dispose()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        Return ds

    End Function

    ''' <summary>
    ''' Runs the main PT55 report and, when GetReportData set bRunAttachment, the attachment report.
    ''' It appends the attachment pages to the main document and shows the result in a preview
    ''' window inside the main form. GetReportData is called once per report, so each binds its own
    ''' DataSet and the queries run twice. The flags are read only after both calls.
    ''' </summary>
    Public Sub DoReport(ByVal Preview As Boolean)
        Dim rpt As New rptPT55
        Dim rptA As New rptPT55Attachment
        Dim frm As New frmPreview
        Dim i As Integer

        rpt.DataSource = GetReportData()
        rptA.DataSource = GetReportData()

        'hook em up
        rpt.DataMember = "PT55Docs"
        rptA.DataMember = "PT55Docs"

        'we need this for the main report
        rpt.AttachedLegals = bMoreLegals

        'run the report to create the pages within the ARDocument object
        rpt.Run()

        ' The attachment runs only when GetReportData found something for it; otherwise only the
        ' main pages are shown.
        If bRunAttachment = True Then
            rptA.Run()
            ' Pages are appended in index order, from 0 to Count - 1, so the attachment keeps its
            ' own page order after the main report's pages.
            For i = 0 To rptA.Document.Pages.Count - 1
                rpt.Document.Pages.Add(rptA.Document.Pages(i))
            Next
        End If

        Application.DoEvents()

        ' The viewer gets the main document, which now also holds any appended attachment pages.
        frm.arView.Document = rpt.Document

        frm.Text = "PT-55 Preview"
        ' MdiParent makes the preview a child window of the main form, like the document windows.
        frm.MdiParent = MainForm
        frm.Show()

    End Sub

    ''' <summary>
    ''' Writes the text box values to PT55, updating when bEdit is True and inserting otherwise,
    ''' then rewrites PT55PartyNames from both grids. The grid tables come from the Load or Refresh
    ''' methods, so one of each must have run first. Text values pass through SQLSafe before they
    ''' are placed between quotes.
    ''' </summary>
    Public Sub SavePT55Info()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim strSQL As String
        Dim strSeq As String
        Dim strExemp As String
        Dim strMemo As String
        Dim strParcel As String
        Dim strRN As String
        Dim dt As DataTable
        Dim row As DataRow

        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn

        strSeq = txtSequenceNumber.Text & ""
        strExemp = txtExemption.Text & ""
        strRN = txtRN.Text & ""
        strParcel = txtParcelNumber.Text & ""
        strMemo = txtMemo.Text & ""

        If bEdit = True Then
            ' Update
            strSQL = "UPDATE PT55 SET " & _
                    "[SeqNumber] = '" & SQLSafe(strSeq, False) & "', " & _
                    "[ParcelNo] = '" & SQLSafe(strParcel, False) & "', " & _
                    "[RN] = '" & SQLSafe(strRN, False) & "', " & _
                    "[ExemptionNo] = '" & SQLSafe(strExemp, False) & "', " & _
                    "[Memo] = '" & SQLSafe(strMemo, False) & "' " & _
                    "WHERE [DocID] = " & iDocID
            cmd.CommandText = SQLCompat(strSQL)
            cmd.ExecuteNonQuery()

            'to update, delete and re-enter
            strSQL = "DELETE FROM PT55PartyNames " & _
                "WHERE PartyID IN " & _
                "(SELECT PartyID FROM Parties WHERE DocID = " & iDocID & ")"
            ' Stored names for all of the document's parties are removed here and written again
            ' from the grids below, so after a save the grids are what is stored.
            cmd.CommandText = SQLCompat(strSQL)
            cmd.ExecuteNonQuery()

        Else

            'insert
            strSQL = "INSERT INTO PT55 (" & _
                "[DocID], " & _
                "[SeqNumber], " & _
                "[ParcelNo], " & _
                "[RN], " & _
                "[ExemptionNo], " & _
                "[Memo]) " & _
                "VALUES (" & _
                iDocID & ", " & _
                "'" & SQLSafe(strSeq, False) & "', " & _
                "'" & SQLSafe(strParcel, False) & "', " & _
                "'" & SQLSafe(strRN, False) & "', " & _
                "'" & SQLSafe(strExemp, False) & "', " & _
                "'" & SQLSafe(strMemo, False) & "')"
            cmd.CommandText = SQLCompat(strSQL)
            cmd.ExecuteNonQuery()

            ' Val reads the number of the sequence as typed, from where the format puts [inc], so
            ' the counter follows what was saved rather than what was proposed. Example: "1045"
            ' sets the next number to 1046, "12A" gives 13, and with the format "PT-[inc]",
            ' "PT-1045" gives 1046. The counter only moves on the first save of a document.
            strSeq = Val(Mid(txtSequenceNumber.Text, InStr(GetOption("PT55SeqNumberFormat") & "[inc", "[inc"))) + 1
            ' SetOption stores the counter value that LoadPT55Info proposes for the next new PT55
            ' record.
            SetOption("next_pt55_number", strSeq)

        End If

        'Update Partynames with grids
        dt = DirectCast(gcGrantors.DataSource, DataTable)
        ' Each grid row becomes one PT55PartyNames row keyed by PartyID. Edits made in the grid
        ' are in this DataTable because the grid is bound to it.
        For Each row In dt.Rows
            strSQL = "INSERT INTO PT55PartyNames (PartyID, FirstName, LastName) " & _
                "VALUES (" & row("PartyID") & ", '" & SQLSafe(row("FirstName") & "", False) & "', '" & SQLSafe(row("LastName") & "", False) & "')"
            cmd.CommandText = SQLCompat(strSQL)
            cmd.ExecuteNonQuery()
        Next

        ' Grantee names are written the same way as the grantor names above.
        dt = DirectCast(gcGrantees.DataSource, DataTable)
        For Each row In dt.Rows
            strSQL = "INSERT INTO PT55PartyNames (PartyID, FirstName, LastName) " & _
                "VALUES (" & row("PartyID") & ", '" & SQLSafe(row("FirstName") & "", False) & "', '" & SQLSafe(row("LastName") & "", False) & "')"
            cmd.CommandText = SQLCompat(strSQL)
            cmd.ExecuteNonQuery()
        Next

        cmd.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves first because GetReportData inner-joins PT55; a document without a saved PT55 row
    ''' would give the report no main row. The form closes once the preview window is shown.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        SavePT55Info()
        'do the export
        If chkExport.Checked Then
            DoExport()
        End If

        Application.DoEvents()

        Call DoReport(True)
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        'unload form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same save and optional export as Preview, without building a report; the form then closes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        'do the postback
        SavePT55Info()
        'do the export
        If chkExport.Checked Then
            DoExport()
        End If
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        'unload form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports for the month and year of the document's record date, as read when the form loaded.
    ''' </summary>
    Public Sub DoExport()
        ExportPT55(dtRecorded.Month, dtRecorded.Year)
    End Sub


    ''' <summary>
    ''' Rebuilds both grids from the party names, discarding the stored and any unsaved name splits;
    ''' nothing reaches the database until Save or Preview.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call RefreshGrantees()
        Call RefreshGrantors()
    End Sub

    ''' <summary>
    ''' Like LoadGrantors, but always splits the party name at its first comma. It ignores any
    ''' stored PT55PartyNames values, even though the query still selects them.
    ''' </summary>
    Sub RefreshGrantors()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim dt As New DataTable
        Dim row As DataRow
        Dim strSQL As String
        Dim strName As String
        Dim strFirst As String
        Dim strLast As String

        dt.Columns.Add("PartyID")
        dt.Columns.Add("Grantors")
        dt.Columns.Add("LastName")
        dt.Columns.Add("FirstName")

        strSQL = "SELECT Parties.PartyName AS Grantors, " & _
                "PT55PartyNames.LastName AS LastName, " & _
                "PT55PartyNames.FirstName as FirstName, " & _
                "Parties.PartyID " & _
                "FROM Parties LEFT JOIN PT55PartyNames " & _
                "ON Parties.PartyID = PT55PartyNames.PartyID " & _
                "WHERE DocID = " & iDocID & " AND PartyType = 1 " & _
                "ORDER BY SortOrder"
        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader

        Do While rd.Read
            strName = rd("Grantors") & ""
            strLast = rd("LastName") & ""
            strFirst = rd("FirstName") & ""
            'regular person name format (LNFN) or business name
            If strName.IndexOf(",") < 0 Then
                strLast = strName
                strFirst = ""
            Else
                strLast = Microsoft.VisualBasic.Left(strName, strName.IndexOf(",")) & ""
                strFirst = Microsoft.VisualBasic.Right(strName, strName.Length - (strName.IndexOf(",") + 1)) & ""
            End If
            'trim each
            strLast = Trim(strLast)
            strFirst = Trim(strFirst)

            row = dt.NewRow
            row.Item("Grantors") = rd("Grantors")
            row.Item("PartyID") = rd("PartyID")
            row("LastName") = strLast
            row("FirstName") = strFirst
            dt.Rows.Add(row)
        Loop

        rd.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        gcGrantors.DataSource = dt

    End Sub

    ''' <summary>
    ''' Like LoadGrantees, but every grantee name is split again from the party name, and stored
    ''' splits are ignored.
    ''' </summary>
    Sub RefreshGrantees()
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim dt As New DataTable
        Dim row As DataRow
        Dim strSQL As String
        Dim strName As String
        Dim strFirst As String
        Dim strLast As String

        dt.Columns.Add("PartyID")
        dt.Columns.Add("Grantees")
        dt.Columns.Add("LastName")
        dt.Columns.Add("FirstName")

        strSQL = "SELECT Parties.PartyName AS Grantees, " & _
                "PT55PartyNames.LastName AS LastName, " & _
                "PT55PartyNames.FirstName as FirstName, " & _
                "Parties.PartyID " & _
                "FROM Parties LEFT JOIN PT55PartyNames " & _
                "ON Parties.PartyID = PT55PartyNames.PartyID " & _
                "WHERE DocID = " & _
                iDocID & " AND PartyType = 2 " & _
                "ORDER BY SortOrder"
        cn.ConnectionString = DBConStr
        cn.Open()

        cmd.Connection = cn
        cmd.CommandText = SQLCompat(strSQL)
        rd = cmd.ExecuteReader

        Do While rd.Read
            strName = rd("Grantees") & ""
            strLast = rd("LastName") & ""
            strFirst = rd("FirstName") & ""
            'regular person name format (LNFN) or business name
            If strName.IndexOf(",") < 0 Then
                strLast = strName
                strFirst = ""
            Else
                strLast = Microsoft.VisualBasic.Left(strName, strName.IndexOf(",")) & ""
                strFirst = Microsoft.VisualBasic.Right(strName, strName.Length - (strName.IndexOf(",") + 1)) & ""
            End If
            'trim each
            strLast = Trim(strLast)
            strFirst = Trim(strFirst)

            row = dt.NewRow
            row.Item("Grantees") = rd("Grantees")
            row.Item("PartyID") = rd("PartyID")
            row("LastName") = strLast
            row("FirstName") = strFirst
            dt.Rows.Add(row)
        Loop

        rd.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        ' The new table replaces the grid source; the next SavePT55Info writes these splits over
        ' the stored ones.
        gcGrantees.DataSource = dt

    End Sub
End Class
End Namespace
