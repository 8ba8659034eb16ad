' Stand-in for the export filters of the ActiveReports for .NET reporting library
' (DataDynamics.ActiveReports.Export.*): a document's pages written as PDF (through PDFsharp), TIFF, RTF and
' Excel 97 (through NPOI).

Imports System.Drawing
Imports System.IO
Imports DataDynamics.ActiveReports.Document
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports BitMiracle.LibTiff

Namespace DataDynamics.ActiveReports.Export.Pdf

    Public Class PdfExportOptions
        Public Property Title As String
        Public Property Subject As String
        Public Property Author As String
        Public Property Application As String
    End Class

    ''' <summary>Writes each page as a PDF page, its text as text.</summary>
    Public Class PdfExport
        Private ReadOnly _options As New PdfExportOptions

        Public ReadOnly Property Options As PdfExportOptions
            Get
                Return _options
            End Get
        End Property

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String)
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                Export(document, fs)
            End Using
        End Sub

        ''' <summary>Writes the PDF to the stream and leaves it open.</summary>
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal stream As Stream)
            SystemFontResolver.Install()
            Using pdf As New PdfSharp.Pdf.PdfDocument
                pdf.Info.Title = If(_options.Title, "")
                pdf.Info.Subject = If(_options.Subject, "")
                pdf.Info.Author = If(_options.Author, "")
                If Not String.IsNullOrEmpty(_options.Application) Then pdf.Info.Creator = _options.Application
                For Each page As Page In document.Pages
                    Dim pp As PdfSharp.Pdf.PdfPage = pdf.AddPage()
                    pp.Width = XUnit.FromInch(page.Width)
                    pp.Height = XUnit.FromInch(page.Height)
                    Using gfx As XGraphics = XGraphics.FromPdfPage(pp)
                        Dim canvas As New PdfCanvas(gfx)
                        For Each op As DrawOp In page.Ops
                            op.Draw(canvas)
                        Next
                    End Using
                Next
                pdf.Save(stream, False)
            End Using
        End Sub
    End Class

    ''' <summary>Replays drawing operations on a PDF page (inches to points).</summary>
    Friend Class PdfCanvas
        Implements ICanvas

        Private Const Pt As Double = 72
        Private ReadOnly _g As XGraphics

        Public Sub New(ByVal g As XGraphics)
            _g = g
        End Sub

        Private Shared Function XC(ByVal c As Color) As XColor
            Return XColor.FromArgb(c.A, c.R, c.G, c.B)
        End Function

        Public Sub DrawText(ByVal op As TextOp) Implements ICanvas.DrawText
            If op.Lines Is Nothing OrElse op.Lines.Length = 0 Then Return
            Dim style As XFontStyleEx = XFontStyleEx.Regular
            If (op.FontStyle And FontStyle.Bold) <> 0 Then style = style Or XFontStyleEx.Bold
            If (op.FontStyle And FontStyle.Italic) <> 0 Then style = style Or XFontStyleEx.Italic
            If (op.FontStyle And FontStyle.Underline) <> 0 Then style = style Or XFontStyleEx.Underline
            If (op.FontStyle And FontStyle.Strikeout) <> 0 Then style = style Or XFontStyleEx.Strikeout
            Dim f As New XFont(op.FontFamily, Math.Max(op.FontSize, 1), style)
            Dim b As New XSolidBrush(XC(op.Color))
            Dim state As XGraphicsState = _g.Save()
            _g.IntersectClip(New XRect(op.X * Pt, op.Y * Pt, op.W * Pt, op.H * Pt))
            Dim y As Double = (op.Y + op.TextOffset) * Pt
            For Each line As String In op.Lines
                If line.Length > 0 Then
                    Dim x As Double = op.X * Pt
                    If op.Align = TextAlignment.Center OrElse op.Align = TextAlignment.Right Then
                        Dim w As Double = _g.MeasureString(line, f).Width
                        x = If(op.Align = TextAlignment.Center, (op.X + op.W / 2) * Pt - w / 2, (op.X + op.W) * Pt - w)
                    End If
                    _g.DrawString(line, f, b, x, y, XStringFormats.TopLeft)
                End If
                y += op.LineHeight * Pt
            Next
            _g.Restore(state)
        End Sub

        Public Sub DrawLine(ByVal op As LineOp) Implements ICanvas.DrawLine
            Dim p As New XPen(XC(op.Color), Math.Max(op.Width * Pt, 0.3))
            If op.Dash = Drawing2D.DashStyle.Dash Then p.DashStyle = XDashStyle.Dash
            If op.Dash = Drawing2D.DashStyle.Dot Then p.DashStyle = XDashStyle.Dot
            _g.DrawLine(p, op.X1 * Pt, op.Y1 * Pt, op.X2 * Pt, op.Y2 * Pt)
        End Sub

        Public Sub DrawRect(ByVal op As RectOp) Implements ICanvas.DrawRect
            Dim pen As XPen = Nothing
            Dim brush As XBrush = Nothing
            If Not op.Stroke.IsEmpty AndAlso op.Stroke.A > 0 Then pen = New XPen(XC(op.Stroke), Math.Max(op.Width * Pt, 0.3))
            If Not op.Fill.IsEmpty AndAlso op.Fill.A > 0 Then brush = New XSolidBrush(XC(op.Fill))
            If pen Is Nothing AndAlso brush Is Nothing Then Return
            Dim r As Double = Math.Min(op.Radius, Math.Min(op.W, op.H) / 2) * Pt
            If r > 0 Then
                _g.DrawRoundedRectangle(pen, brush, op.X * Pt, op.Y * Pt, op.W * Pt, op.H * Pt, r * 2, r * 2)
            Else
                _g.DrawRectangle(pen, brush, op.X * Pt, op.Y * Pt, op.W * Pt, op.H * Pt)
            End If
        End Sub

        Public Sub DrawImage(ByVal op As ImageOp) Implements ICanvas.DrawImage
            If op.Image Is Nothing Then Return
            Using ms As New MemoryStream
                op.Image.Save(ms, Imaging.ImageFormat.Png)
                ms.Position = 0
                Using img As XImage = XImage.FromStream(ms)
                    Dim r As RectangleF = op.ImageRect()
                    Dim state As XGraphicsState = _g.Save()
                    _g.IntersectClip(New XRect(op.X * Pt, op.Y * Pt, op.W * Pt, op.H * Pt))
                    _g.DrawImage(img, r.X * Pt, r.Y * Pt, r.Width * Pt, r.Height * Pt)
                    _g.Restore(state)
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>Finds font files for PDFsharp among the fonts installed on the machine, by family and style, falling back
    ''' to a sans-serif, serif or monospaced face of a family that is there.</summary>
    Friend Class SystemFontResolver
        Implements IFontResolver

        Private Shared _installed As Boolean
        Private ReadOnly _files As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Shared Sub Install()
            If _installed Then Return
            _installed = True
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New SystemFontResolver
        End Sub

        Private Sub New()
            Dim dirs As New List(Of String) From {"/usr/share/fonts", "/usr/local/share/fonts",
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"),
                Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}
            For Each d As String In dirs
                If String.IsNullOrEmpty(d) OrElse Not Directory.Exists(d) Then Continue For
                For Each f As String In Directory.GetFiles(d, "*.*", SearchOption.AllDirectories)
                    Dim ext As String = Path.GetExtension(f).ToLowerInvariant()
                    If ext <> ".ttf" AndAlso ext <> ".otf" Then Continue For
                    Dim key As String = Normalize(Path.GetFileNameWithoutExtension(f))
                    If Not _files.ContainsKey(key) Then _files(key) = f
                Next
            Next
        End Sub

        Private Shared Function Normalize(ByVal s As String) As String
            Return s.Replace(" ", "").Replace("-", "").Replace("_", "").ToLowerInvariant()
        End Function

        Private Function Find(ByVal family As String, ByVal bold As Boolean, ByVal italic As Boolean) As String
            Dim suffixes() As String
            If bold AndAlso italic Then
                suffixes = {"bolditalic", "boldoblique", "bi", "z"}
            ElseIf bold Then
                suffixes = {"bold", "bd", "b"}
            ElseIf italic Then
                suffixes = {"italic", "oblique", "i"}
            Else
                suffixes = {"", "regular", "book", "roman"}
            End If
            Dim stem As String = Normalize(family)
            For Each s As String In suffixes
                If _files.ContainsKey(stem & s) Then Return _files(stem & s)
            Next
            Return Nothing
        End Function

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim file As String = Find(familyName, isBold, isItalic)
            If file Is Nothing Then
                Dim lower As String = familyName.ToLowerInvariant()
                Dim fallbacks() As String
                If lower.Contains("times") OrElse lower.Contains("serif") AndAlso Not lower.Contains("sans") OrElse lower.Contains("roman") OrElse lower.Contains("georgia") Then
                    fallbacks = {"Liberation Serif", "DejaVu Serif", "Times New Roman", "times"}
                ElseIf lower.Contains("courier") OrElse lower.Contains("mono") OrElse lower.Contains("consol") Then
                    fallbacks = {"Liberation Mono", "DejaVu Sans Mono", "cour"}
                Else
                    fallbacks = {"Liberation Sans", "DejaVu Sans", "Arial", "arial"}
                End If
                For Each fb As String In fallbacks
                    file = If(Find(fb, isBold, isItalic), Find(fb, False, False))
                    If file IsNot Nothing Then Exit For
                Next
            End If
            If file Is Nothing Then
                For Each f As String In _files.Values
                    file = f : Exit For
                Next
            End If
            If file Is Nothing Then Return Nothing
            Return New FontResolverInfo(file)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(faceName)
        End Function
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Tiff

    ''' <summary>Writes one page of a document as a greyscale TIFF image (through LibTiff.NET).</summary>
    Public Class TiffExport
        Private Const Dpi As Single = 200

        ''' <summary>Writes page number pageNumber (from 1) to the file.</summary>
        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String, ByVal pageNumber As Integer)
            Using bmp As Bitmap = document.Pages(pageNumber - 1).ToBitmap(Dpi)
                Dim w As Integer = bmp.Width, h As Integer = bmp.Height
                Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
                Dim pixels(data.Stride * h - 1) As Byte
                Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
                bmp.UnlockBits(data)
                Using tif As Classic.Tiff = Classic.Tiff.Open(filePath, "w")
                    If tif Is Nothing Then Throw New IOException("Cannot write " & filePath)
                    tif.SetField(Classic.TiffTag.IMAGEWIDTH, w)
                    tif.SetField(Classic.TiffTag.IMAGELENGTH, h)
                    tif.SetField(Classic.TiffTag.SAMPLESPERPIXEL, 1)
                    tif.SetField(Classic.TiffTag.BITSPERSAMPLE, 8)
                    tif.SetField(Classic.TiffTag.PHOTOMETRIC, Classic.Photometric.MINISBLACK)
                    tif.SetField(Classic.TiffTag.PLANARCONFIG, Classic.PlanarConfig.CONTIG)
                    tif.SetField(Classic.TiffTag.COMPRESSION, Classic.Compression.LZW)
                    tif.SetField(Classic.TiffTag.ROWSPERSTRIP, 64)
                    tif.SetField(Classic.TiffTag.XRESOLUTION, CDbl(Dpi))
                    tif.SetField(Classic.TiffTag.YRESOLUTION, CDbl(Dpi))
                    tif.SetField(Classic.TiffTag.RESOLUTIONUNIT, Classic.ResUnit.INCH)
                    Dim line(w - 1) As Byte
                    For y As Integer = 0 To h - 1
                        Dim p As Integer = y * data.Stride
                        For x As Integer = 0 To w - 1
                            ' Blue, green, red: grey by luminance.
                            line(x) = CByte((pixels(p) * 114 + pixels(p + 1) * 587 + pixels(p + 2) * 299) \ 1000)
                            p += 4
                        Next
                        tif.WriteScanline(line, y)
                    Next
                End Using
            End Using
        End Sub
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export

    ''' <summary>The text of a page as positioned lines, for the text-based exports.</summary>
    Friend Class TextItem
        Public X, Y, W As Single
        Public Text As String
        Public FontFamily As String
        Public FontSize As Single
        Public Bold, Italic, Underline As Boolean
        Public Align As TextAlignment

        Public Shared Function FromPage(ByVal page As Page) As List(Of TextItem)
            Dim items As New List(Of TextItem)
            For Each op As DrawOp In page.Ops
                Dim t As TextOp = TryCast(op, TextOp)
                If t Is Nothing OrElse t.Lines Is Nothing Then Continue For
                Dim y As Single = t.Y + t.TextOffset
                For Each line As String In t.Lines
                    If y + t.LineHeight / 2 > t.Y + t.H Then Exit For
                    If line.Trim().Length > 0 Then
                        items.Add(New TextItem With {.X = t.X, .Y = y, .W = t.W, .Text = line, .FontFamily = t.FontFamily, .FontSize = t.FontSize,
                            .Bold = (t.FontStyle And FontStyle.Bold) <> 0, .Italic = (t.FontStyle And FontStyle.Italic) <> 0,
                            .Underline = (t.FontStyle And FontStyle.Underline) <> 0, .Align = t.Align})
                    End If
                    y += t.LineHeight
                Next
            Next
            items.Sort(Function(a, b) If(Math.Abs(a.Y - b.Y) > 0.02F, a.Y.CompareTo(b.Y), a.X.CompareTo(b.X)))
            Return items
        End Function
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Rtf

    ''' <summary>Writes the document as RTF: each piece of text in a frame at its place on its page, a page break
    ''' between pages.</summary>
    Public Class RtfExport

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String)
            Dim fonts As New List(Of String)
            Dim body As New System.Text.StringBuilder
            Dim first As Boolean = True
            For Each page As Page In document.Pages
                If Not first Then body.Append("\page" & vbCrLf)
                If first Then
                    body.AppendFormat("\paperw{0}\paperh{1}\margl0\margr0\margt0\margb0{2}", Twips(page.Width), Twips(page.Height), If(page.Width > page.Height, "\landscape", ""))
                    body.Append(vbCrLf)
                End If
                first = False
                For Each item As TextItem In TextItem.FromPage(page)
                    Dim fi As Integer = fonts.IndexOf(item.FontFamily)
                    If fi < 0 Then fonts.Add(item.FontFamily) : fi = fonts.Count - 1
                    Dim align As String = "\ql"
                    If item.Align = TextAlignment.Center Then align = "\qc"
                    If item.Align = TextAlignment.Right Then align = "\qr"
                    body.AppendFormat("{{\pard\pvpg\phpg\posx{0}\posy{1}\absw{2}{3}\f{4}\fs{5}{6}{7}{8} {9}\par}}", Twips(item.X), Twips(item.Y), Math.Max(1, Twips(item.W)),
                        align, fi, CInt(Math.Round(item.FontSize * 2)), If(item.Bold, "\b", ""), If(item.Italic, "\i", ""), If(item.Underline, "\ul", ""), Escape(item.Text))
                    body.Append(vbCrLf)
                Next
            Next
            Dim sb As New System.Text.StringBuilder
            sb.Append("{\rtf1\ansi\deff0{\fonttbl")
            For i As Integer = 0 To fonts.Count - 1
                sb.AppendFormat("{{\f{0} {1};}}", i, Escape(fonts(i)))
            Next
            sb.Append("}" & vbCrLf)
            sb.Append(body.ToString())
            sb.Append("}")
            File.WriteAllText(filePath, sb.ToString(), System.Text.Encoding.ASCII)
        End Sub

        Private Shared Function Twips(ByVal inches As Single) As Integer
            Return CInt(Math.Round(inches * 1440))
        End Function

        Private Shared Function Escape(ByVal s As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each ch As Char In s
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                    Case Else
                        If AscW(ch) > 127 Then
                            sb.Append("\u").Append(CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0))).Append("?")
                        Else
                            sb.Append(ch)
                        End If
                End Select
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls

    ''' <summary>Writes the document as an Excel 97 workbook: the text of each page in cells, a row for each line of
    ''' text and a column for each place text starts.</summary>
    Public Class XlsExport
        Public Property FileFormat As FileFormat
        Public Property AutoRowHeight As Boolean

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String)
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sheet As NPOI.SS.UserModel.ISheet = book.CreateSheet("Sheet1")
            ' Columns: every distinct left edge of text on any page.
            Dim lefts As New SortedSet(Of Integer)
            Dim pages As New List(Of List(Of TextItem))
            For Each page As Page In document.Pages
                Dim items As List(Of TextItem) = TextItem.FromPage(page)
                pages.Add(items)
                For Each it As TextItem In items
                    lefts.Add(CInt(Math.Round(it.X * 16)))
                Next
            Next
            Dim columns As New List(Of Integer)(lefts)
            Dim rowIndex As Integer = 0
            For Each items As List(Of TextItem) In pages
                Dim lastY As Single = Single.MinValue
                Dim row As NPOI.SS.UserModel.IRow = Nothing
                For Each it As TextItem In items
                    If row Is Nothing OrElse Math.Abs(it.Y - lastY) > 0.02F Then
                        row = sheet.CreateRow(rowIndex)
                        rowIndex += 1
                        lastY = it.Y
                        If Not AutoRowHeight Then row.HeightInPoints = it.FontSize * 1.3F
                    End If
                    Dim col As Integer = columns.IndexOf(CInt(Math.Round(it.X * 16)))
                    Dim cell As NPOI.SS.UserModel.ICell = row.GetCell(col)
                    If cell Is Nothing Then
                        cell = row.CreateCell(col)
                        cell.SetCellValue(it.Text)
                    Else
                        cell.SetCellValue(cell.StringCellValue & " " & it.Text)
                    End If
                Next
            Next
            For c As Integer = 0 To columns.Count - 1
                Dim nextLeft As Integer = If(c + 1 < columns.Count, columns(c + 1), columns(c) + 24)
                sheet.SetColumnWidth(c, Math.Min(255 * 256, Math.Max(256, CInt((nextLeft - columns(c)) / 16.0F * 12 * 256))))
            Next
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                book.Write(fs)
            End Using
            book.Close()
        End Sub
    End Class

End Namespace
