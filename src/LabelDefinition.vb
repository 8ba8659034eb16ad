' Loads and saves a label layout as XML, fills it with data for one recorded document, and prints
' it through a PrintDocument. Open deserializes a layout into this instance, and PrintDocLabels
' picks a printer from the label type. LoadFields queries the database to build the placeholder
' list and the list of document pages to print. For each page, the print events substitute
' placeholders into every item's Value and draw it. The shared mIsPrinting flag makes
' RenderToGraphics draw substituted values while printing and raw template text otherwise.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports BrateNo.LegalUtil.LegalUtil
Imports ExpEval
Imports System.Text.RegularExpressions

Namespace BrateNo
<Serializable()> Public Class LabelDefinition
    Private mDisplayName As String
    Private mWidth As Double
    Private mHeight As Double
    ''' <summary>
    ''' Items drawn on the first page; with OnePerPage these also serve later pages when
    ''' SecondaryItems is empty.
    ''' </summary>
    Private mPrimaryItems As ArrayList = New ArrayList
    ''' <summary>
    ''' Items drawn on every page after the first when OnePerPage is set.
    ''' </summary>
    Private mSecondaryItems As ArrayList = New ArrayList
    ''' <summary>
    ''' NameValuePair entries whose Name is the literal placeholder text, e.g. "[DocNumber]";
    ''' replaced wholesale by each LoadFields call.
    ''' </summary>
    Private mFields As Collection = New Collection
    Private mOnePerPage As Boolean
    ''' <summary>
    ''' After LoadFields this holds the number of labels to print, not the document's page count,
    ''' which can differ when a page range is used.
    ''' </summary>
    Private mPages As Integer
    ''' <summary>
    ''' Document page number of the label being printed, read from mPageCollection, so it can start
    ''' above 1 for a range.
    ''' </summary>
    Private mCurrentPage As Integer
    ''' <summary>
    ''' Older serialized data lacking this field keeps the value set in SetLabelTypeDefault instead
    ''' of failing to load.
    ''' </summary>
    <OptionalField(VersionAdded:=2)> Private mLabelType As LabelTypeEnum

    
    <OnDeserializing()> _
    Private Sub SetLabelTypeDefault(ByVal sc As StreamingContext)
        'This method will set the mLabelType variable's value to the enums default value. It will obly be called for streaming processes which take iniplace immediately before the streaming begins. By adding this method, any previously serialized/defintions will load with the correct lable type.
        mLabelType = LabelTypeEnum.DocumentLabel
    End Sub

    ''' <summary>
    ''' The element type lets XmlSerializer write and read the untyped ArrayList as LabelItem
    ''' elements; Browsable hides it from property grids.
    ''' </summary>
    <XmlArrayItem(GetType(LabelItem)), System.ComponentModel.Browsable(False)>
    Public Property PrimaryItems() As ArrayList
        Get
            Return mPrimaryItems
        End Get
        Set(value As ArrayList)
            ' Stores the given list reference itself; Open uses this to adopt the deserialized
            ' list.
            mPrimaryItems = value
        End Set
    End Property

    <XmlArrayItem(GetType(LabelItem)), System.ComponentModel.Browsable(False)>
    Public Property SecondaryItems() As ArrayList
        Get
            Return mSecondaryItems
        End Get
        Set(value As ArrayList)
            mSecondaryItems = value
        End Set
    End Property

    Public Property DisplayName() As String
        Get
            Return mDisplayName
        End Get
        Set(value As String)
            mDisplayName = value
        End Set
    End Property

    ''' <summary>
    ''' Measured in inches: PrintDocLabels multiplies by 100 for PaperSize, which takes hundredths
    ''' of an inch, so 4 becomes 400.
    ''' </summary>
    Public Property Width() As Double
        Get
            Return mWidth
        End Get
        Set(value As Double)
            mWidth = value
        End Set
    End Property

    Public Property Height() As Double
        Get
            Return mHeight
        End Get
        Set(value As Double)
            mHeight = value
        End Set
    End Property

    ''' <summary>
    ''' When true, one label is printed per selected document page; when false, PDPrintPage prints a
    ''' single label and stops.
    ''' </summary>
    Public Property OnePerPage() As Boolean
        Get
            Return mOnePerPage
        End Get
        Set(value As Boolean)
            mOnePerPage = value
        End Set
    End Property


    Public Property LabelType() As LabelTypeEnum
        Get
            Return mLabelType
        End Get
        Set(ByVal value As LabelTypeEnum)
            mLabelType = value
        End Set
    End Property

    ''' <summary>
    ''' True only while PrintDocLabels is producing output, so RenderToGraphics shows substituted
    ''' values then and template text at other times.
    ''' </summary>
    <NonSerialized> Dim mIsPrinting As Boolean = False

    ''' <summary>
    ''' Loads the file, then overrides the stored label type from the contract's printer type; a
    ''' printer type matching none of the three keeps the type read from the file.
    ''' </summary>
    Public Function Open(ByVal labelContract As LabelContract) As Boolean
        Open(labelContract.AbsoluteFilePath)

        If labelContract.PrinterType = LabelPrinterType.Primary Then
            mLabelType = LabelTypeEnum.DocumentLabel
        ElseIf labelContract.PrinterType = LabelPrinterType.Secondary Then
            mLabelType = LabelTypeEnum.DocumentLabelSecondary
        ElseIf labelContract.PrinterType = LabelPrinterType.Return Then
            mLabelType = LabelTypeEnum.ReturnLabel
        End If

        Return True
    End Function

    ''' <summary>
    ''' Loads the file and sets the secondary document label type, so PrintDocLabels will read the
    ''' doc_label_printer_secondary option.
    ''' </summary>
    Public Function Open(ByVal fileName As String, ByVal isSecondary As Boolean) As Boolean
        Open(fileName)

        mLabelType = LabelTypeEnum.DocumentLabelSecondary
        Return True
    End Function

    ''' <summary>
    ''' Deserializes into a separate instance and copies its public settings here, so non-serialized
    ''' print state on this object survives while the layout is replaced.
    ''' </summary>
    Public Function Open(ByVal Filename As String) As Boolean
        Dim labelSerializer As New XmlSerializer(Me.GetType)
        Dim labelFile As New FileStream(Filename, FileMode.Open, FileAccess.Read)
        Dim labelDef As LabelDefinition

        Try
            labelDef = labelSerializer.Deserialize(labelFile)
        Finally
            ' Closing in Finally releases the file even when the XML is invalid and Deserialize
            ' throws.
            labelFile.Close()
        End Try

        DisplayName = labelDef.DisplayName
        Height = labelDef.Height
        Width = labelDef.Width
        PrimaryItems = labelDef.PrimaryItems
        SecondaryItems = labelDef.SecondaryItems
        OnePerPage = labelDef.OnePerPage
        LabelType = labelDef.LabelType

        ' Clears any page range left by PrintDocLabelsByRange so a newly opened layout prints all
        ' pages by default.
        mPageRange = False
        Return True
    End Function

    ''' <summary>
    ''' FileMode.Create truncates an existing file, so the whole layout is rewritten from the public
    ''' properties each time.
    ''' </summary>
    Public Overridable Function Save(ByVal Filename As String) As Boolean
        Dim defStream As Stream = File.Open(Filename, FileMode.Create)
        Dim labelSerializer As New XmlSerializer(Me.GetType)
        Dim namespacer As New XmlSerializerNamespaces()

        ' Mapping the empty prefix to the empty namespace keeps the serializer from adding the
        ' default xsi and xsd declarations to the root element.
        namespacer.Add("", "")

        Try
            labelSerializer.Serialize(defStream, Me, namespacer)
            defStream.Flush()
        Finally
            defStream.Close()
            defStream.Dispose()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Page 1 selects PrimaryItems and any other value SecondaryItems. Item positions are in inches
    ''' scaled by the device DPI; with PageUnit set to Pixel in PDPrintPage, Left 0.5 at 203 DPI
    ''' gives 101.5, which CInt rounds to 102.
    ''' </summary>
    Public Overridable Sub RenderToGraphics(ByVal g As Graphics, ByVal Page As Integer)
        Dim b As SolidBrush
        Dim items As ArrayList
        Dim li As LabelItem
        Dim fnt As Font
        Dim style As FontStyle = New FontStyle
        Dim r As Rectangle = New Rectangle
        Dim pen As Pen

        If Page = 1 Then
            items = PrimaryItems
        Else
            items = SecondaryItems
        End If
        For Each li In items
            ' The style is rebuilt per item from the FontStyle flag values: Bold is 1 and Italic
            ' is 2, so both give 3, bold italic.
            style = Nothing

            If li.FontBold Then
                style = style + 1
            End If
            If li.FontItalic Then
                style = style + 2
            End If

            Select Case li.ItemType
                Case LabelItem.LabelItemType.Text
                    b = New SolidBrush(li.FontColor)
                    fnt = New Font(li.FontFace, li.FontSize, style, GraphicsUnit.Point)
                    ' DrawString with a rectangle wraps the text inside the item's bounds instead
                    ' of drawing one unbounded line.
                    r = New Rectangle(CInt(li.Left * g.DpiX), CInt(li.Top * g.DpiY), CInt(li.Width * g.DpiX), CInt(li.Height * g.DpiY))
                    If mIsPrinting = True Then
                        g.DrawString(li.Value, fnt, b, r)
                    Else
                        g.DrawString(li.Text, fnt, b, r)
                    End If
                    fnt.Dispose()
                    b.Dispose()
                Case LabelItem.LabelItemType.Box
                    ' Boxes use a fixed black pen 2 units wide; the item's font settings do not
                    ' affect them.
                    pen = New Pen(Color.Black, 2)
                    r = New Rectangle(CInt(li.Left * g.DpiX), CInt(li.Top * g.DpiY), CInt(li.Width * g.DpiX), CInt(li.Height * g.DpiY))
                    g.DrawRectangle(pen, r)
                    pen.Dispose()
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Each call builds a new PrintDocument and attaches fresh handlers, so handlers do not pile up
    ''' across calls. LoadFields must run before any output because it sets mPages and the page list
    ''' the print events read.
    ''' </summary>
    Public Sub PrintDocLabels(ByVal DocID As Integer, Optional ByVal Preview As Boolean = False, Optional ByVal PageSetup As Boolean = False, Optional ByVal printerDefinition As PrinterDefinition = Nothing)
        Dim pd As New PrintDocument
        Dim prevw As PrintPreviewDialog
        Dim setup As PrintDialog
        Dim printerDef As New PrinterDefinition
        Dim OptionName As String = ""

        ' The workstation option holding the printer settings depends on the label type;
        ' OptionName stays empty when the type matches none of these.
        If Me.LabelType = LabelTypeEnum.DocumentLabel Then
            OptionName = GetOptionByWorkstation("doc_label_printer")
        ElseIf Me.LabelType = LabelTypeEnum.DocumentLabelSecondary Then
            OptionName = GetOptionByWorkstation("doc_label_printer_secondary")
        ElseIf Me.LabelType = LabelTypeEnum.ReturnLabel Then
            OptionName = GetOptionByWorkstation("return_label_printer")
        End If

        ' A supplied PrinterDefinition takes precedence over the workstation option.
        If printerDefinition Is Nothing = False Then
            printerDef = printerDefinition
        Else
            printerDef.SetValue(OptionName)
        End If

        pd.DefaultPageSettings.PrinterSettings.PrinterName = printerDef.PrinterName
        pd.DefaultPageSettings.PaperSource.SourceName = printerDef.PaperSource

        ' Only when the option is exactly "yes" is a custom paper size sent; otherwise the
        ' printer's default size applies.
        If GetOption("send_label_size") = "yes" Then
            pd.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(mWidth * 100), CInt(mHeight * 100))
        End If

        AddHandler pd.BeginPrint, AddressOf Me.PDBeginPrint
        AddHandler pd.PrintPage, AddressOf Me.PDPrintPage

        Me.LoadFields(DocID)

        ' With zero pages (no matching document, a Pages value of 0, or a range wholly past the
        ' last page) nothing is shown or printed.
        If mPages > 0 Then
            mIsPrinting = True

            If Preview = True Then
                prevw = New PrintPreviewDialog
                prevw.Document = pd
                prevw.ShowDialog()
            ElseIf PageSetup = True Then
                setup = New PrintDialog
                setup.PrinterSettings.FromPage = 1
                setup.AllowSomePages = True
                setup.Document = pd
                If setup.ShowDialog = DialogResult.OK Then
                    pd.Print()
                End If
            Else
                pd.Print()
            End If

        End If

        ' Reset after any dialog closes so later rendering, for example in a designer, shows
        ' template text again.
        mIsPrinting = False

    End Sub

    <NonSerialized> Dim mPageRangeMin As Integer
    <NonSerialized> Dim mPageRangeMax As Integer

    ''' <summary>
    ''' The range flag is not cleared here; it stays set for later PrintDocLabels calls on this
    ''' instance until Open runs again.
    ''' </summary>
    Public Sub PrintDocLabelsByRange(ByVal DocID As Integer, ByVal FromPage As Integer, ByVal ToPage As Integer, Optional ByVal printerDefinition As PrinterDefinition = Nothing)
        mPageRangeMin = FromPage
        mPageRangeMax = ToPage
        mPageRange = True
        If printerDefinition IsNot Nothing Then
            PrintDocLabels(DocID, False, False, printerDefinition)
        Else
            PrintDocLabels(DocID)

        End If
    End Sub

    <NonSerialized> Dim mPageIndex As Integer

    ''' <summary>
    ''' BeginPrint fires at the start of each print run, including each preview render, so counting
    ''' restarts at the first entry of mPageCollection.
    ''' </summary>
    Public Sub PDBeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs)
        mPageIndex = 1
    End Sub

    ''' <summary>
    ''' mPageIndex is a 1-based position in mPageCollection. For range 3 to 5 on a 4-page document
    ''' the list is {3, 4} and mPages is 2: the first event prints page 3 with more pages pending,
    ''' the second prints page 4 and ends.
    ''' </summary>
    Public Sub PDPrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        e.Graphics.PageUnit = GraphicsUnit.Pixel

        mCurrentPage = mPageCollection.Item(mPageIndex)

        DoFieldSubstitute()

        If mOnePerPage = True Then
            ' A label with no secondary items reuses the primary layout on every page.
            If mCurrentPage = 1 Or Me.SecondaryItems.Count = 0 Then
                RenderToGraphics(e.Graphics, 1)
            Else
                RenderToGraphics(e.Graphics, 2)
            End If

            If mPageIndex < mPages Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Else
            ' Without OnePerPage a single label is printed using the first page in the list.
            RenderToGraphics(e.Graphics, 1)
            e.HasMorePages = False
        End If

        mPageIndex = mPageIndex + 1
    End Sub

    ''' <summary>
    ''' First recorded page number from DocInstruments.Page; 0 when it is missing or not numeric.
    ''' </summary>
    <NonSerialized> Dim mRecordedPage As Integer
    <NonSerialized> Dim mCurrentRecordedPage As Integer
    ''' <summary>
    ''' Document page numbers to print, in order, rebuilt by LoadFields.
    ''' </summary>
    <NonSerialized> Dim mPageCollection As Collection = New Collection
    <NonSerialized()> Dim mPageRange As Boolean


    ''' <summary>
    ''' Runs two queries on one connection. The first fills document, instrument, department and
    ''' receipt placeholders from the primary instrument row; if no row is found, no document fields
    ''' are added. Option, fee and input entries are added after the connection is closed.
    ''' </summary>
    Private Sub LoadFields(ByVal DocID As Integer)
        Dim con As New OleDbConnection()
        Dim cmd As New OleDbCommand()
        Dim dr As OleDbDataReader
        Dim Fields As New Collection
        Dim UserName As String = ""
        Dim FullName As String = ""
        Dim UserInitials As String = ""
        Dim i As Integer
        Dim sql As String
        Dim DocFees As Double


        sql = "SELECT Documents.DocNumber, Documents.RecordDateTime, Documents.Pages, Documents.FileNumber," _
            & " Documents.ReturnTo, Documents.ReturnAdd1, Documents.ReturnAdd2, Documents.ReturnCity," _
            & " Documents.ReturnState, Documents.ReturnZip, Documents.Consideration, Instruments.Name," _
            & " Instruments.Code AS InstCode, Receipts.ReceiptNumber, Receipts.CustomerName, " _
            & "Receipts.CustomerAdd1, Receipts.CustomerAdd2, Receipts.CustomerCity, " _
            & " Receipts.CustomerState, Receipts.CustomerZip, Receipts.ReturnName AS ReceiptReturnName," _
            & " Receipts.ReturnAdd1 AS ReceiptReturnAdd1, Receipts.ReturnAdd2 AS ReceiptReturnAdd2," _
            & " Receipts.ReturnCity AS ReceiptReturnCity, Receipts.ReturnState AS ReceiptReturnState," _
            & " Receipts.ReturnZip AS ReceiptReturnZip, DocInstruments.Book, DocInstruments.Page," _
            & " BookTypes.TypeName AS BookType, Departments.DeptName, Departments.DeptCode" _
            & " FROM ((((Documents INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE />)" _
            & " INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID)" _
            & " INNER JOIN Departments ON Documents.DepartmentID = Departments.DeptID)" _
            & " LEFT JOIN BookTypes ON Instruments.BookTypeID = BookTypes.BookTypeID)" _
            & " LEFT JOIN Receipts ON Documents.ReceiptID = Receipts.ReceiptID WHERE Documents.DocID = " & DocID

        con.ConnectionString = DBConStr
        Try
        con.Open()
        cmd.Connection = con
        cmd.CommandText = SQLCompat(sql)

        dr = cmd.ExecuteReader

        If dr.Read Then
            ' Appending "" turns a DBNull into an empty string, and Val of that is 0, which later
            ' makes [CurrentRecordedPage] blank.
            mRecordedPage = Val(dr.Item("Page") & "")
            Fields.Add(New NameValuePair("[DocNumber]", dr.Item("DocNumber") & ""))
            Fields.Add(New NameValuePair("[Instrument]", dr.Item("Name") & ""))
            Fields.Add(New NameValuePair("[InstCode]", dr.Item("InstCode") & ""))
            Fields.Add(New NameValuePair("[RecDate]", Format(dr.Item("RecordDateTime") & "", "Short Date")))
            Fields.Add(New NameValuePair("[RecDate.Long]", Format(DateValue(dr.Item("RecordDateTime") & ""), "MMMM d, yyyy")))
            If GetOption("use_long_time_format") = "yes" Then
                Fields.Add(New NameValuePair("[RecTime]", Format(TimeValue(dr.Item("RecordDateTime") & ""), "Long Time")))
            Else
                Fields.Add(New NameValuePair("[RecTime]", Format(TimeValue(dr.Item("RecordDateTime") & ""), "Short Time")))
            End If
            Fields.Add(New NameValuePair("[RecordBook]", dr.Item("Book") & ""))
            Fields.Add(New NameValuePair("[RecordPage]", dr.Item("Page") & ""))
            Fields.Add(New NameValuePair("[BookType]", dr.Item("BookType") & ""))
            ' Last page is first page plus page count minus one: page 120 with 3 pages gives 122.
            Fields.Add(New NameValuePair("[LastRecordPage]", CStr(Val(dr.Item("Page") & "") + (Val(dr.Item("Pages") & "") - 1))))
            Fields.Add(New NameValuePair("[PageCount]", CStr(Val(dr.Item("Pages") & ""))))
            Fields.Add(New NameValuePair("[Department]", dr.Item("DeptName") & ""))
            Fields.Add(New NameValuePair("[DeptCode]", dr.Item("DeptCode") & ""))
            Fields.Add(New NameValuePair("[FileNo]", dr.Item("FileNumber") & ""))
            Fields.Add(New NameValuePair("[ReturnTo]", dr.Item("ReturnTo") & ""))
            Fields.Add(New NameValuePair("[ReturnAdd1]", dr.Item("ReturnAdd1") & ""))
            Fields.Add(New NameValuePair("[ReturnAdd2]", dr.Item("ReturnAdd2") & ""))
            Fields.Add(New NameValuePair("[ReturnCity]", dr.Item("ReturnCity") & ""))
            Fields.Add(New NameValuePair("[ReturnState]", dr.Item("ReturnState") & ""))
            Fields.Add(New NameValuePair("[ReturnZip]", dr.Item("ReturnZip") & ""))
            Fields.Add(New NameValuePair("[ReceiptNumber]", dr.Item("ReceiptNumber") & ""))
            Fields.Add(New NameValuePair("[CustomerName]", dr.Item("CustomerName") & ""))
            Fields.Add(New NameValuePair("[CustomerAdd1]", dr.Item("CustomerAdd1") & ""))
            Fields.Add(New NameValuePair("[CustomerAdd2]", dr.Item("CustomerAdd2") & ""))
            Fields.Add(New NameValuePair("[CustomerCity]", dr.Item("CustomerCity") & ""))
            Fields.Add(New NameValuePair("[CustomerState]", dr.Item("CustomerState") & ""))
            Fields.Add(New NameValuePair("[CustomerZip]", dr.Item("CustomerZip") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnName]", dr.Item("ReceiptReturnName") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnAdd1]", dr.Item("ReceiptReturnAdd1") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnAdd2]", dr.Item("ReceiptReturnAdd2") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnCity]", dr.Item("ReceiptReturnCity") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnState]", dr.Item("ReceiptReturnState") & ""))
            Fields.Add(New NameValuePair("[ReceiptReturnZip]", dr.Item("ReceiptReturnZip") & ""))
            ' Numeric text is formatted to two decimals; an empty value gives "0.00".
            Fields.Add(New NameValuePair("[Consideration]", Format(Val(dr.Item("Consideration") & ""), "0.00")))

            mPages = Val(dr.Item("Pages") & "")
        End If

        dr.Close()

        ' Looks up the document's creator; when no user row exists the user name and full name
        ' stay empty.
        sql = "SELECT UserName, FullName FROM Users INNER JOIN Documents ON Users.UserID = Documents.CreatorID WHERE Documents.DocID = " & DocID
        cmd.CommandText = sql
        dr = cmd.ExecuteReader

        If dr.Read Then
            UserName = dr.Item("UserName") & ""
            FullName = dr.Item("FullName") & ""
        End If

        UserInitials = GetInitials(FullName)

        Fields.Add(New NameValuePair("[UserName]", UserName))
        Fields.Add(New NameValuePair("[UserInitials]", UserInitials))

        dr.Close()
        cmd.Dispose()

        Finally
        con.Close()
        con.Dispose()
        End Try

        Fields.Add(New NameValuePair("[CountyName]", GetOption("county_name")))
        Fields.Add(New NameValuePair("[CountySeat]", GetOption("county_seat")))
        Fields.Add(New NameValuePair("[ClerkName]", GetOption("clerk_name")))
        DocFees = GetDocFees(DocID)
        Fields.Add(New NameValuePair("[DocFees]", Format(DocFees, "0.00") & ""))
        Fields.Add(New NameValuePair("[Today]", Date.Today.Date.ToShortDateString & ""))

        ' Fee and input entries are appended after the fixed fields, so substitution tries the
        ' fixed names first.
        Fields = AddLabelFees(Fields, DocID)
        Fields = AddReceiptInputFees(Fields, DocID)

        mFields = Fields

        mPageCollection = New Collection
        ' In range mode, pages above the document's page count are skipped, so range 3 to 10 on 4
        ' pages yields {3, 4}.
        If mPageRange = True Then
            For i = mPageRangeMin To mPageRangeMax
                If Not i > mPages Then
                    mPageCollection.Add(i)
                End If
            Next
        Else
            For i = 1 To mPages
                mPageCollection.Add(i)
            Next
        End If

        ' From here mPages counts the labels to print, which PDPrintPage compares with mPageIndex.
        mPages = mPageCollection.Count

    End Sub

    ''' <summary>
    ''' Adds one "[fee:CODE]" entry per non-void transaction with a label code, using the absolute
    ''' amount, so -12.5 becomes "12.50". Duplicate codes add duplicate entries, but only the first
    ''' has effect because substitution removes the token on its first match.
    ''' </summary>
    Public Function AddLabelFees(ByVal col As Collection, ByVal DocID As Integer) As Collection
        Dim cmd As New OleDbCommand()
        Dim con As New OleDbConnection()
        Dim drf As OleDbDataReader
        Dim fee As Decimal
        Dim name As String
        Dim value As String
        con.ConnectionString = DBConStr
        con.Open()

        cmd.Connection = con
        Dim sql As String = "SELECT Transactions.Amount, FeeItems.LabelCode FROM Transactions" & _
            " INNER JOIN FeeItems ON Transactions.FeeItemID = FeeItems.FeeItemID WHERE Transactions.DocumentID = " & _
            DocID & " AND FeeItems.LabelCode <> '' AND Transactions.Void = <FALSE />"

        cmd.CommandText = SQLCompat(sql)
        drf = cmd.ExecuteReader

        Do While drf.Read
            fee = Val(drf("Amount") & "")
            fee = Math.Abs(fee)
            name = "[fee:" & drf("LabelCode") & "]"
            value = Format(fee, "0.00")
            col.Add(New NameValuePair(name, value))
        Loop

        drf.Close()
        cmd.Dispose()

        con.Close()
        con.Dispose()

        Return col

    End Function

    ''' <summary>
    ''' Adds "input: CODE" entries, without brackets, for each non-empty receipt input on the
    ''' document. Val turns the stored text into a number and back, so "12.50" becomes "12.5" and
    ''' non-numeric text becomes "0".
    ''' </summary>
    Public Function AddReceiptInputFees(ByVal col As Collection, ByVal DocID As Integer) As Collection
        Dim cmd As New OleDbCommand()
        Dim con As New OleDbConnection()
        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        Dim sql As String = "SELECT ReceiptInputs.Value, FeeInputs.Code FROM FeeInputs INNER JOIN ReceiptInputs ON FeeInputs.FeeInputID = ReceiptInputs.FeeInputID INNER JOIN ReceiptItems ON ReceiptInputs.ReceiptItemID = ReceiptItems.ReceiptItemID WHERE ReceiptInputs.Value <> '' AND ReceiptItems.DocID = " & DocID
        cmd.CommandText = SQLCompat(sql)
        Dim dr As OleDbDataReader
        Dim value As String
        Dim name As String

        dr = cmd.ExecuteReader

        While dr.Read
            value = Val(dr.Item("Value") & "")
            name = "input: " & dr.Item("Code") & ""
            col.Add(New NameValuePair(name, value))
        End While

        cmd.Dispose()

        con.Close()
        con.Dispose()

        Return col
    End Function

    ''' <summary>
    ''' Order matters: page tokens are replaced first so calc expressions can use them, then calc
    ''' blocks, then plain fields, then num blocks on the final text. Each item's template Text is
    ''' kept and only Value is overwritten, so this can run again for every page.
    ''' </summary>
    Private Sub DoFieldSubstitute()
        Dim i As LabelItem
        Dim ItemText As String
        Dim NVP As NameValuePair
        ' With first recorded page 120 and current page 3 this gives 122; it is blank when no
        ' recorded page is known.
        Dim PageNum As String = IIf(mRecordedPage > 0, mRecordedPage + (mCurrentPage - 1), "")

        For Each i In PrimaryItems
            ItemText = i.Text
            ItemText = Replace(ItemText, "[CurrentPage]", mCurrentPage,,, vbTextCompare)
            ItemText = Replace(ItemText, "[CurrentRecordedPage]", PageNum,,, vbTextCompare)
            ItemText = ReplaceCalculatedFields(ItemText)
            For Each NVP In mFields
                ItemText = Replace(ItemText, NVP.Name, NVP.Value,,, vbTextCompare)
            Next
            ItemText = FormatFields(ItemText)
            i.Value = ItemText
        Next


        For Each i In SecondaryItems
            ItemText = i.Text
            ItemText = Replace(ItemText, "[CurrentPage]", mCurrentPage,,, vbTextCompare)
            ItemText = Replace(ItemText, "[CurrentRecordedPage]", PageNum,,, vbTextCompare)
            ItemText = ReplaceCalculatedFields(ItemText)
            For Each NVP In mFields
                ItemText = Replace(ItemText, NVP.Name, NVP.Value,,, vbTextCompare)
            Next
            ItemText = FormatFields(ItemText)
            i.Value = ItemText
        Next
    End Sub

    ''' <summary>
    ''' The greedy pattern matches from the first "calc(" to the last ")" in the text, and one
    ''' trailing character is dropped as the closing parenthesis. Fields are substituted inside
    ''' before evaluation: "calc([fee:A]+[fee:B])" with 12.00 and 3.50 becomes "12.00+3.50",
    ''' evaluates to 15.5 and is written as "15.50".
    ''' </summary>
    Public Function ReplaceCalculatedFields(ByVal ItemText As String) As String
        Dim rx As New Regex("calc\(.+\)")
        Dim Matches As MatchCollection = rx.Matches(ItemText)
        Dim c As New mcCalc
        Dim v As String
        Dim Match As Match
        Dim Field As NameValuePair
        Dim value As Double

        For Each Match In Matches
            v = Match.Value

            v = v.Replace("calc(", "")
            v = v.Substring(0, (v.Length - 1))

            For Each Field In mFields
                v = Replace(v, Field.Name, Field.Value,,, vbTextCompare)
            Next


            value = c.evaluate(v)

            v = value.ToString
            v = Format(Val(v), "0.00")

            ItemText = ItemText.Replace(Match.Value, v)
        Next

        Return ItemText

    End Function

    ''' <summary>
    ''' Each greedy "num{...}" match, from the first "num{" to the last "}", is replaced by its
    ''' numeric value with thousands separators: "num{1234.5}" becomes "1,234.50" and non-numeric
    ''' contents become "0.00". Nothing input returns an empty string.
    ''' </summary>
    Public Function FormatFields(ByVal ItemText As String) As String
        If ItemText Is Nothing = True Then
            Return ""
        End If

        Dim rx As New Regex("num\{.+\}")
        Dim Matches As MatchCollection = rx.Matches(ItemText)
        Dim v As String
        Dim Match As Match

        For Each Match In Matches
            v = Match.Value
            v = v.Replace("num{", "")
            v = v.Substring(0, v.Length - 1)
            v = Format(Val(v), "#,##0.00")
            ItemText = ItemText.Replace(Match.Value, v)
        Next

        Return ItemText
    End Function

End Class
End Namespace
