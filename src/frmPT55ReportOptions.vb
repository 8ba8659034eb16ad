Namespace BrateNo
Public Class frmPT55ReportOptions
    ''' <summary>
    ''' DocID of the active document window, captured at load; it stays 0 when that window is not a
    ''' frmDocument, and radCurrent is enabled only when it is non-zero.
    ''' </summary>
    Dim iDocID As Integer
    ''' <summary>
    ''' Record date read from the same document window at load.
    ''' </summary>
    Dim dtRecorded As DateTime
    ''' <summary>
    ''' GetReportData sets this once for each PT55 row it processes, so after the call it holds the
    ''' outcome for the last row only; DoReport reads it to decide whether to run and append the
    ''' attachment report.
    ''' </summary>
    Dim bRunAttachment As Boolean = False
    ''' <summary>
    ''' DoReport reads this to set the visibility of lblExtraLegals on the main report.
    ''' </summary>
    Dim bMoreLegals As Boolean = False
    ''' <summary>
    ''' Cleared at the start of DoReport and set when the date range matches no documents; the
    ''' preview and Enter handlers close the form only while it is False, so the user can pick
    ''' another range.
    ''' </summary>
    Dim bReprompt As Boolean

    ''' <summary>
    ''' Binds cboMonth to twelve rows pairing a month number with its English name. The names matter
    ''' because GetDocList and GetReportData build a parseable date string from cboMonth.Text, not
    ''' from the selected value. MonthValue is an Int32 column, so each string literal is converted
    ''' to an integer when it is assigned.
    ''' </summary>
    Public Sub LoadMonths()
        Dim dt As New DataTable
        Dim dr As DataRow

        dt.Columns.Add("MonthValue", GetType(Int32))
        dt.Columns.Add("MonthName")

        dr = dt.NewRow
        dr.Item("MonthValue") = "1"
        dr.Item("MonthName") = "January"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "2"
        dr.Item("MonthName") = "February"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "3"
        dr.Item("MonthName") = "March"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "4"
        dr.Item("MonthName") = "April"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "5"
        dr.Item("MonthName") = "May"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "6"
        dr.Item("MonthName") = "June"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "7"
        dr.Item("MonthName") = "July"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "8"
        dr.Item("MonthName") = "August"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr.Item("MonthValue") = "9"
        dr.Item("MonthName") = "September"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("MonthValue") = "10"
        dr.Item("MonthName") = "October"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("MonthValue") = "11"
        dr.Item("MonthName") = "November"
        dt.Rows.Add(dr)


        dr = dt.NewRow
        dr.Item("MonthValue") = "12"
        dr.Item("MonthName") = "December"
        dt.Rows.Add(dr)


        ' ValueMember exposes the numeric month, which the load handler uses to preselect the
        ' current month.
        cboMonth.DataSource = dt
        cboMonth.DisplayMember = "MonthName"
        cboMonth.ValueMember = "MonthValue"
    End Sub

    ''' <summary>
    ''' Lists each distinct year that has recorded documents, newest first, so the year list offers
    ''' only years with data. Only DisplayMember is set, and callers read cboYear.Text, which is the
    ''' year as displayed. The method opens and closes its own connection.
    ''' </summary>
    Public Sub LoadYears()
        Dim ssql As String
        Dim Con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader
        Dim dtReg As New DataTable
        Dim daReg As New OleDb.OleDbDataAdapter

        Con.ConnectionString = DBConStr
        Con.Open()
        cmd.Connection = Con

        ssql = "SELECT DISTINCT YEAR(RecordDateTime) AS RecYear FROM Documents ORDER BY RecYear DESC"
        ' The query text goes through SQLCompat before it runs, and the same converted text is
        ' written to the debug output.
        cmd.CommandText = SQLCompat(ssql)
        Debug.WriteLine(SQLCompat(ssql))

        daReg.SelectCommand = cmd
        daReg.Fill(dtReg)

        cboYear.DataSource = dtReg
        cboYear.DisplayMember = "RecYear"

        cmd.Dispose()
        Con.Close()
        Con.Dispose()

    End Sub

    ''' <summary>
    ''' Builds the DataSet for one document: PT55Docs from the main join, plus four child tables
    ''' (Attachment, OtherGrantors, OtherGrantees, Legals) linked to it by DocID. One connection and
    ''' one command are reused for every query, so each data reader must be closed before the next
    ''' ExecuteReader. DocID is an untyped parameter and is concatenated straight into the SQL text.
    ''' </summary>
    Public Function GetReportData(ByVal DocID) As DataSet
        Dim Con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim rdr, rdr2 As OleDb.OleDbDataReader
        Dim dr, dr2 As DataRow
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim SSQL As String


        Dim dateStart, dateEnd As DateTime
        Dim DateString As String

        Dim dtGrantors As New DataTable
        Dim dtGrantees As New DataTable
        Dim dtLegal As New DataTable
        Dim dtAtt As New DataTable
        Dim bHasGrantors As Boolean
        Dim bHasGrantees As Boolean
        Dim bHasLegals As Boolean
        Dim iBookPage, iBookPageGrantee As Integer
        Dim iCntr As Integer
        Dim IGrantor, Igrantee As Integer
        Dim drAtt, drLegal As DataRow
        Dim Info As CustomerInfo

        Dim AdditionalLegalInfo As String
        Dim LegalFormat As String
        Dim BlockVal As String
        Dim LotVal As String
        Dim SubVal As String
        Dim CityVal As String
        Dim TwpVal As String
        Dim RgeVal As String
        Dim SecVal As String
        Dim LegalVal As String
        Dim NotesVal As String


        Dim sWhere As String
        Dim sCustom1, sCustom2, sCustom3 As String


        sWhere = ""
        iCntr = 0

        LegalFormat = ""
        BlockVal = ""
        LotVal = ""
        SubVal = ""
        CityVal = ""
        TwpVal = ""
        SecVal = ""
        RgeVal = ""
        LegalVal = ""

        sCustom1 = ""
        sCustom2 = ""
        sCustom3 = ""
        NotesVal = ""

        'Get the date values from the user input
        Con.ConnectionString = DBConStr
        Con.Open()
        cmd.Connection = Con
        ' Date.Parse and DateValue throw on text they cannot read, and no handler is present in
        ' this method.
        If radMonth.Checked Then
            DateString = cboMonth.Text & " 1, " & cboYear.Text
            dateStart = Date.Parse(DateString)
            dateEnd = dateStart.AddMonths(1)
            dateEnd = dateEnd.AddSeconds(-1)
        ElseIf radDay.Checked Then
            DateString = txtDateStart.Text
            dateStart = DateValue(DateString)
            dateEnd = dateStart.AddDays(1)
            dateEnd = dateEnd.AddSeconds(-1)
        End If

        ' Only the month and day options add the DocID filter, and the main query below ends in
        ' "WHERE " followed by sWhere.
        If radMonth.Checked Or radDay.Checked Then
            sWhere = "Documents.DocID = " & DocID
        End If

        'This block is for getting the data to populate the file
        SSQL = "SELECT Documents.DocID, Documents.DocNumber, " & _
                "Documents.RecordDateTime, DocInstruments.Book, " & _
                "DocInstruments.Page, " & _
                "PT55.SeqNumber, PT55.ParcelNo, PT55.RN, " & _
                "PT55.ExemptionNo, PT55.Memo AS PT55Memo, " & _
                "Documents.Notes, Instruments.Name AS Instrument, " & _
                "Documents.Consideration, Documents.DocumentDate, " & _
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
                "INNER JOIN DocInstruments ON " & _
                "Documents.DocID = DocInstruments.DocID " & _
                "INNER JOIN PT55 ON " & _
                "Documents.DocID = PT55.DocID " & _
                "INNER JOIN Instruments ON " & _
                     "DocInstruments.InstrumentID = Instruments.InstrumentID AND " & _
                     "DocInstruments.IsPrimary = <TRUE /> " & _
                "LEFT JOIN Parties AS Grantors ON " & _
                     "Documents.DocID = Grantors.DocID AND " & _
                     "Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
                     "LEFT JOIN PartyAddresses AS GrantorAddresses ON " & _
                     "Grantors.PartyID = GrantorAddresses.PartyID " & _
                "LEFT JOIN Parties AS Grantees ON " & _
                     "Documents.DocID = Grantees.DocID AND " & _
                     "Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                     "LEFT JOIN PartyAddresses AS GranteeAddresses ON " & _
                     "Grantees.PartyID = GranteeAddresses.PartyID " & _
             "WHERE " & sWhere

        ' Inner joins to PT55 and to the primary instrument drop a document that lacks either.
        ' Left joins bring in the first grantor and first grantee (SortOrder 1) with their
        ' addresses, so a missing party leaves those columns null. A document with several PT55
        ' rows, or a first party with several addresses, yields several rows, and each one is
        ' handled separately by the loop below.
        cmd.CommandText = SQLCompat(SSQL)
        da.SelectCommand = cmd
        da.Fill(dt)
        ' Lets the form repaint while the per-document queries run.
        Application.DoEvents()

        ' These columns are added after Fill, start as DBNull in every row, and are filled in by
        ' the loop below; Attachment stays null unless legals spill over to the attachment.
        dt.Columns.Add("Memo")
        dt.Columns.Add("GrantorInfo")
        dt.Columns.Add("OtherGrantor")
        dt.Columns.Add("OtherGrantorInfo")
        dt.Columns.Add("GranteeInfo")
        dt.Columns.Add("OtherGrantee")
        dt.Columns.Add("OtherGranteeInfo")
        dt.Columns.Add("LegalInfo")
        dt.Columns.Add("TransferFee")
        dt.Columns.Add("Attachment")

        'Getting the other grantors
        dtGrantors.Columns.Add("DocID", GetType(Int32))
        ' Child tables key on an Int32 DocID to match the relations added at the end; values
        ' copied in as text are converted when they are assigned.
        dtGrantors.Columns.Add("PartyName")
        dtGrantors.Columns.Add("PartyType")
        dtGrantors.Columns.Add("Address1")
        dtGrantors.Columns.Add("Address2")
        dtGrantors.Columns.Add("City")
        dtGrantors.Columns.Add("State")
        dtGrantors.Columns.Add("Zip")

        'Getting the other grantees
        dtGrantees.Columns.Add("DocID", GetType(Int32))
        dtGrantees.Columns.Add("PartyName")
        dtGrantees.Columns.Add("PartyType")
        dtGrantees.Columns.Add("Address1")
        dtGrantees.Columns.Add("Address2")
        dtGrantees.Columns.Add("City")
        dtGrantees.Columns.Add("State")
        dtGrantees.Columns.Add("Zip")

        'Getting the legal info
        dtLegal.Columns.Add("DocID", GetType(Int32))
        dtLegal.Columns.Add("Block")
        dtLegal.Columns.Add("Lot")
        dtLegal.Columns.Add("Twp")
        dtLegal.Columns.Add("Rge")
        dtLegal.Columns.Add("Sec")
        dtLegal.Columns.Add("Legal")
        dtLegal.Columns.Add("Notes")
        dtLegal.Columns.Add("SubdivisionName")
        dtLegal.Columns.Add("CityName")
        dtLegal.Columns.Add("LegalDescription")

        'Getting the attachment info
        dtAtt.Columns.Add("DocID", GetType(Int32))
        ' Receives one row per main row, copying the PT55 fields and memo so the attachment report
        ' can show them.
        dtAtt.Columns.Add("SeqNumber")
        dtAtt.Columns.Add("ParcelNo")
        dtAtt.Columns.Add("RN")
        dtAtt.Columns.Add("ExemptionNo")
        dtAtt.Columns.Add("Memo")
        dtAtt.Columns.Add("RecordDateTime")

        ' For each row: transfer fee, memo, first-party addresses, second parties, main-page legal
        ' text, then the overflow parties and legals for the attachment. The three b-flags are
        ' reset for each row so they describe only that row's spill-over.
        For Each dr In dt.Rows
            bHasGrantors = False
            bHasGrantees = False
            bHasLegals = False

            ' Holds the row's DocID, converted from text to Integer, and is used as the DocID in
            ' every query below, the grantee and legal lookups included.
            IGrantor = dr.Item("DocID") & ""
            ' Passes the already open connection, so the fee lookup runs on the same connection as
            ' this method's queries.
            dr.Item("TransferFee") = GetPT55TransFee(Con, IGrantor)

            AdditionalLegalInfo = ""
            iCntr = 0
            ' The option chooses whether the memo comes from the document notes or from the PT55
            ' memo; the & "" turns a null into an empty string.
            If GetOption("PT55_docnotes_memo") = "yes" Then
                dr.Item("Memo") = dr.Item("Notes") & ""
            Else
                dr.Item("Memo") = dr.Item("PT55Memo") & ""
            End If

            'this builds the grantor, grantee info because it's the same for all returned cases
            Info = New CustomerInfo
            Info.Name = ""
            ' The & "" on each field turns nulls into empty strings before FormatAddress, and Name
            ' is left blank because the party name has its own column.
            Info.Address1 = dr.Item("GrantorAdd1") & ""
            Info.Address2 = dr.Item("GrantorAdd2") & ""
            Info.City = dr.Item("GrantorCity") & ""
            Info.State = dr.Item("GrantorState") & ""
            Info.Zip = dr.Item("GrantorZip") & ""

            dr.Item("GrantorInfo") = FormatAddress(Info)

            Info = New CustomerInfo
            Info.Name = ""
            Info.Address1 = dr.Item("GranteeAdd1") & ""
            Info.Address2 = dr.Item("GranteeAdd2") & ""
            Info.City = dr.Item("GranteeCity") & ""
            Info.State = dr.Item("GranteeState") & ""
            Info.Zip = dr.Item("GranteeZip") & ""

            dr.Item("GranteeInfo") = FormatAddress(Info)


            'get the additional grantors
            SSQL = "SELECT DocID, PartyName, 'Grantor' AS PartyType, " & _
                    "Address1, Address2, City, State, Zip, SortOrder " & _
                    "FROM Parties LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                    "WHERE PartyType = 1 AND SortOrder > 1 " & _
                    "AND DocID = " & IGrantor & " ORDER BY SortOrder"

            ' Reads every grantor after the first, in SortOrder. The row with SortOrder 2 fills
            ' OtherGrantor and its address and sets iBookPage to 2; any other row overwrites both
            ' with the attachment marker and sets iBookPage to 1. Example: grantors at 1, 2 and 3
            ' end with the marker and iBookPage 1, so the attachment query takes 2 and 3; grantors
            ' at 1 and 2 end with the name and iBookPage 2.
            cmd.CommandText = SSQL
            rdr = cmd.ExecuteReader

            While rdr.Read
                If rdr.Item("SortOrder") = 2 Then
                    dr.Item("OtherGrantor") = rdr.Item("PartyName") & ""

                    Info = New CustomerInfo
                    Info.Name = ""
                    Info.Address1 = rdr.Item("Address1") & ""
                    Info.Address2 = rdr.Item("Address2") & ""
                    Info.City = rdr.Item("City") & ""
                    Info.State = rdr.Item("State") & ""
                    Info.Zip = rdr.Item("ZIP") & ""

                    dr.Item("OtherGrantorInfo") = FormatAddress(Info)

                    iBookPage = 2
                Else
                    dr.Item("OtherGrantor") = "[More...see attachment]"
                    dr.Item("OtherGrantorInfo") = ""
                    iBookPage = 1
                End If
            End While

            ' An OleDb connection allows only one open data reader, so this Close must come before
            ' the next ExecuteReader on the shared command.
            rdr.Close()

            'get the additional grantees
            SSQL = "SELECT DocID, PartyName, 'Grantee' AS PartyType, " & _
                    "Address1, Address2, City, State, Zip, SortOrder " & _
                    "FROM Parties LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                    "WHERE PartyType = 2 AND SortOrder > 1 " & _
                    "AND DocID = " & IGrantor & " ORDER BY SortOrder"

            ' Same rule as for grantors: SortOrder 2 fills OtherGrantee and sets iBookPageGrantee
            ' to 2, and any later grantee replaces it with the marker and sets it to 1.
            cmd.CommandText = SSQL
            rdr = cmd.ExecuteReader

            While rdr.Read
                If rdr.Item("SortOrder") = 2 Then
                    dr.Item("OtherGrantee") = rdr.Item("PartyName") & ""

                    Info = New CustomerInfo
                    Info.Name = ""
                    Info.Address1 = rdr.Item("Address1") & ""
                    Info.Address2 = rdr.Item("Address2") & ""
                    Info.City = rdr.Item("City") & ""
                    Info.State = rdr.Item("State") & ""
                    Info.Zip = rdr.Item("ZIP") & ""

                    dr.Item("OtherGranteeInfo") = FormatAddress(Info)

                    iBookPageGrantee = 2
                Else
                    dr.Item("OtherGrantee") = "[More...see attachment]"
                    dr.Item("OtherGranteeInfo") = ""
                    iBookPageGrantee = 1
                End If
            End While

            rdr.Close()

            'get the possible legal info
            SSQL = "SELECT Legals.Block, Legals.Lot, Legals.Twp, Legals.Rge, Legals.Sec, " & _
                    "Legals.Legal, Legals.Notes, " & _
                    "Legals.Custom1, Legals.Custom2, Legals.Custom3, " & _
                    "SubdivisionName, CityName " & _
                    "FROM Legals LEFT JOIN Subdivisions ON " & _
                    "Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                    "LEFT JOIN Cities ON Legals.CityID = Cities.CityID " & _
                    "WHERE Legals.DocID = " & IGrantor & _
                    " AND Legals.Sort <= 3 ORDER BY Sort"

            ' Takes legals with Sort up to 3 for the main page. A legal is added only while the
            ' text so far is under 400 characters and fewer than three have been added. Because
            ' the check runs before the append, the last legal added can push the total past 400,
            ' and that case is trimmed after the loop.
            cmd.CommandText = SQLCompat(SSQL)
            rdr = cmd.ExecuteReader

            While rdr.Read
                If AdditionalLegalInfo.Length < 400 And iCntr < 3 Then
                    ' PT55LegalFormat is a template with bracketed tokens. Each token is replaced
                    ' by its configured label plus the value, or by nothing when the value is
                    ' empty, and the result is trimmed of spaces after each replacement.
                    LegalFormat = GetOption("PT55LegalFormat")

                    If Not (rdr.Item("Lot") & "" = "") Then
                        LotVal = GetOption("PT55_lbl_lot") & rdr.Item("Lot")
                    Else
                        LotVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[lot]", LotVal))

                    If Not (rdr.Item("Block") & "" = "") Then
                        BlockVal = GetOption("PT55_lbl_block") & rdr.Item("Block")
                    Else
                        BlockVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[block]", BlockVal))

                    If Not (rdr.Item("SubdivisionName") & "" = "") Then
                        SubVal = GetOption("PT55_lbl_sub") & rdr.Item("SubdivisionName")
                    Else
                        SubVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[sub]", SubVal))

                    If Not (rdr.Item("CityName") & "" = "") Then
                        CityVal = GetOption("PT55_lbl_city") & rdr.Item("CityName")
                    Else
                        CityVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[city]", CityVal))

                    If Not (rdr.Item("Twp") & "" = "") Then
                        TwpVal = GetOption("PT55_lbl_twp") & rdr.Item("Twp")
                    Else
                        TwpVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[twp]", TwpVal))

                    If Not (rdr.Item("rge") & "" = "") Then
                        RgeVal = GetOption("PT55_lbl_rge") & rdr.Item("Rge")
                    Else
                        RgeVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[rge]", RgeVal))

                    If Not (rdr.Item("Sec") & "" = "") Then
                        SecVal = GetOption("PT55_lbl_sec") & rdr.Item("Sec")
                    Else
                        SecVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[sec]", SecVal))

                    If Not (rdr.Item("Legal") & "" = "") Then
                        LegalVal = GetOption("PT55_lbl_legal") & rdr.Item("Legal")
                    Else
                        LegalVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[legal]", LegalVal))

                    If Not (rdr.Item("Custom1") & "" = "") Then
                        sCustom1 = GetOption("legal_custom1_label") & rdr.Item("Custom1")
                    Else
                        sCustom1 = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[custom1]", sCustom1))

                    If Not (rdr.Item("Custom2") & "" = "") Then
                        sCustom2 = GetOption("legal_custom2_label") & rdr.Item("Custom2")
                    Else
                        sCustom2 = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[custom2]", sCustom2))

                    If Not (rdr.Item("Custom3") & "" = "") Then
                        sCustom3 = GetOption("legal_custom3_label") & rdr.Item("Custom3")
                    Else
                        sCustom3 = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[custom3]", sCustom3))

                    If Not (rdr.Item("notes") & "" = "") Then
                        NotesVal = GetOption("PT55_lbl_notes") & rdr.Item("Notes")
                    Else
                        NotesVal = ""
                    End If
                    LegalFormat = Trim(LegalFormat.Replace("[notes]", NotesVal))

                    'Instead of having the carriage return/line feed showing up as a "box", make them substituted output
                    LegalFormat = LegalFormat + vbCrLf & vbCrLf

                    ' Each legal ends with two CrLf pairs, four characters, so legals are
                    ' separated by a blank line.
                    AdditionalLegalInfo = AdditionalLegalInfo + LegalFormat

                    ' Counts the legals placed on the main page; it becomes the Sort cutoff for
                    ' the attachment legal query.
                    iCntr = iCntr + 1
                End If
            End While
            rdr.Close()

            ' Drops the separator after the last legal, which is exactly the four characters of
            ' the two CrLf pairs.
            If AdditionalLegalInfo.EndsWith(vbCrLf) Then
                AdditionalLegalInfo = Strings.Left(AdditionalLegalInfo, AdditionalLegalInfo.Length - 4)
            End If

            ' Example: three legals of 150 characters make 154 + 154 + 154 = 462, which becomes
            ' 458 after the strip and is still over 400. Cutting at the last CrLf drops the third
            ' legal and leaves 306 characters. iCntr falls from 3 to 2, so the attachment query
            ' (Sort > 2) lists that legal instead, provided Sort runs 1, 2, 3.
            If AdditionalLegalInfo.Length > 400 Then
                If AdditionalLegalInfo.Contains(vbCrLf) Then
                    AdditionalLegalInfo = Strings.Left(AdditionalLegalInfo, AdditionalLegalInfo.LastIndexOf(vbCrLf))
                    iCntr = iCntr - 1
                End If
            End If

            ' The main page shows this text, which is at most the legals kept after the length
            ' cut.
            dr.Item("LegalInfo") = Trim(AdditionalLegalInfo)

            'get the attachment items:
            drAtt = dtAtt.NewRow
            ' One attachment row per main row, keyed by the same DocID so the Attachments relation
            ' links them.
            drAtt.Item("DocID") = dr.Item("DocID")
            drAtt.Item("SeqNumber") = dr.Item("SeqNumber") & ""
            drAtt.Item("ParcelNo") = dr.Item("ParcelNo") & ""
            drAtt.Item("RN") = dr.Item("RN") & ""
            drAtt.Item("ExemptionNo") = dr.Item("ExemptionNo") & ""
            drAtt.Item("Memo") = dr.Item("Memo") & ""
            drAtt.Item("RecordDateTime") = dr.Item("RecordDateTime") & ""
            dtAtt.Rows.Add(drAtt)

            ' Uses the value the SortOrder loop above left. With 1, every grantor from SortOrder 2
            ' onward goes to OtherGrantors, because the main page shows only the marker. With 2,
            ' only grantors above SortOrder 2 go, and the ordered loop above ended on 2, so none
            ' are left. With 0, the query is skipped.
            If iBookPage > 0 Then
                'make sure there are more than 2 records to get...
                'get the rest of the additional grantors
                SSQL = "SELECT DocID, PartyName, 'Grantor' AS PartyType, " & _
                        "Address1, Address2, City, State, Zip " & _
                        "FROM Parties LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                        "WHERE PartyType = 1 AND SortOrder > " & iBookPage & " AND DocID = " & IGrantor & " " & _
                        "ORDER BY SortOrder "

                cmd.CommandText = SSQL
                rdr = cmd.ExecuteReader
                Application.DoEvents()

                While rdr.Read
                    dr2 = dtGrantors.NewRow
                    ' The reader value is turned into text and converted back to Int32 by the
                    ' DocID column.
                    dr2.Item("DocID") = rdr.Item("DocID") & ""
                    dr2.Item("PartyName") = rdr.Item("PartyName") & ""
                    dr2.Item("PartyType") = rdr.Item("PartyType") & ""
                    dr2.Item("Address1") = rdr.Item("Address1") & ""
                    dr2.Item("Address2") = rdr.Item("Address2") & ""
                    dr2.Item("City") = rdr.Item("City") & ""
                    dr2.Item("State") = rdr.Item("State") & ""
                    dr2.Item("Zip") = rdr.Item("Zip") & ""

                    dtGrantors.Rows.Add(dr2)
                    ' Marks that at least one grantor spilled over, which turns on bRunAttachment
                    ' for this row.
                    bHasGrantors = True
                End While
                rdr.Close()
            End If

            ' Same cutoff rule as for grantors, using iBookPageGrantee.
            If iBookPageGrantee > 0 Then
                'get the rest of the additional grantees
                SSQL = "SELECT DocID, PartyName, 'Grantee' AS PartyType, " & _
                        "Address1, Address2, City, State, Zip " & _
                        "FROM Parties LEFT OUTER JOIN PartyAddresses ON Parties.PartyID = PartyAddresses.PartyID " & _
                        "WHERE PartyType = 2 AND SortOrder > " & iBookPageGrantee & " AND DocID = " & IGrantor & " " & _
                        "ORDER BY SortOrder"

                cmd.CommandText = SSQL
                rdr = cmd.ExecuteReader

                While rdr.Read
                    dr2 = dtGrantees.NewRow
                    dr2.Item("DocID") = rdr.Item("DocID") & ""
                    dr2.Item("PartyName") = rdr.Item("PartyName") & ""
                    dr2.Item("PartyType") = rdr.Item("PartyType") & ""
                    dr2.Item("Address1") = rdr.Item("Address1") & ""
                    dr2.Item("Address2") = rdr.Item("Address2") & ""
                    dr2.Item("City") = rdr.Item("City") & ""
                    dr2.Item("State") = rdr.Item("State") & ""
                    dr2.Item("Zip") = rdr.Item("Zip") & ""

                    dtGrantees.Rows.Add(dr2)
                    bHasGrantees = True
                End While
                rdr.Close()
            End If


            'this block gets the information for the attachment's legal descriptions
            Application.DoEvents()
            ' Builds the attachment's legal rows: every legal not already shown on the main page
            ' becomes its own row rather than being joined into one string.
            LegalFormat = ""

            SSQL = "SELECT Legals.DocID, Legals.Block, Legals.Lot, " & _
                    "Legals.Twp, Legals.Rge, Legals.Sec, " & _
                    "Legals.Legal, Legals.Notes, " & _
                    "Legals.Custom1, Legals.Custom2, Legals.Custom3, " & _
                    "SubdivisionName, CityName " & _
                    "FROM Legals LEFT JOIN Subdivisions ON " & _
                    "Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                    "LEFT JOIN Cities ON Legals.CityID = Cities.CityID " & _
                    "WHERE Legals.DocID = " & IGrantor & _
                    " AND Legals.Sort > " & iCntr & _
                    " ORDER BY Sort"

            ' Lists every legal with Sort above iCntr, the number shown on the main page, so each
            ' legal appears in one place only when the Sort numbers run from 1 without gaps.
            cmd.CommandText = SQLCompat(SSQL)
            rdr = cmd.ExecuteReader


            While rdr.Read
                drLegal = dtLegal.NewRow

                ' Same template and labels as the main-page pass. Here only the results of the
                ' custom tokens are trimmed, and each legal becomes its own row.
                LegalFormat = GetOption("PT55LegalFormat")

                If Not (rdr.Item("Lot") & "" = "") Then
                    LotVal = GetOption("PT55_lbl_lot") & rdr.Item("Lot")
                Else
                    LotVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[lot]", LotVal)

                If Not (rdr.Item("Block") & "" = "") Then
                    BlockVal = GetOption("PT55_lbl_block") & rdr.Item("Block")
                Else
                    BlockVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[block]", BlockVal)

                If Not (rdr.Item("SubdivisionName") & "" = "") Then
                    SubVal = GetOption("PT55_lbl_sub") & rdr.Item("SubdivisionName")
                Else
                    SubVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[sub]", SubVal)

                If Not (rdr.Item("CityName") & "" = "") Then
                    CityVal = GetOption("PT55_lbl_city") & rdr.Item("CityName")
                Else
                    CityVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[city]", CityVal)

                If Not (rdr.Item("Twp") & "" = "") Then
                    TwpVal = GetOption("PT55_lbl_twp") & rdr.Item("Twp")
                Else
                    TwpVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[twp]", TwpVal)

                If Not (rdr.Item("rge") & "" = "") Then
                    RgeVal = GetOption("PT55_lbl_rge") & rdr.Item("Rge")
                Else
                    RgeVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[rge]", RgeVal)

                If Not (rdr.Item("Sec") & "" = "") Then
                    SecVal = GetOption("PT55_lbl_sec") & rdr.Item("Sec")
                Else
                    SecVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[sec]", SecVal)

                If Not (rdr.Item("Legal") & "" = "") Then
                    LegalVal = GetOption("PT55_lbl_legal") & rdr.Item("Legal")
                Else
                    LegalVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[legal]", LegalVal)

                If Not (rdr.Item("notes") & "" = "") Then
                    NotesVal = GetOption("PT55_lbl_notes") & rdr.Item("Notes")
                Else
                    NotesVal = ""
                End If
                LegalFormat = LegalFormat.Replace("[notes]", NotesVal)

                If Not (rdr.Item("Custom1") & "" = "") Then
                    sCustom1 = GetOption("legal_custom1_label") & rdr.Item("Custom1")
                Else
                    sCustom1 = ""
                End If
                LegalFormat = Trim(LegalFormat.Replace("[custom1]", sCustom1))

                If Not (rdr.Item("Custom2") & "" = "") Then
                    sCustom2 = GetOption("legal_custom2_label") & rdr.Item("Custom2")
                Else
                    sCustom2 = ""
                End If
                LegalFormat = Trim(LegalFormat.Replace("[custom2]", sCustom2))

                If Not (rdr.Item("Custom3") & "" = "") Then
                    sCustom3 = GetOption("legal_custom3_label") & rdr.Item("Custom3")
                Else
                    sCustom3 = ""
                End If
                LegalFormat = Trim(LegalFormat.Replace("[custom3]", sCustom3))

                ' Each legal row carries the DocID so the AttachedLegals relation ties it to its
                ' main row.
                drLegal.Item("DocID") = rdr.Item("DocID")
                drLegal.Item("LegalDescription") = Trim(LegalFormat)
                dtLegal.Rows.Add(drLegal)
                bHasLegals = True

            End While

            rdr.Close()

            Application.DoEvents()

            'See if this is the Attachment data
            If bHasGrantors Or bHasGrantees Or bHasLegals Then
                'This Document should have an attachment..
                bRunAttachment = True
            Else
                bRunAttachment = False
            End If

            ' Only spilled legals set this marker; spilled parties are marked through OtherGrantor
            ' and OtherGrantee instead.
            If bHasLegals Then
                dr.Item("Attachment") = "[More...see attachment]"
            End If

        Next

        ' These table names are the DataMember used by DoReport and the names the relations below
        ' refer to.
        dt.TableName = "PT55Docs"
        ds.Tables.Add(dt)

        dtAtt.TableName = "Attachment"
        ds.Tables.Add(dtAtt)

        dtGrantors.TableName = "OtherGrantors"
        ds.Tables.Add(dtGrantors)

        dtGrantees.TableName = "OtherGrantees"
        ds.Tables.Add(dtGrantees)

        dtLegal.TableName = "Legals"
        ds.Tables.Add(dtLegal)

        'set relations so the parties and legals can display in subreports in the
        'DataDynamics report.
        ds.Relations.Add("Attachments", ds.Tables("PT55Docs").Columns("DocID"), ds.Tables("Attachment").Columns("DocID"), False)
        ' The relations are added without constraints, so PT55Docs.DocID need not be unique.
        ' The child DocID columns are Int32 to match the parent column type.
        ds.Relations.Add("AttachedGrantors", ds.Tables("PT55Docs").Columns("DocID"), ds.Tables("OtherGrantors").Columns("DocID"), False)
        ds.Relations.Add("AttachedGrantees", ds.Tables("PT55Docs").Columns("DocID"), ds.Tables("OtherGrantees").Columns("DocID"), False)
        ds.Relations.Add("AttachedLegals", ds.Tables("PT55Docs").Columns("DocID"), ds.Tables("Legals").Columns("DocID"), False)

        ' The connection is closed only after all readers above have been closed.
        da.Dispose()
        cmd.Dispose()

        Con.Close()
        Con.Dispose()


        Return ds

    End Function

    ''' <summary>
    ''' Builds one combined document. For each DocID from GetDocList it creates a fresh DataSet,
    ''' rptPT55 and rptPT55Attachment, runs them, and appends their pages to the blank master
    ''' report. It then shows the master in frmPreview as an MDI child of MainForm. No handler is
    ''' present here for errors from the queries or the date parsing.
    ''' </summary>
    Public Sub DoReport(ByVal Preview As Boolean)
        Dim ds As DataSet
        Dim rpt As rptPT55
        Dim rptAttach As rptPT55Attachment
        Dim frmPrev As frmPreview
        Dim dr As DataRow
        Dim rptMaster As New rptBlank
        Dim iDoc As Integer
        Dim dt As DataTable
        Dim itmp As Integer

        frmPrev = New frmPreview
        ' Starts the master with no pages so that only this run's pages are shown.
        rptMaster.Document.Pages.Clear()
        ' Cleared before the search, so a run that finds documents lets the callers close the
        ' form.
        bReprompt = False
        dt = GetDocList()
        If dt.Rows.Count > 0 Then

            'we have records returned for the filter
            For Each dr In dt.Rows
                ' GetDocList's DocID column has no type and holds text, so CInt converts it back
                ' to an integer.
                iDoc = CInt(dr.Item("DocID"))
                ds = GetReportData(iDoc)
                rpt = New rptPT55
                rptAttach = New rptPT55Attachment

                ' Both reports read the same DataSet, so the attachment shows the same document as
                ' the main page.
                rpt.DataSource = ds
                rptAttach.DataSource = ds

                rpt.DataMember = "PT55Docs"
                rptAttach.DataMember = "PT55Docs"

                rpt.Run()

                ' AddRange appends this document's main pages after those of earlier documents,
                ' keeping them in GetDocList order.
                rptMaster.Document.Pages.AddRange(rpt.Document.Pages)

                'we have to show the attachment if there are more legals to show
                'also if there are more parties/grantors that had to be displayed on the attachment page
                If bMoreLegals Then
                    'This will show in one document and not the next
                    rpt.lblExtraLegals.Visible = True
                Else
                    rpt.lblExtraLegals.Visible = False
                End If

                ' bRunAttachment was set by the GetReportData call for this DocID, so the
                ' attachment pages follow that document's main pages.
                If bRunAttachment Then
                    rptAttach.Run()
                    For itmp = 0 To rptAttach.Document.Pages.Count - 1
                        rptMaster.Document.Pages.Add(rptAttach.Document.Pages(itmp))
                    Next
                End If
            Next

            Application.DoEvents()

            ' The preview shows the combined master document, not any single report.
            frmPrev.arView.Document = rptMaster.Document
            frmPrev.Text = "PT-55 Preview"
            frmPrev.MdiParent = MainForm
            frmPrev.Show()

        Else
            ' An empty range leaves the form open: bReprompt stops the callers from closing it.
            MessageBox.Show("No records found")
            bReprompt = True
        End If

    End Sub

    ''' <summary>
    ''' Turns the date group and both buttons off when Locked is True and back on when it is False;
    ''' DoEvents lets the change paint before any long work that follows.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim lblState As Boolean

        lblState = Not (Locked)

        gbDate.Enabled = lblState
        btnCancel.Enabled = lblState
        btnPreview.Enabled = lblState

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Enter in the day box runs the report the same way the preview button does; DoEvents lets the
    ''' wait cursor appear before the queries start.
    ''' </summary>
    Private Sub txtDateStart_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDateStart.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            DoReport(True)
            Me.Cursor = Cursors.Default
            If bReprompt = False Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        ' Reformats the typed text with AutoFormatDate when focus leaves, so GetDocList and
        ' GetReportData parse the reformatted text.
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub radMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonth.CheckedChanged
        'if radmonth is selected then the day text box should then be disabled
        'or visa versa
        cboMonth.Enabled = radMonth.Checked
        cboYear.Enabled = radMonth.Checked
    End Sub

    ''' <summary>
    ''' Enables the day box only for the day option; when it is enabled, focuses it and sets the
    ''' selection length to the length of its text.
    ''' </summary>
    Private Sub radDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDay.CheckedChanged
        Dim sDateText As String

        txtDateStart.Enabled = radDay.Checked

        If txtDateStart.Enabled Then
            sDateText = txtDateStart.Text
            txtDateStart.Focus()
            txtDateStart.SelectionLength = sDateText.Length
        End If
    End Sub

    ''' <summary>
    ''' Runs once when the form opens: it captures the active document, syncs control states with
    ''' the option buttons, fills the lists and sets defaults.
    ''' </summary>
    Private Sub frmPT55ReportOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmDoc As frmDocument

        ' The Name check comes before the assignment, so frmDoc is set only from a document
        ' window.
        If MainForm.ActiveMdiChild IsNot Nothing AndAlso MainForm.ActiveMdiChild.Name = "frmDocument" Then
            frmDoc = MainForm.ActiveMdiChild
            iDocID = CInt(frmDoc.lDocID)
            dtRecorded = frmDoc.dtRecordDate.DateTime
        End If

        cboMonth.Enabled = radMonth.Checked
        cboYear.Enabled = radMonth.Checked

        txtDateStart.Enabled = radDay.Checked

        radCurrent.Enabled = iDocID <> 0

        ' Defaults the day box to today's date.
        txtDateStart.Text = Now.Date
        LoadMonths()
        ' Runs after LoadMonths so the bound list exists, and selects the current month by its
        ' number.
        cboMonth.SelectedValue = Month(Now).ToString
        LoadYears()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The month and day options run DoReport; any other choice opens frmPT55Report. The form then
    ''' closes unless bReprompt is set. On the frmPT55Report path, bReprompt keeps whatever value
    ''' the last DoReport call left.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If radMonth.Checked Or radDay.Checked Then
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            DoReport(True)
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        Else
            Application.DoEvents()

            Dim tmpfrmpt As New frmPT55Report

            tmpfrmpt.Show()

        End If
        If bReprompt = False Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the DocIDs of documents that have a PT55 row and were recorded within the chosen
    ''' month or day. The single DocID column has no type, so the values are stored as text. An
    ''' empty table tells DoReport that nothing matched.
    ''' </summary>
    Public Function GetDocList() As DataTable
        Dim Con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim rdr As OleDb.OleDbDataReader
        Dim dt As DataTable


        Dim dateStart, dateEnd As DateTime
        Dim dr As DataRow
        Dim DateString As String
        Dim sWhere As String
        Dim sSQL As String
        Dim sFeeList As String

        sWhere = ""

        'build the datatable that will hold the docid values
        dt = New DataTable
        dt.Columns.Add("DocID")

        'Get the date values from the user input
        If radMonth.Checked Then
            ' Example: choosing March builds "March 1, " plus the year, which parses to midnight
            ' on the first of March. Adding a month and subtracting one second makes the range end
            ' one second before midnight on the first of April.
            DateString = cboMonth.Text & " 1, " & cboYear.Text
            dateStart = Date.Parse(DateString)
            dateEnd = dateStart.AddMonths(1)
            dateEnd = dateEnd.AddSeconds(-1)
        ElseIf radDay.Checked Then
            ' A day range runs from midnight of the entered day to 23:59:59 of the same day.
            DateString = txtDateStart.Text
            dateStart = DateValue(DateString)
            dateEnd = dateStart.AddDays(1)
            dateEnd = dateEnd.AddSeconds(-1)
        End If

        ' Both bounds are inclusive. The dates are written with ToString, which uses the current
        ' culture, inside <DT> markers, and the statement is run only after passing through
        ' SQLCompat.
        sWhere = "Documents.RecordDateTime >= <DT>" & dateStart.ToString & "</DT> AND " & _
            "Documents.RecordDateTime <= <DT>" & dateEnd.ToString & "</DT> "

        'with the provided date range, get the list of the DocIDs
        sSQL = "SELECT DISTINCT Documents.DocID FROM Documents INNER JOIN PT55 ON " & _
                "Documents.Docid = PT55.DocID " & _
                "WHERE " & sWhere

        ' A document with more than one PT55 row comes back only once.
        Debug.WriteLine("Doc list: " & SQLCompat(sSQL))

        ' Uses its own connection, separate from the one GetReportData opens.
        Con.ConnectionString = DBConStr
        Con.Open()
        cmd.Connection = Con

        cmd.CommandText = SQLCompat(sSQL)
        rdr = cmd.ExecuteReader

        While rdr.Read
            dr = dt.NewRow
            dr.Item("DocID") = rdr.Item("DocID")
            dt.Rows.Add(dr)
        End While
        rdr.Close()

        cmd.Dispose()
        Con.Close()
        Con.Dispose()

        ' The returned table has one row per matching DocID, and DoReport makes one GetReportData
        ' call per row.
        Return dt
    End Function
End Class
End Namespace
