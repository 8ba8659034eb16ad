' Stands in for the DevExpress XtraReports report (used by rptMyReceipt): bands of labels and lines
' laid out in report units and drawn with System.Drawing into a PrintDocument, one detail band per
' row of DataSource, then the group footer; the page header and footer on every page.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraPrinting

    Public Enum TextAlignment
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    Public Class PrintingSystem
        Public Property ShowMarginsWarning As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraReports

    Public Enum ScriptLanguage
        CSharp
        VisualBasic
        JScript
    End Enum

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Enum ReportUnit
        HundredthsOfAnInch
        TenthsOfAMillimeter
    End Enum

    Public Class StyleUsing
        Public Property UseFont As Boolean = True
    End Class

    ''' <summary>A report control property bound to a column of the report's data.</summary>
    Public Class XRBinding
        Private ReadOnly mPropertyName As String
        Private ReadOnly mDataMember As String

        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String)
            mPropertyName = propertyName
            mDataMember = dataMember
        End Sub

        Public ReadOnly Property PropertyName() As String
            Get
                Return mPropertyName
            End Get
        End Property

        Friend Function GetValue(ByVal row As Object) As Object
            If row Is Nothing Then Return Nothing
            If TypeOf row Is DataRow Then Return CType(row, DataRow)(mDataMember)
            If TypeOf row Is DataRowView Then Return CType(row, DataRowView)(mDataMember)
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(row)(mDataMember)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function
    End Class

    Public Class XRBindingCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRBinding)

        Public Overloads Function Add(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String) As XRBinding
            Dim b As New XRBinding(propertyName, dataSource, dataMember)
            Add(b)
            Return b
        End Function

        Friend Function Find(ByVal propertyName As String) As XRBinding
            For i As Integer = Count - 1 To 0 Step -1
                If String.Equals(Me(i).PropertyName, propertyName, StringComparison.OrdinalIgnoreCase) Then Return Me(i)
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>A control placed on a band, in report units.</summary>
    Public Class XRControl
        Inherits Component

        Private ReadOnly mDataBindings As New XRBindingCollection
        Private ReadOnly mParentStyleUsing As New StyleUsing

        Public Property Name As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property Dpi As Single = 100.0!
        Public Property Font As Font
        Public Property Visible As Boolean = True
        Public Property Text As String = ""

        Public ReadOnly Property DataBindings() As XRBindingCollection
            Get
                Return mDataBindings
            End Get
        End Property

        Public ReadOnly Property ParentStyleUsing() As StyleUsing
            Get
                Return mParentStyleUsing
            End Get
        End Property

        ''' <summary>The height this control needs in the band (more than Size when it grows), in report units.</summary>
        Friend Overridable Function MeasureHeight(ByVal p As PagePainter, ByVal row As Object) As Single
            Return Size.Height
        End Function

        Friend Overridable Sub Draw(ByVal p As PagePainter, ByVal top As Single, ByVal row As Object)
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl

        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public Property CanGrow As Boolean = True
        Public Property WordWrap As Boolean = True

        Friend Function ShownText(ByVal row As Object) As String
            Dim b As XRBinding = DataBindings.Find("Text")
            If b Is Nothing Then Return If(Text, "")
            Dim v As Object = b.GetValue(row)
            Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString())
        End Function

        Private Function MakeFormat() As StringFormat
            Dim sf As New StringFormat
            Select Case TextAlignment
                Case TextAlignment.TopCenter, TextAlignment.MiddleCenter, TextAlignment.BottomCenter : sf.Alignment = StringAlignment.Center
                Case TextAlignment.TopRight, TextAlignment.MiddleRight, TextAlignment.BottomRight : sf.Alignment = StringAlignment.Far
                Case Else : sf.Alignment = StringAlignment.Near
            End Select
            Select Case TextAlignment
                Case TextAlignment.MiddleLeft, TextAlignment.MiddleCenter, TextAlignment.MiddleRight : sf.LineAlignment = StringAlignment.Center
                Case TextAlignment.BottomLeft, TextAlignment.BottomCenter, TextAlignment.BottomRight : sf.LineAlignment = StringAlignment.Far
                Case Else : sf.LineAlignment = StringAlignment.Near
            End Select
            If Not WordWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
            sf.Trimming = StringTrimming.Character
            Return sf
        End Function

        Friend Overrides Function MeasureHeight(ByVal p As PagePainter, ByVal row As Object) As Single
            If Not CanGrow OrElse Not WordWrap Then Return Size.Height
            Using sf As StringFormat = MakeFormat()
                Dim needed As SizeF = p.Graphics.MeasureString(ShownText(row), If(Font, p.DefaultFont), CInt(p.Scale * Size.Width), sf)
                Return Math.Max(Size.Height, needed.Height / p.Scale)
            End Using
        End Function

        Friend Overrides Sub Draw(ByVal p As PagePainter, ByVal top As Single, ByVal row As Object)
            Using sf As StringFormat = MakeFormat()
                p.Graphics.DrawString(ShownText(row), If(Font, p.DefaultFont), Brushes.Black, p.ToDevice(Location.X, top + Location.Y, Size.Width, MeasureHeight(p, row)), sf)
            End Using
        End Sub
    End Class

    ''' <summary>A horizontal line across the middle of its rectangle.</summary>
    Public Class XRLine
        Inherits XRControl

        Public Property LineWidth As Integer = 1

        Friend Overrides Sub Draw(ByVal p As PagePainter, ByVal top As Single, ByVal row As Object)
            Dim r As RectangleF = p.ToDevice(Location.X, top + Location.Y + Size.Height / 2.0!, Size.Width, 0)
            Using pen As New Pen(Color.Black, LineWidth * 72.0! / 96.0!)
                p.Graphics.DrawLine(pen, r.Left, r.Top, r.Right, r.Top)
            End Using
        End Sub
    End Class

    Public Class XRControlCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of XRControl)
    End Class

    Public Class Band
        Inherits Component

        Private ReadOnly mControls As New XRControlCollection

        Public Property Name As String = ""
        Public Property Height As Integer
        Public Property Dpi As Single = 100.0!

        Public ReadOnly Property Controls() As XRControlCollection
            Get
                Return mControls
            End Get
        End Property

        Friend Function MeasureHeight(ByVal p As PagePainter, ByVal row As Object) As Single
            Dim h As Single = Height
            For Each c As XRControl In mControls
                If c.Visible Then h = Math.Max(h, c.Location.Y + PushedDown(p, c, row) + c.MeasureHeight(p, row) + (Height - c.Location.Y - c.Size.Height))
            Next
            Return h
        End Function

        ''' <summary>How far a control moves down: as far as the most any control above it has grown.</summary>
        Private Function PushedDown(ByVal p As PagePainter, ByVal c As XRControl, ByVal row As Object) As Single
            Dim d As Single = 0
            For Each o As XRControl In mControls
                If o.Visible AndAlso o.Location.Y + o.Size.Height <= c.Location.Y Then d = Math.Max(d, o.MeasureHeight(p, row) - o.Size.Height)
            Next
            Return d
        End Function

        Friend Sub Draw(ByVal p As PagePainter, ByVal top As Single, ByVal row As Object)
            For Each c As XRControl In mControls
                If c.Visible Then c.Draw(p, top + PushedDown(p, c, row), row)
            Next
        End Sub
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class GroupFooterBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of Band)

        Friend Function OfKind(Of T As Band)() As T
            For Each b As Band In Me
                If TypeOf b Is T Then Return CType(b, T)
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Draws in points: report units are scaled by hand, since page scale does not reach text drawing on
    ''' every GDI+ implementation, and Mono's printer Graphics places text at its coordinates read as points,
    ''' whatever the page unit.
    ''' </summary>
    Friend Class PagePainter
        Friend ReadOnly Graphics As Graphics
        Friend ReadOnly Scale As Single
        Friend ReadOnly Left As Single
        Friend ReadOnly DefaultFont As Font

        Friend Sub New(ByVal g As Graphics, ByVal unitsPerInch As Single, ByVal left As Single, ByVal defaultFont As Font)
            Graphics = g
            g.PageUnit = GraphicsUnit.Point
            Scale = 72.0! / unitsPerInch
            Me.Left = left
            Me.DefaultFont = defaultFont
        End Sub

        Friend Function ToDevice(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single) As RectangleF
            Return New RectangleF((Left + x) * Scale, y * Scale, w * Scale, h * Scale)
        End Function
    End Class

    ''' <summary>A banded report printed through a PrintDocument.</summary>
    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mBands As New BandCollection
        Private ReadOnly mPrintingSystem As New PrintingSystem
        Private ReadOnly mDefaultFont As New Font("Times New Roman", 9.75!)
        Private mRows As List(Of Object)
        Private mNextRow As Integer
        Private mFooterDone As Boolean
        Public Event BeforePrint As PrintEventHandler

        Public Property Name As String = ""
        Public Property DataSource As Object
        Public Property Dpi As Single = 100.0!
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property PaperKind As PaperKind = PaperKind.Letter
        Public Property ReportUnit As ReportUnit = ReportUnit.HundredthsOfAnInch
        Public Property ScriptLanguage As ScriptLanguage = ScriptLanguage.CSharp

        Public ReadOnly Property Bands() As BandCollection
            Get
                Return mBands
            End Get
        End Property

        Public ReadOnly Property PrintingSystem() As PrintingSystem
            Get
                Return mPrintingSystem
            End Get
        End Property

        ''' <summary>Report units to hundredths of an inch (printer page units).</summary>
        Private Function ToHundredths(ByVal v As Integer) As Integer
            If ReportUnit = ReportUnit.TenthsOfAMillimeter Then Return CInt(Math.Round(v / 2.54))
            Return v
        End Function

        ''' <summary>A PrintDocument that draws this report.</summary>
        Public Function CreatePrintDocument() As PrintDocument
            Dim doc As New PrintDocument
            doc.DocumentName = If(Name <> "", Name, "Report")
            doc.OriginAtMargins = False
            If PaperKind = PaperKind.Custom Then
                doc.DefaultPageSettings.PaperSize = New PaperSize("Custom", ToHundredths(PageWidth), ToHundredths(PageHeight))
            End If
            doc.DefaultPageSettings.Margins = New Margins(ToHundredths(Margins.Left), ToHundredths(Margins.Right), ToHundredths(Margins.Top), ToHundredths(Margins.Bottom))
            AddHandler doc.BeginPrint, AddressOf OnBeginPrint
            AddHandler doc.PrintPage, AddressOf OnPrintPage
            Return doc
        End Function

        Public Sub Print(ByVal printerName As String)
            Using doc As PrintDocument = CreatePrintDocument()
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                doc.Print()
            End Using
        End Sub

        Public Function PrintDialog() As DialogResult
            Using doc As PrintDocument = CreatePrintDocument()
                Using dlg As New System.Windows.Forms.PrintDialog
                    dlg.Document = doc
                    dlg.UseEXDialog = True
                    Dim result As DialogResult = dlg.ShowDialog()
                    If result = DialogResult.OK Then doc.Print()
                    Return result
                End Using
            End Using
        End Function

        Private Sub OnBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            RaiseEvent BeforePrint(Me, e)
            mRows = New List(Of Object)
            If TypeOf DataSource Is DataTable Then
                For Each r As DataRow In CType(DataSource, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then mRows.Add(r)
                Next
            ElseIf TypeOf DataSource Is IEnumerable Then
                For Each o As Object In CType(DataSource, IEnumerable)
                    mRows.Add(o)
                Next
            Else
                mRows.Add(Nothing)
            End If
            mNextRow = 0
            mFooterDone = False
        End Sub

        ''' <summary>Page header, as many detail bands as fit, the group footer after the last row, page footer at the bottom.</summary>
        Private Sub OnPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim p As New PagePainter(e.Graphics, If(ReportUnit = ReportUnit.TenthsOfAMillimeter, 254.0!, 100.0!), Margins.Left, mDefaultFont)
            Dim header As PageHeaderBand = mBands.OfKind(Of PageHeaderBand)()
            Dim detail As DetailBand = mBands.OfKind(Of DetailBand)()
            Dim groupFooter As GroupFooterBand = mBands.OfKind(Of GroupFooterBand)()
            Dim footer As PageFooterBand = mBands.OfKind(Of PageFooterBand)()
            Dim pageBottom As Single = PageHeight - Margins.Bottom - If(footer Is Nothing, 0, footer.Height)
            Dim y As Single = Margins.Top
            If header IsNot Nothing Then
                header.Draw(p, y, Nothing)
                y += header.MeasureHeight(p, Nothing)
            End If
            Dim printedOne As Boolean = False
            While mNextRow < mRows.Count
                Dim row As Object = mRows(mNextRow)
                Dim h As Single = If(detail Is Nothing, 0, detail.MeasureHeight(p, row))
                If printedOne AndAlso y + h > pageBottom Then Exit While
                If detail IsNot Nothing Then detail.Draw(p, y, row)
                y += h
                mNextRow += 1
                printedOne = True
            End While
            If mNextRow >= mRows.Count AndAlso Not mFooterDone Then
                Dim h As Single = If(groupFooter Is Nothing, 0, groupFooter.MeasureHeight(p, Nothing))
                If Not printedOne OrElse y + h <= pageBottom Then
                    If groupFooter IsNot Nothing Then groupFooter.Draw(p, y, Nothing)
                    mFooterDone = True
                End If
            End If
            If footer IsNot Nothing Then footer.Draw(p, pageBottom, Nothing)
            e.HasMorePages = Not mFooterDone
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
