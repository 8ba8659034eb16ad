' Holds a receipt's page size and three groups of positioned text templates, saves and loads them
' as XML, and prints one stored receipt by filling the templates with database values. Print
' builds a PrintDocument whose PrintPage handler calls Render. Render calls LoadData for four
' tables, draws one band of detail rows and one of payment rows through RenderSubSection, then
' draws the top-level items shifted down by the height those bands grew. Before each draw,
' ReplaceFields rewrites every item's Value from its Text, so Value is shared state overwritten on
' every row. iReceiptID, stored by Print, drives every query, and IsPOA, set by LoadData, is read
' later by ReplaceFields.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.IO
Imports System.Xml.Serialization

Namespace BrateNo

<Serializable()> _
Public Class ReceiptLayout

	Private mDisplayName As String
	''' <summary>
	''' Width and Height become the custom paper size in Print, which PaperSize takes in hundredths
	''' of an inch; Convert.ToInt32 rounds half to even, so 350.5 becomes 350.
	''' </summary>
	Private mWidth As Decimal
	Private mHeight As Decimal
	Private mLeftMargin As Decimal
	Private mTopMargin As Decimal
	''' <summary>
	''' Render and ReplaceFields cast every element to ReceiptLayoutItem, so any other object in
	''' this list throws InvalidCastException.
	''' </summary>
	Private mReceiptItems As New ArrayList
	''' <summary>
	''' The detail section is told apart from the payments section by object identity in
	''' RenderSubSection, so assigning one instance to both properties makes payment rows use detail
	''' placeholders.
	''' </summary>
	Private mSubDetail As New ReceiptSubSection
	Private mSubPayments As New ReceiptSubSection

	Public Property DisplayName() As String
		Get
			Return mDisplayName
		End Get
		Set(ByVal Value As String)
			mDisplayName = Value
		End Set
	End Property

	Public Property Width() As Decimal
		Get
			Return mWidth
		End Get
		Set(ByVal Value As Decimal)
			mWidth = Value
		End Set
	End Property

	Public Property Height() As Decimal
		Get
			Return mHeight
		End Get
		Set(ByVal Value As Decimal)
			mHeight = Value
		End Set
	End Property

	Public Property LeftMargin() As Decimal
		Get
			Return mLeftMargin
		End Get
		Set(ByVal Value As Decimal)
			mLeftMargin = Value
		End Set
	End Property

	Public Property TopMargin() As Decimal
		Get
			Return mTopMargin
		End Get
		Set(ByVal Value As Decimal)
			mTopMargin = Value
		End Set
	End Property

	''' <summary>
	''' ArrayList is untyped, so XmlArrayItem tells the serializer which element type to read and
	''' write.
	''' </summary>
	<XmlArrayItem(GetType(ReceiptLayoutItem))> _
	<System.ComponentModel.Browsable(False)> _
	Public Property ReceiptItems() As ArrayList
		Get
			Return mReceiptItems
		End Get
		Set(ByVal Value As ArrayList)
			mReceiptItems = Value
		End Set
	End Property

	<System.ComponentModel.Browsable(False)> _
	Public Property DetailSection() As ReceiptSubSection
		Get
			Return Me.mSubDetail
		End Get
		Set(ByVal value As ReceiptSubSection)
			Me.mSubDetail = value
		End Set
	End Property

	<System.ComponentModel.Browsable(False)> _
	Public Property PaymentSection() As ReceiptSubSection
		Get
			Return Me.mSubPayments
		End Get
		Set(ByVal value As ReceiptSubSection)
			Me.mSubPayments = value
		End Set
	End Property

	''' <summary>
	''' Deserializes a fresh layout and copies its members onto this instance, so callers holding
	''' this object see the loaded layout. The item list and sections are taken by reference from
	''' the temporary object. Always returns True; a missing file or bad XML surfaces as an
	''' exception instead.
	''' </summary>
	Public Function Open(ByVal Filename As String) As Boolean

		Dim Serializer As New XmlSerializer(Me.GetType)
		' The stream is opened before the Try, so if the constructor throws there is nothing to
		' close.
		Dim oFS As New FileStream(Filename, FileMode.Open, FileAccess.Read)
		Dim oReceipt As ReceiptLayout

		Try
			oReceipt = CType(Serializer.Deserialize(oFS), ReceiptLayout)
		Finally
			oFS.Close()
		End Try

		DisplayName = oReceipt.DisplayName
		Width = oReceipt.Width
		Height = oReceipt.Height
		LeftMargin = oReceipt.LeftMargin
		TopMargin = oReceipt.TopMargin
		ReceiptItems = oReceipt.ReceiptItems
		DetailSection = oReceipt.DetailSection
		PaymentSection = oReceipt.PaymentSection

		Return True

	End Function

	''' <summary>
	''' FileMode.Create truncates an existing file. Serializing with Me.GetType writes the runtime
	''' type, so a derived layout saves its own members. Always returns True; errors propagate as
	''' exceptions.
	''' </summary>
	Public Overridable Function Save(ByVal Filename As String) As Boolean

		Dim oFS As Stream = File.Open(Filename, FileMode.Create)
		Dim oReceiptSerializer As New XmlSerializer(Me.GetType)
		Dim NS As New XmlSerializerNamespaces()

		' An empty prefix and namespace keep the serializer from writing the default xsi and xsd
		' declarations on the root element.
		NS.Add("", "")
		Try
			oReceiptSerializer.Serialize(oFS, Me, NS)
			oFS.Flush()
		Finally
			oFS.Close()
			oFS.Dispose()
		End Try

		Return True

	End Function

	''' <summary>
	''' Per-print state, not part of the layout; XmlSerializer writes only public members, so these
	''' never reach the saved file.
	''' </summary>
	<NonSerialized()> _
	Private iReceiptID As Integer
	<NonSerialized()> _
	Private IsPOA As Boolean

	''' <summary>
	''' Stores the receipt ID for LoadData and PDEndPrint, then prints or previews a single page
	''' sized to this layout.
	''' </summary>
	Friend Sub Print(ByVal ReceiptID As Integer, Optional ByVal Preview As Boolean = False)

		Dim oDoc As New PrintDocument
		Dim printerDefinition As New PrinterDefinition
		Dim printerName As String

		iReceiptID = ReceiptID

		' The printer comes from the workstation's receipt_printer option, passed through
		' PrinterDefinition.
		printerName = GetOptionByWorkstation("receipt_printer")
		printerDefinition.SetValue(printerName)

		oDoc.DocumentName = "Document Pro Receipt"
		oDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize("Custom", Convert.ToInt32(mWidth), Convert.ToInt32(mHeight))
		oDoc.DefaultPageSettings.PrinterSettings.PrinterName = printerDefinition.PrinterName

		' A new PrintDocument is created on each call, so these handlers are never attached twice
		' to the same document.
		AddHandler oDoc.BeginPrint, AddressOf PDBeginPrint
		AddHandler oDoc.PrintPage, AddressOf PDPrintPage
		AddHandler oDoc.EndPrint, AddressOf PDEndPrint

		' PrintPreviewDialog builds its pages by running the document through a preview
		' controller. That also raises EndPrint, which PDEndPrint ignores for a preview.
		If Preview Then

			Dim oFrmPreview As New PrintPreviewDialog

			oFrmPreview.Document = oDoc
			oFrmPreview.ShowDialog()

		Else

			' Raises BeginPrint, one PrintPage, and then EndPrint, which marks the receipt
			' printed.
			oDoc.Print()

		End If

	End Sub

	Private Sub PDBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)

	End Sub

	''' <summary>
	''' After a real print, sets the receipt's Printed flag; a later render then fills [reprint]
	''' with a reprint stamp. Any database error is swallowed, so printing never fails here.
	''' </summary>
	Private Sub PDEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)

		Dim oCn As New OleDbConnection
		Dim oCmd As New OleDbCommand

		If e.PrintAction = PrintAction.PrintToPreview Then Exit Sub

		Try

			oCn.ConnectionString = DBConStr
			oCn.Open()

			oCmd.Connection = oCn
			' The ID is an Integer, so concatenating it puts only digits into the SQL.
			oCmd.CommandText = SQLCompat("UPDATE Receipts SET Printed = <TRUE /> WHERE ReceiptID = " & iReceiptID)
			oCmd.ExecuteNonQuery()

			oCn.Close()

		Catch ex As Exception
		Finally
			oCmd.Dispose()
			oCn.Dispose()
		End Try

	End Sub

	Private Sub PDPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

		' With pixel units, the device-unit values returned by ToPointX and ToPointY land at the
		' intended physical positions.
		e.Graphics.PageUnit = GraphicsUnit.Pixel

		Render(e.Graphics)

		' The whole receipt is always one page; anything past the paper height is cut off.
		e.HasMorePages = False

	End Sub

	''' <summary>
	''' Reloads all data on every call, so each page or preview reflects the current database.
	''' Sections are drawn first because their heights decide how far the top-level items below them
	''' move.
	''' </summary>
	Friend Sub Render(ByVal g As Graphics)

		Dim sf As StringFormat = StringFormat.GenericTypographic
		g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

		Dim dsReceipt As DataSet = LoadData()

		Dim t, lineheight, totalheight As Integer

		Dim Detailt As Integer = mSubDetail.Top

		Dim detailheight As Integer = RenderSubSection(mSubDetail, dsReceipt.Tables("Items"), g, Detailt)
		Dim Paymentst As Integer = mSubPayments.Top + detailheight
		' Example: detail Top 200 with three rows of height 40 gives detailheight 120; payments
		' Top 300 then starts at 300 + 120 - 20 = 400. Max keeps the start from going negative.
		Paymentst = System.Math.Max(0, Paymentst - 20)
		Dim paymentheight As Integer = RenderSubSection(mSubPayments, dsReceipt.Tables("Payments"), g, Paymentst)

		Dim dt As DataTable = dsReceipt.Tables("Receipt")
		' Throws if no receipt matches iReceiptID, because Rows(0) does not exist.
		Dim dr As DataRow = dt.Rows(0)
		ReplaceFields(ReceiptSectionEnum.ReceiptSection, dr)

		For Each item As ReceiptLayoutItem In mReceiptItems

			' An alignment outside the three listed cases keeps whatever sf.Alignment the previous
			' item set.
			Select Case item.HAlignment
				Case HorizontalAlignment.Center
					sf.Alignment = StringAlignment.Center
				Case HorizontalAlignment.Left
					sf.Alignment = StringAlignment.Near
				Case HorizontalAlignment.Right
					sf.Alignment = StringAlignment.Far
			End Select

			' Items above the detail band stay put; items between the bands move down by
			' detailheight - 20; items below the payments band move by both heights - 40. Example:
			' Y 500 with heights 120 and 80 draws at 500 + 160 = 660. An item whose Y equals a
			' section Top exactly matches no branch and keeps the previous item's offset, starting
			' from 0.
			If item.Location.Y < mSubDetail.Top Then
				t = 0
			ElseIf item.Location.Y > mSubDetail.Top And item.Location.Y < mSubPayments.Top Then
				t = detailheight
				t -= 20
			ElseIf item.Location.Y > mSubPayments.Top Then
				t = detailheight + paymentheight
				t -= 40
			End If

			Dim x As Integer = ToPointX(item.Location.X, g)
			Dim y As Integer = ToPointY(item.Location.Y + t, g)
			Dim w As Integer = ToPointX(item.Size.Width, g)
			Dim h As Integer = ToPointY(item.Size.Height, g)

			' The font is rebuilt in points for each draw and disposed with the brush; text
			' outside the rectangle is clipped.
			Using ft As New Font(item.Font.Name, item.Font.Size, item.Font.Style, GraphicsUnit.Point), br As New SolidBrush(Color.Black)
				g.DrawString(item.Value, ft, br, New Rectangle(x, y, w, h), sf)
			End Using

		Next

	End Sub

	''' <summary>
	''' Draws every row of dt with the section's items, one band below another starting at Top, and
	''' returns the total height in hundredths of an inch. Zero rows return 0.
	''' </summary>
	Private Function RenderSubSection(ByVal Section As ReceiptSubSection, ByVal dt As DataTable, ByVal g As Graphics, ByVal Top As Integer) As Integer

		Dim sf As StringFormat = StringFormat.GenericTypographic
		Dim txt As String
		Dim lineheight As Integer

		'determine the lineheight
		For Each x As ReceiptLayoutItem In Section.Items
			' The band height is the lowest bottom edge of any item: bottoms of 25 and 30 give 30.
			If x.Location.Y + x.Size.Height > lineheight Then
				lineheight = x.Location.Y + x.Size.Height
			End If
		Next

		' An empty section would give height 0; 1 keeps the band arithmetic meaningful.
		If lineheight = 0 Then
			lineheight = 1
		End If

		Dim spacing As Integer = 0
		Dim t As Integer
		For Each dr As DataRow In dt.Rows
			spacing += 1

			' Identity, not equality: only the exact object in mSubDetail gets detail fields; any
			' other section gets payment fields.
			If Section Is mSubDetail Then
				ReplaceFields(ReceiptSectionEnum.DetailSection, dr)
			Else
				ReplaceFields(ReceiptSectionEnum.PaymentsSection, dr)
			End If

			For Each item As ReceiptLayoutItem In Section.Items

				Select Case item.HAlignment
					Case HorizontalAlignment.Center
						sf.Alignment = StringAlignment.Center
					Case HorizontalAlignment.Left
						sf.Alignment = StringAlignment.Near
					Case HorizontalAlignment.Right
						sf.Alignment = StringAlignment.Far
				End Select

				' Example: Top 200, band 30, fourth row: t = 3 * 30 + 200 = 290, added to each
				' item's own Y; four rows return 120.
				t = (spacing - 1) * lineheight
				t += Top
				Dim x As Integer = ToPointX(item.Location.X, g)
				Dim y As Integer = ToPointY(item.Location.Y + t, g)
				Dim w As Integer = ToPointX(item.Size.Width, g)
				Dim h As Integer = ToPointY(item.Size.Height, g)

				Using ft As New Font(item.Font.Name, item.Font.Size, item.Font.Style, GraphicsUnit.Point), br As New SolidBrush(Color.Black)
					g.DrawString(item.Value, ft, br, New Rectangle(x, y, w, h), sf)
				End Using

			Next
		Next

		Return lineheight * spacing

	End Function

	''' <summary>
	''' Despite the name, returns device pixels at g's resolution. The division is floating point
	''' and CInt rounds half to even: 150 hundredths at 203 dpi is 304.5, giving 304.
	''' </summary>
	Friend Function ToPointX(ByVal HundredthInch As Integer, ByVal g As Graphics) As Integer

		Return CInt((HundredthInch / 100) * g.DpiX)

	End Function

	Friend Function ToPointY(ByVal HundredthInch As Integer, ByVal g As Graphics) As Integer

		Return CInt((HundredthInch / 100) * g.DpiY)

	End Function

	''' <summary>
	''' Builds a DataSet with tables Receipt, Items, PaymentSummary and Payments for iReceiptID, and
	''' sets IsPOA. There is no Catch, so a query failure propagates to the caller after the Finally
	''' closes the connection.
	''' </summary>
	Private Function LoadData() As DataSet

		Dim oCn As New OleDbConnection
		Dim oCmd As New OleDbCommand
		Dim oDa As New OleDbDataAdapter
		Dim oDs As New DataSet
		Dim dt As DataTable

		Dim sSQL As String

		oCn.ConnectionString = DBConStr
		Try
		oCn.Open()

		oCmd.Connection = oCn

		sSQL = "SELECT Type FROM Receipts WHERE ReceiptID = " & iReceiptID
		oCmd.CommandText = sSQL

		' ExecuteScalar gives Nothing when no receipt matches; appending "" turns that and DBNull
		' into "", so IsPOA is False.
		If oCmd.ExecuteScalar & "" = "POA" Then
			IsPOA = True
		Else
			IsPOA = False
		End If

		'
		' Section: Receipt
		'

		sSQL = "SELECT Receipts.ReceiptNumber" & _
			", Receipts.CustomerID" & _
			", Receipts.CustomerName" & _
			", Receipts.CustomerAdd1" & _
			", Receipts.CustomerAdd2" & _
			", Receipts.CustomerCity" & _
			", Receipts.CustomerState" & _
			", Receipts.CustomerZip" & _
			", Receipts.Printed" & _
			", Receipts.ReceiptDateTime" & _
			", Users.FullName AS FullName" & _
			", Users.UserName" & _
			", CashDrawers.Name AS CashDrawer" & _
			", Receipts.Void" & _
			", Receipts.Memo " & _
			"FROM (Receipts" & _
			" LEFT JOIN Users ON Receipts.UserID = Users.UserID)" & _
			" LEFT JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID" & _
			" WHERE ReceiptID = " & iReceiptID
		oCmd.CommandText = sSQL
		oDa.SelectCommand = oCmd
		dt = New DataTable
		dt.TableName = "Receipt"
		oDa.Fill(dt)
		oDs.Tables.Add(dt)

		'
		' Section: Items
		'

		If IsPOA Then

			' For a POA receipt the items are those paid On Account by this receipt's
			' transactions, found by ReceiptItemID, rather than those whose ReceiptID is this
			' receipt.
			sSQL = "SELECT ReceiptItems.ReceiptItemID" & _
				", ReceiptItems.DocID" & _
				", ReceiptItems.Description" & _
				", ReceiptItems.ChargeTotal" & _
				", Documents.DocNumber" & _
				", Instruments.Name AS Instrument" & _
				", Instruments.Code AS InstCode" & _
				", ReceiptInputs.Value AS Pages" & _
				", Grantors.PartyName AS Grantor" & _
				", Grantees.PartyName AS Grantee" & _
				", AssessorNumbers.AssessorNumber" & _
				", DocInstruments.Book" & _
				", DocInstruments.Page" & _
				" FROM (((((ReceiptItems" & _
				" LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID)" & _
				" LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND FeeInputID = 1)" & _
				" LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID)" & _
				" LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID)" & _
				" LEFT JOIN Parties AS Grantors ON ReceiptItems.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1)" & _
				" LEFT JOIN Parties AS Grantees ON ReceiptItems.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1" & _
				" LEFT JOIN AssessorNumbers ON ReceiptItems.DocID = AssessorNumbers.DocID AND AssessorNumbers.FromReceipt = 1" & _
				" WHERE ReceiptItems.ReceiptItemID IN (SELECT DISTINCT ReceiptItemID FROM Transactions WHERE ReceiptID = " & iReceiptID & " AND PaymentType = 'On Account')"

		Else

			sSQL = "SELECT ReceiptItems.ReceiptItemID" & _
				", ReceiptItems.DocID" & _
				", ReceiptItems.Description" & _
				", ReceiptItems.ChargeTotal" & _
				", Documents.DocNumber" & _
				", Instruments.Name AS Instrument" & _
				", Instruments.Code AS InstCode" & _
				", ReceiptInputs.Value AS Pages" & _
				", Grantors.PartyName AS Grantor" & _
				", Grantees.PartyName AS Grantee" & _
				", AssessorNumbers.AssessorNumber" & _
				", DocInstruments.Book" & _
				", DocInstruments.Page" & _
				" FROM (((((ReceiptItems" & _
				" LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID)" & _
				" LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND FeeInputID = 1)" & _
				" LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID)" & _
				" LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID)" & _
				" LEFT JOIN Parties AS Grantors ON ReceiptItems.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1)" & _
				" LEFT JOIN Parties AS Grantees ON ReceiptItems.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1" & _
				" LEFT JOIN AssessorNumbers ON ReceiptItems.DocID = AssessorNumbers.DocID AND AssessorNumbers.FromReceipt = 1" & _
				" WHERE ReceiptItems.ReceiptID = " & iReceiptID

		End If

		oCmd.CommandText = sSQL
		oDa.SelectCommand = oCmd

		dt = New DataTable
		dt.TableName = "Items"
		oDa.Fill(dt)

		' Paid exists in both cases so the schema is fixed, but it is filled only for POA;
		' ReplaceFields reads it only then.
		dt.Columns.Add("Paid")

		If IsPOA Then

			For Each dr1 As DataRow In dt.Rows
				sSQL = "SELECT SUM(Amount) AS Paid" & _
					" FROM Transactions" & _
					" WHERE ReceiptID = " & iReceiptID & " " & _
					"AND ReceiptItemID = " & dr1("ReceiptItemID")
				oCmd.CommandText = sSQL
				' SUM returns NULL when no transactions match; Val of the empty string gives 0.
				dr1("Paid") = Val(oCmd.ExecuteScalar & "")
			Next

		End If

		oDs.Tables.Add(dt)

		'
		' Section: PaymentSummary
		'

		If IsPOA Then

			' POA summary: Fees sums non-POA transactions, Received sums POA ones, and Change is
			' always the text '0'. Any SUM with no matching rows is NULL, which ReplaceFields
			' formats as zero.
			sSQL = "SELECT SUM(CASE WHEN TransactionType <> 'POA' THEN Amount END) AS Fees" & _
				", SUM(CASE WHEN TransactionType = 'POA' THEN Amount END) AS Received" & _
				", '0' AS Change FROM Transactions WHERE ReceiptID = " & iReceiptID & " " & _
				"AND Void = 0"

		Else

			' Charge payments are stored as negatives here, so negating them gives positive fees;
			' refunds are left out of Received.
			sSQL = "SELECT SUM(CASE WHEN PaymentType = 'Charge' THEN -Amount END) AS Fees" & _
				", SUM(CASE WHEN PaymentType <> 'Charge' AND TransactionType <> 'Refund' THEN Amount END) AS Received" & _
				", SUM(CASE WHEN TransactionType = 'Change' THEN Amount END) AS Change" & _
				" FROM Transactions" & _
				" WHERE ReceiptID = " & iReceiptID & " AND Void = 0"

		End If

		oCmd.CommandText = sSQL
		oDa.SelectCommand = oCmd

		dt = New DataTable
		dt.TableName = "PaymentSummary"
		oDa.Fill(dt)
		oDs.Tables.Add(dt)

		'
		' Section: Payments
		'

		If IsPOA Then

			' One payment row per distinct type and reference pair, each with its summed amount.
			sSQL = "SELECT PaymentType" & _
				", PaymentReference" & _
				", SUM(Amount) AS Amount" & _
				" FROM Transactions" & _
				" WHERE ReceiptID = " & iReceiptID & _
				" AND TransactionType = 'POA'" & _
				" AND Void = 0" & _
				" GROUP BY PaymentType, PaymentReference"

		Else

			sSQL = "SELECT PaymentType" & _
				", PaymentReference" & _
				", SUM(Amount) AS Amount" & _
				" FROM Transactions" & _
				" WHERE ReceiptID = " & iReceiptID & _
				" AND PaymentType <> 'Charge'" & _
				" AND TransactionType <> 'Refund'" & _
				" AND Void = 0" & _
				" GROUP BY PaymentType, PaymentReference"

		End If

		oCmd.CommandText = sSQL
		oDa.SelectCommand = oCmd

		dt = New DataTable
		dt.TableName = "Payments"
		oDa.Fill(dt)

		oDs.Tables.Add(dt)

		Finally
			oDa.Dispose()

			oCmd.Dispose()

			oCn.Close()
			oCn.Dispose()
		End Try

		Return oDs

	End Function

	''' <summary>
	''' Fills each item's Value by literal replacement of bracketed placeholders in its Text with
	''' values for the given row. Placeholders absent from the template are skipped, and unknown
	''' ones stay as typed.
	''' </summary>
	Private Sub ReplaceFields(ByVal section As ReceiptSectionEnum, ByVal row As DataRow)

		Select Case section
			Case ReceiptSectionEnum.ReceiptSection
				For Each item As ReceiptLayoutItem In ReceiptItems
					Dim text As String = item.Text
					Dim dr As DataRow
					Dim recdate As String
					Dim priorbal As Decimal
					Dim custid As Integer

					dr = row
					recdate = CStr(dr("ReceiptDateTime") & "")
					' Val tolerates NULL and text, giving 0, which skips the balance lookup.
					custid = CInt(Val(dr("CustomerID") & ""))

					If Not custid = 0 And IsDate(recdate) Then
						' The balance is looked up again for every top-level item, not once per
						' receipt.
						priorbal = GetCustomerBalance(custid, DateTime.Parse(recdate))
					Else
						priorbal = 0
					End If

					text = text.Replace("[recnum]", CStr(dr("ReceiptNumber") & ""))
					text = text.Replace("[recdate]", recdate)
					text = text.Replace("[customer]", CStr(dr("CustomerName") & ""))
					text = text.Replace("[cust_add1]", CStr(dr("CustomerAdd1") & ""))
					text = text.Replace("[cust_add2]", CStr(dr("CustomerAdd2") & ""))
					text = text.Replace("[cust_city]", CStr(dr("CustomerCity") & ""))
					text = text.Replace("[cust_state]", CStr(dr("CustomerState") & ""))
					text = text.Replace("[cust_zip]", CStr(dr("CustomerZip") & ""))
					text = text.Replace("[user]", CStr(dr("UserName") & ""))
					text = text.Replace("[user_full]", CStr(dr("FullName") & ""))
					text = text.Replace("[user_initials]", GetInitials(CStr(dr("FullName") & "")))
					text = text.Replace("[drawer]", CStr(dr("CashDrawer") & ""))
					text = text.Replace("[memo]", CStr(dr("Memo") & ""))

					' Void must not be NULL here; Convert.ToBoolean on DBNull throws.
					If Convert.ToBoolean(dr("Void")) Then
						text = text.Replace("[void]", "Voided")
					Else
						text = text.Replace("[void]", "")
					End If

					text = text.Replace("[now]", Now.ToShortDateString & " " & Now.ToShortTimeString)

					' The flag is compared as text, so only a value that prints as True triggers
					' the reprint stamp with the current time.
					If dr("Printed") & "" = "True" Then
						text = text.Replace("[reprint]", "Reprint: " & Now.ToShortDateString & " " & Now.ToShortTimeString)
					Else
						text = text.Replace("[reprint]", "")
					End If

					text = text.Replace("[county]", GetOption("county_name"))
					text = text.Replace("[county_seat]", GetOption("county_seat"))
					text = text.Replace("[clerk]", GetOption("clerk_name"))
					text = text.Replace("[office]", GetOption("office_name"))
					text = text.Replace("[office_add1]", GetOption("office_add1"))
					text = text.Replace("[office_add2]", GetOption("office_add2"))
					text = text.Replace("[office_city]", GetOption("office_city"))
					text = text.Replace("[office_state]", GetOption("office_state"))
					text = text.Replace("[office_zip]", GetOption("office_zip"))

					' The summary is reached through the row's own DataSet, so the row must come
					' from LoadData's result.
					dr = row.Table.DataSet.Tables("PaymentSummary").Rows(0)
					text = text.Replace("[fees]", Format(Val(dr("Fees") & ""), "Currency"))
					text = text.Replace("[received]", Format(Val(dr("Received") & ""), "Currency"))
					text = text.Replace("[change]", Format(Val(dr("Change") & ""), "Currency"))
					text = text.Replace("[balance]", Format(priorbal, "Currency"))

					item.Value = text

				Next
			Case ReceiptSectionEnum.DetailSection
				For Each item As ReceiptLayoutItem In Me.DetailSection.Items
					Dim text As String = item.Text

					' Fee inputs are queried for every item on every row. Their keys start with
					' "[in:", so a code "[weight]" matches only "[in:weight]" and never a built-in
					' placeholder.
					Dim FeeInputs As Collection = GetFeeInputs(CInt(Val(row("ReceiptItemID") & "")))
					For Each Inp As NameValuePair In FeeInputs
						Dim sKey As String = Inp.Name
						Dim sValue As String = Inp.Value
						text = text.Replace(sKey, sValue)
					Next

					' A positive DocID means a linked document, so the instrument name and
					' document number describe it; otherwise the free-text Description is used for
					' both.
					If Val(row("DocID") & "") > 0 Then
						text = text.Replace("[desc]", CStr(row("Instrument") & ""))
						text = text.Replace("[docnum_prefixed]", "Doc #" & CStr(row("DocNumber") & ""))
						text = text.Replace("[docnum_alternate]", "Doc #" & CStr(row("DocNumber") & ""))
					Else
						text = text.Replace("[desc]", CStr(row("Description") & ""))
						text = text.Replace("[docnum_prefixed]", "")
						text = text.Replace("[docnum_alternate]", CStr(row("Description") & ""))
					End If
					text = text.Replace("[instcode]", CStr(row("InstCode") & ""))

					' ChargeTotal must not be NULL; Convert.ToDecimal throws on DBNull.
					text = text.Replace("[amount]", Format(Convert.ToDecimal(row("ChargeTotal")), "Currency"))
					text = text.Replace("[docnum]", CStr(row("DocNumber") & ""))
					text = text.Replace("[pages]", CStr(Val(row("Pages") & "")))
					text = text.Replace("[grantor]", CStr(row("Grantor") & ""))
					text = text.Replace("[grantee]", CStr(row("Grantee") & ""))
					text = text.Replace("[assessor]", CStr(row("AssessorNumber") & ""))
					text = text.Replace("[book]", CStr(row("Book") & ""))
					text = text.Replace("[page]", CStr(row("Page") & ""))
					' For a non-POA receipt, [paid] stays in the text as typed.
					If IsPOA Then text = text.Replace("[paid]", Format(Convert.ToDecimal(row("Paid") & ""), "Currency"))
					item.Value = text
				Next
			Case ReceiptSectionEnum.PaymentsSection
				For Each Item As ReceiptLayoutItem In Me.PaymentSection.Items
					Dim text As String = Item.Text

					text = text.Replace("[paytype]", CStr(row("PaymentType") & ""))
					text = text.Replace("[payref]", CStr(row("PaymentReference") & ""))
					text = text.Replace("[amount]", Format(Convert.ToDecimal(row("Amount")), "Currency"))
					Item.Value = text
				Next
		End Select

	End Sub

	''' <summary>
	''' Returns one pair for every FeeInput, in SortOrder, whether or not this receipt item has a
	''' value; the LEFT JOIN leaves Value NULL, which becomes "". Pairs are added without keys, so
	''' duplicate codes are all kept.
	''' </summary>
	Friend Function GetFeeInputs(ByVal ReceiptItemID As Integer) As Collection

		Dim oCn As New OleDbConnection
		Dim oCmd As New OleDbCommand
		Dim oPairs As New Collection
		Dim oReader As OleDbDataReader
		Dim oPair As NameValuePair
		Dim sSQL As String

		oCn.ConnectionString = DBConStr
		Try
		oCn.Open()

		oCmd.Connection = oCn

		sSQL = "SELECT FeeInputs.Name, FeeInputs.Code, FeeInputs.Type, ReceiptInputs.Value" & _
			" FROM FeeInputs" & _
			" LEFT JOIN ReceiptInputs" & _
			" ON FeeInputs.FeeInputID = ReceiptInputs.FeeInputID" & _
			" AND ReceiptInputs.ReceiptItemID = " & ReceiptItemID & _
			" ORDER BY FeeInputs.SortOrder"
		oCmd.CommandText = sSQL

		oReader = oCmd.ExecuteReader
		Do While oReader.Read

			Dim sKey As String = CStr(oReader("Code") & "")
			Dim sValue As String = CStr(oReader("Value") & "")
			Dim sType As String = CStr(oReader("Type") & "")

			' Every "[" in the code is prefixed, so "[a]" becomes "[in:a]", keeping fee-input keys
			' in their own placeholder namespace.
			sKey = sKey.Replace("[", "[in:")

			Select Case sType
				Case "b"
			End Select

			oPair = New NameValuePair(sKey, sValue)
			oPairs.Add(item:=oPair)

		Loop

		Finally
			' Open or ExecuteReader can throw before oReader is assigned, hence the Nothing check.
			If oReader IsNot Nothing Then oReader.Close()
			oCmd.Dispose()

			oCn.Close()
			oCn.Dispose()
		End Try

		Return oPairs

	End Function

End Class

End Namespace
