' Stand-in for the report engine of the ActiveReports for .NET reporting library: Run binds the sections to
' the records of the data source, raises the report, page and section events in order, breaks groups, runs
' sub-reports, grows and shrinks sections, works out summaries and page numbers, and records each page.

Imports System.ComponentModel
Imports System.Drawing
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        ' Run state. A report runs once at a time; a sub-report runs again for each parent record.
        Private _parent As ActiveReport
        Private _parentRecord As Object
        Private _rows As DataRows
        Private _cur As Integer = -1
        Private _groupHeaders As List(Of GroupHeader)
        Private _groupFooters As List(Of GroupFooter)
        Private _breakLevel() As Integer
        Private _embedded As Boolean
        Private _out As Band
        Private _pageNumber As Integer
        Private _page As Page
        Private _pageHasBody As Boolean
        Private _y, _bodyTop, _bodyBottom As Single
        Private _finalTotal As Integer = -1
        Private ReadOnly _deferred As New List(Of DeferredSection)
        Private ReadOnly _repeat As New Dictionary(Of Integer, Band)
        Private _openingLevel As Integer = -1
        Private _colActive As Boolean
        Private _colIndex As Integer
        Private _colTop, _colY, _colMaxY As Single

        ''' <summary>Runs the report: its pages replace those of Document.</summary>
        Public Sub Run()
            _parent = Nothing
            _parentRecord = Nothing
            _embedded = False
            RunCore()
        End Sub

        ''' <summary>Runs the report inside a section of another, with no pages of its own: its sections come back as one
        ''' band. A report with no DataSource but a DataMember takes that member of the parent's current record.</summary>
        Friend Function RunEmbedded(ByVal parent As ActiveReport) As Band
            _parent = parent
            _parentRecord = parent.CurrentRecord()
            _embedded = True
            _out = New Band
            RunCore()
            Return _out
        End Function

        Private Sub RunCore()
            _pageNumber = 0
            _page = Nothing
            _finalTotal = -1
            _deferred.Clear()
            _repeat.Clear()
            _colActive = False
            _cur = -1
            If Not _embedded Then
                _document.Pages.Clear()
                _document.Bookmarks.Clear()
            End If

            RaiseEvent ReportStart(Me, EventArgs.Empty)
            RunScript("ActiveReport_ReportStart")

            _rows = DataRows.FromSource(DataSource, DataMember, _parentRecord)
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            RunScript("ActiveReport_DataInitialize")
            ' A report with no data source has no records: no caller fetches its own.
            If _rows Is Nothing Then _rows = New DataRows(New List(Of Object))

            Dim rh As Section = Nothing, rf As Section = Nothing, detail As Section = Nothing
            _groupHeaders = New List(Of GroupHeader)
            Dim footers As New List(Of GroupFooter)
            For Each s As Section In _sections
                Select Case s.Type
                    Case SectionType.ReportHeader : rh = s
                    Case SectionType.ReportFooter : rf = s
                    Case SectionType.Detail : detail = s
                    Case SectionType.GroupHeader : _groupHeaders.Add(CType(s, GroupHeader))
                    Case SectionType.GroupFooter : footers.Add(CType(s, GroupFooter))
                End Select
            Next
            ' Footers pair with headers from the inside out: the first footer closes the innermost group.
            _groupFooters = New List(Of GroupFooter)
            For k As Integer = 0 To _groupHeaders.Count - 1
                Dim j As Integer = _groupHeaders.Count - 1 - k
                _groupFooters.Add(If(j < footers.Count, footers(j), Nothing))
            Next
            ComputeBreaks()

            Dim n As Integer = _rows.Count
            Dim levels As Integer = _groupHeaders.Count
            _cur = If(n > 0, 0, -1)
            Emit(rh)
            Dim last As Integer = -1
            For i As Integer = 0 To n - 1
                _rows.LoadFields(i, _fields)
                RaiseEvent FetchData(Me, New FetchEventArgs)
                Dim level As Integer = If(i = 0, 0, _breakLevel(i))
                If i > 0 Then CloseGroups(level, i - 1)
                _cur = i
                For k As Integer = level To levels - 1
                    _openingLevel = k
                    Emit(_groupHeaders(k))
                    _openingLevel = -1
                Next
                Emit(detail)
                last = i
            Next
            If last >= 0 Then CloseGroups(0, last)
            Emit(rf)

            If Not _embedded Then
                EnsurePage()
                EndPage()
                FinishPages()
            End If
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
            RunScript("ActiveReport_ReportEnd")
        End Sub

        Private Sub CloseGroups(ByVal level As Integer, ByVal lastRow As Integer)
            _cur = lastRow
            For k As Integer = _groupHeaders.Count - 1 To level Step -1
                Emit(_groupFooters(k))
                _repeat.Remove(k)
            Next
        End Sub

        ''' <summary>For each record, the outermost group level whose DataField value differs from the record before.</summary>
        Private Sub ComputeBreaks()
            Dim n As Integer = _rows.Count
            ReDim _breakLevel(Math.Max(0, n - 1))
            For i As Integer = 1 To n - 1
                _breakLevel(i) = _groupHeaders.Count
                For k As Integer = 0 To _groupHeaders.Count - 1
                    Dim f As String = _groupHeaders(k).DataField
                    If String.IsNullOrEmpty(f) Then Continue For
                    If Not SameValue(_rows.GetValue(i, f), _rows.GetValue(i - 1, f)) Then
                        _breakLevel(i) = k
                        Exit For
                    End If
                Next
            Next
        End Sub

        Private Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse TypeOf a Is DBNull Then Return b Is Nothing OrElse TypeOf b Is DBNull
            If b Is Nothing OrElse TypeOf b Is DBNull Then Return False
            Return a.Equals(b)
        End Function

        ''' <summary>First record of the group of the given level that holds record i.</summary>
        Private Function GroupStart(ByVal level As Integer, ByVal i As Integer) As Integer
            While i > 0 AndAlso _breakLevel(i) > level
                i -= 1
            End While
            Return Math.Max(i, 0)
        End Function

        ''' <summary>Last record of the group of the given level that holds record i.</summary>
        Private Function GroupEnd(ByVal level As Integer, ByVal i As Integer) As Integer
            Dim n As Integer = _rows.Count
            While i + 1 < n AndAlso _breakLevel(i + 1) > level
                i += 1
            End While
            Return i
        End Function

        Friend Function CurrentRecord() As Object
            If _rows Is Nothing OrElse _cur < 0 OrElse _cur >= _rows.Count Then Return Nothing
            Return _rows.Item(_cur)
        End Function

        Friend Function FieldValue(ByVal name As String) As Object
            If _fields.Contains(name) Then Return _fields(name).Value
            If _rows Is Nothing OrElse _cur < 0 OrElse _cur >= _rows.Count Then Return Nothing
            Return _rows.GetValue(_cur, name)
        End Function

#Region " Sections "

        ''' <summary>Binds, formats, lays out and places one section for the current record.</summary>
        Private Sub Emit(ByVal section As Section)
            If section Is Nothing Then Return
            BindSection(section)
            section.OnFormat()
            RunScript(section.Name & "_Format")
            If Not section.Visible Then
                section.PendingBookmarks.Clear()
                Return
            End If
            Dim band As Band = Layout(section)
            If section.Type = SectionType.GroupHeader AndAlso CType(section, GroupHeader).RepeatStyle = RepeatStyle.OnPage Then
                _repeat(_groupHeaders.IndexOf(CType(section, GroupHeader))) = band
            End If
            Place(band, section)
        End Sub

        ''' <summary>Gives each bound control of a section its value for the current record, and each summary its total.</summary>
        Private Sub BindSection(ByVal section As Section)
            For Each c As ARControl In section.Controls
                Dim tb As TextBox = TryCast(c, TextBox)
                If tb IsNot Nothing AndAlso tb.SummaryType <> SummaryType.None Then
                    tb.Value = Summary(tb, section)
                ElseIf Not String.IsNullOrEmpty(c.DataField) AndAlso Not TypeOf c Is SubReport Then
                    c.BindValue(FieldValue(c.DataField))
                End If
            Next
        End Sub

        Private Function Summary(ByVal tb As TextBox, ByVal section As Section) As Object
            If tb.SummaryType = SummaryType.PageCount Then
                If tb.SummaryRunning = SummaryRunning.None Then Return If(_finalTotal >= 0, _finalTotal, PageNumber)
                Return PageNumber
            End If
            Dim n As Integer = _rows.Count
            If n = 0 OrElse String.IsNullOrEmpty(tb.DataField) Then Return If(tb.SummaryFunc = SummaryFunc.Count, CObj(0), CObj(0D))
            Dim cur As Integer = Math.Min(Math.Max(_cur, 0), n - 1)
            Dim lo As Integer = 0, hi As Integer = n - 1
            Dim level As Integer = SummaryLevel(tb, section)
            If tb.SummaryType = SummaryType.SubTotal AndAlso level >= 0 Then
                lo = GroupStart(level, cur)
                hi = GroupEnd(level, cur)
            End If
            If tb.SummaryRunning = SummaryRunning.All Then
                lo = 0 : hi = cur
            ElseIf tb.SummaryRunning = SummaryRunning.Group Then
                If level >= 0 Then lo = GroupStart(level, cur)
                hi = cur
            End If
            Dim count As Integer = 0
            Dim sum As Decimal = 0
            For i As Integer = lo To hi
                Dim v As Object = _rows.GetValue(i, tb.DataField)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                count += 1
                If tb.SummaryFunc = SummaryFunc.Sum Then
                    Dim d As Decimal
                    If TypeOf v Is IConvertible AndAlso Decimal.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then sum += d
                End If
            Next
            If tb.SummaryFunc = SummaryFunc.Count Then Return count
            Return sum
        End Function

        ''' <summary>The group a summary totals: its SummaryGroup, else the group of its own header or footer, else the
        ''' innermost group (-1 for none).</summary>
        Private Function SummaryLevel(ByVal tb As TextBox, ByVal section As Section) As Integer
            If Not String.IsNullOrEmpty(tb.SummaryGroup) Then
                For k As Integer = 0 To _groupHeaders.Count - 1
                    If String.Equals(_groupHeaders(k).Name, tb.SummaryGroup, StringComparison.OrdinalIgnoreCase) Then Return k
                Next
            End If
            If TypeOf section Is GroupHeader Then Return _groupHeaders.IndexOf(CType(section, GroupHeader))
            If TypeOf section Is GroupFooter Then Return _groupFooters.IndexOf(CType(section, GroupFooter))
            Return _groupHeaders.Count - 1
        End Function

        ''' <summary>Lays a section out: each visible control grown or shrunk, the controls below a grown one pushed down,
        ''' and the section as tall as its content (no taller when CanShrink).</summary>
        Private Function Layout(ByVal section As Section) As Band
            Dim band As New Band With {.KeepTogether = section.KeepTogether}
            Dim ctx As New RenderContext(Me)
            Dim items As New List(Of KeyValuePair(Of ARControl, ControlBox))
            For Each c As ARControl In section.Controls
                If Not c.Visible Then Continue For
                If TypeOf c Is PageBreak Then
                    If CType(c, PageBreak).Enabled Then items.Add(New KeyValuePair(Of ARControl, ControlBox)(c, New ControlBox))
                    Continue For
                End If
                items.Add(New KeyValuePair(Of ARControl, ControlBox)(c, c.Render(ctx)))
            Next
            items.Sort(Function(a, b) a.Key.Top.CompareTo(b.Key.Top))
            Dim shifts(items.Count - 1) As Single
            Dim bottom As Single = 0
            For i As Integer = 0 To items.Count - 1
                Dim c As ARControl = items(i).Key
                Dim shift As Single = 0
                Dim any As Boolean = False
                For j As Integer = 0 To i - 1
                    Dim a As ARControl = items(j).Key
                    If TypeOf a Is PageBreak Then Continue For
                    If a.Top + a.Height <= c.Top + 0.001F Then
                        Dim delta As Single = items(j).Value.Height - a.Height
                        If delta < 0 AndAlso Not section.CanShrink Then delta = 0
                        Dim s As Single = shifts(j) + delta
                        If Not any OrElse s > shift Then shift = s
                        any = True
                    End If
                Next
                shifts(i) = shift
                If TypeOf c Is PageBreak Then
                    band.Breaks.Add(c.Top + shift)
                Else
                    bottom = Math.Max(bottom, c.Top + shift + items(i).Value.Height)
                End If
            Next
            band.Height = If(section.CanShrink, bottom, Math.Max(section.Height, bottom))
            If section.BackColor.A > 0 AndAlso band.Height > 0 Then
                band.Ops.Add(New RectOp With {.W = PrintWidth, .H = band.Height, .Fill = section.BackColor})
            End If
            For i As Integer = 0 To items.Count - 1
                For Each op As DrawOp In items(i).Value.Ops
                    band.Ops.Add(op.Moved(items(i).Key.Left, items(i).Key.Top + shifts(i)))
                Next
            Next
            band.Breaks.Sort()
            Return band
        End Function

#End Region

#Region " Pages "

        ''' <summary>Puts a laid-out section on the page: a new page first when the section asks for one or does not fit,
        ''' across pages when it is taller than a page or holds a page break.</summary>
        Private Sub Place(ByVal band As Band, ByVal section As Section)
            If _embedded Then
                section.OnBeforePrint()
                RunScript(section.Name & "_BeforePrint")
                _out.Append(band)
                section.PendingBookmarks.Clear()
                section.OnAfterPrint()
                RunScript(section.Name & "_AfterPrint")
                Return
            End If
            Dim np As NewPage = NewPage.None
            If TypeOf section Is Detail Then np = CType(section, Detail).NewPage
            If TypeOf section Is GroupHeader Then np = CType(section, GroupHeader).NewPage
            If (np = NewPage.Before OrElse np = NewPage.BeforeAfter) AndAlso _page IsNot Nothing AndAlso _pageHasBody Then EndPage()
            EnsurePage()
            Dim detail As Detail = TryCast(section, Detail)
            section.OnBeforePrint()
            RunScript(section.Name & "_BeforePrint")
            If detail IsNot Nothing AndAlso detail.ColumnCount > 1 Then
                PlaceInColumns(band, detail)
            Else
                _colActive = False
                PlaceFlowing(band)
            End If
            For Each text As String In section.PendingBookmarks
                _document.Bookmarks.Add(New Bookmark With {.Text = text, .Page = _page})
            Next
            section.PendingBookmarks.Clear()
            section.OnAfterPrint()
            RunScript(section.Name & "_AfterPrint")
            If np = NewPage.After OrElse np = NewPage.BeforeAfter Then EndPage()
        End Sub

        Private Sub PlaceFlowing(ByVal band As Band)
            Dim rest As Band = band
            Do
                EnsurePage()
                Dim avail As Single = _bodyBottom - _y
                Dim brk As Single = -1
                For Each b As Single In rest.Breaks
                    If b > 0.001F Then brk = b : Exit For
                Next
                Dim h As Single = If(brk > 0 AndAlso brk < rest.Height, brk, rest.Height)
                If h <= avail + 0.001F Then
                    Record(rest.Slice(0, h), 0, _y)
                    If h >= rest.Height Then Exit Do
                    EndPage()
                    rest = rest.Slice(h, rest.Height)
                    Continue Do
                End If
                If _pageHasBody AndAlso (h <= _bodyBottom - _bodyTop OrElse rest.KeepTogether) Then
                    EndPage()
                    Continue Do
                End If
                ' Taller than a whole page: split between drawing operations, never through one.
                Dim cut As Single = rest.CutAt(avail)
                If cut <= 0.001F Then cut = Math.Min(Math.Max(avail, 0.01F), rest.Height)
                Record(rest.Slice(0, cut), 0, _y)
                If cut >= rest.Height Then Exit Do
                EndPage()
                rest = rest.Slice(cut, rest.Height)
            Loop
        End Sub

        ''' <summary>Details in columns: down the first column to the foot of the page, then down the next.</summary>
        Private Sub PlaceInColumns(ByVal band As Band, ByVal detail As Detail)
            Dim n As Integer = detail.ColumnCount
            Dim colWidth As Single = (PrintWidth - detail.ColumnSpacing * (n - 1)) / n
            If Not _colActive Then
                _colActive = True
                _colIndex = 0
                _colTop = _y : _colY = _y : _colMaxY = _y
            End If
            If band.Height > _bodyBottom - _colY + 0.001F Then
                If _colIndex < n - 1 AndAlso _colY > _colTop Then
                    _colIndex += 1
                    _colY = _colTop
                ElseIf _pageHasBody Then
                    EndPage()
                    EnsurePage()
                    _colActive = True
                    _colIndex = 0
                    _colTop = _y : _colY = _y : _colMaxY = _y
                End If
            End If
            Record(band, _colIndex * (colWidth + detail.ColumnSpacing), _colY)
            _colY += band.Height
            _colMaxY = Math.Max(_colMaxY, _colY)
            _y = _colMaxY
        End Sub

        ''' <summary>Draws a band's operations on the current page, its top at y below the page's top edge.</summary>
        Private Sub Record(ByVal band As Band, ByVal x As Single, ByVal y As Single)
            Dim left As Single = _pageSettings.Margins.Left + x
            For Each op As DrawOp In band.Ops
                _page.Ops.Add(op.Moved(left, y))
            Next
            _y = Math.Max(_y, y + band.Height)
            _pageHasBody = True
        End Sub

        Private Sub EnsurePage()
            If _page Is Nothing Then StartPage()
        End Sub

        ''' <summary>Opens a page: PageStart, the page header (formatted now, printed once the page count is known) and the
        ''' headers of open groups that repeat on each page.</summary>
        Private Sub StartPage()
            Dim size As SizeF = _pageSettings.PageSize()
            _pageNumber += 1
            _page = New Page(size.Width, size.Height)
            _document.Pages.Add(_page)
            _pageHasBody = False
            _colActive = False
            RaiseEvent PageStart(Me, EventArgs.Empty)
            _y = _pageSettings.Margins.Top
            Dim ph As Section = FindSection(SectionType.PageHeader)
            If ph IsNot Nothing Then
                BindSection(ph)
                ph.OnFormat()
                RunScript(ph.Name & "_Format")
                If ph.Visible Then
                    Dim band As Band = Layout(ph)
                    _deferred.Add(New DeferredSection(ph, _page, _pageNumber, _y))
                    _y += band.Height
                End If
            End If
            _bodyTop = _y
            Dim pf As Section = FindSection(SectionType.PageFooter)
            _bodyBottom = size.Height - _pageSettings.Margins.Bottom - If(pf IsNot Nothing AndAlso pf.Visible, pf.Height, 0)
            For Each kv In _repeat
                If kv.Key = _openingLevel Then Continue For
                For Each op As DrawOp In kv.Value.Ops
                    _page.Ops.Add(op.Moved(_pageSettings.Margins.Left, _y))
                Next
                _y += kv.Value.Height
            Next
        End Sub

        ''' <summary>Closes the page: the page footer (formatted now, printed once the page count is known) and PageEnd.</summary>
        Private Sub EndPage()
            If _page Is Nothing Then Return
            Dim pf As Section = FindSection(SectionType.PageFooter)
            If pf IsNot Nothing Then
                BindSection(pf)
                pf.OnFormat()
                RunScript(pf.Name & "_Format")
                If pf.Visible Then _deferred.Add(New DeferredSection(pf, _page, _pageNumber, _bodyBottom))
            End If
            RaiseEvent PageEnd(Me, EventArgs.Empty)
            _page = Nothing
        End Sub

        ''' <summary>Prints the page headers and footers, now that the number of pages is known: each gets back the state its
        ''' Format left, its page number and count, then BeforePrint, then is drawn, then AfterPrint.</summary>
        Private Sub FinishPages()
            _finalTotal = _pageNumber
            Dim saveNumber As Integer = _pageNumber
            For Each d As DeferredSection In _deferred
                d.Restore()
                _pageNumber = d.PageNumber
                For Each c As ARControl In d.Section.Controls
                    Dim tb As TextBox = TryCast(c, TextBox)
                    If tb IsNot Nothing AndAlso tb.SummaryType = SummaryType.PageCount Then tb.Value = Summary(tb, d.Section)
                Next
                d.Section.OnBeforePrint()
                RunScript(d.Section.Name & "_BeforePrint")
                If d.Section.Visible Then
                    Dim band As Band = Layout(d.Section)
                    For Each op As DrawOp In band.Ops
                        d.Page.Ops.Add(op.Moved(_pageSettings.Margins.Left, d.Y))
                    Next
                End If
                d.Section.OnAfterPrint()
                RunScript(d.Section.Name & "_AfterPrint")
            Next
            _pageNumber = saveNumber
            _deferred.Clear()
        End Sub

        Private Function FindSection(ByVal type As SectionType) As Section
            For Each s As Section In _sections
                If s.Type = type Then Return s
            Next
            Return Nothing
        End Function

#End Region

    End Class

    ''' <summary>A page header or footer formatted in the flow of the report, to be printed when the run ends.</summary>
    Friend Class DeferredSection
        Public ReadOnly Section As Section
        Public ReadOnly Page As Page
        Public ReadOnly PageNumber As Integer
        Public ReadOnly Y As Single
        Private ReadOnly _visible As Boolean
        Private ReadOnly _height As Single
        Private ReadOnly _states As New List(Of KeyValuePair(Of ARControl, ARControl))

        Public Sub New(ByVal section As Section, ByVal page As Page, ByVal pageNumber As Integer, ByVal y As Single)
            Me.Section = section
            Me.Page = page
            Me.PageNumber = pageNumber
            Me.Y = y
            _visible = section.Visible
            _height = section.Height
            For Each c As ARControl In section.Controls
                _states.Add(New KeyValuePair(Of ARControl, ARControl)(c, c.Snapshot()))
            Next
        End Sub

        Public Sub Restore()
            Section.Visible = _visible
            Section.Height = _height
            For Each kv In _states
                kv.Key.RestoreFrom(kv.Value)
            Next
        End Sub
    End Class

    ''' <summary>A laid-out section (or the whole output of a sub-report): drawing operations relative to its top-left,
    ''' its height and the positions of its page breaks.</summary>
    Friend Class Band
        Public Height As Single
        Public KeepTogether As Boolean
        Public ReadOnly Ops As New List(Of DrawOp)
        Public ReadOnly Breaks As New List(Of Single)

        ''' <summary>Adds another band below this one.</summary>
        Public Sub Append(ByVal other As Band)
            For Each op As DrawOp In other.Ops
                Ops.Add(op.Moved(0, Height))
            Next
            For Each b As Single In other.Breaks
                Breaks.Add(Height + b)
            Next
            Height += other.Height
        End Sub

        ''' <summary>The part from y = top to y = bottom, moved up to start at 0. An operation belongs to the part where
        ''' its top is.</summary>
        Public Function Slice(ByVal top As Single, ByVal bottom As Single) As Band
            Dim b As New Band With {.Height = bottom - top, .KeepTogether = KeepTogether}
            For Each op As DrawOp In Ops
                If op.Top >= top - 0.001F AndAlso (op.Top < bottom - 0.001F OrElse (op.Top <= bottom + 0.001F AndAlso op.Bottom <= bottom + 0.001F AndAlso bottom >= Height - 0.001F)) Then
                    b.Ops.Add(op.Moved(0, -top))
                End If
            Next
            For Each br As Single In Breaks
                If br > top + 0.001F AndAlso br < bottom - 0.001F Then b.Breaks.Add(br - top)
            Next
            Return b
        End Function

        ''' <summary>The lowest place at or above limit where no drawing operation is cut through.</summary>
        Public Function CutAt(ByVal limit As Single) As Single
            Dim best As Single = 0
            Dim candidates As New List(Of Single)
            For Each op As DrawOp In Ops
                candidates.Add(op.Top)
                candidates.Add(op.Bottom)
            Next
            For Each c As Single In candidates
                If c <= 0.001F OrElse c > limit + 0.001F OrElse c <= best Then Continue For
                Dim clean As Boolean = True
                For Each op As DrawOp In Ops
                    If op.Top < c - 0.001F AndAlso op.Bottom > c + 0.001F Then clean = False : Exit For
                Next
                If clean Then best = c
            Next
            Return best
        End Function
    End Class

    ''' <summary>What a control lays itself out against: the report (for sub-reports and fields) and its Normal style.</summary>
    Friend Class RenderContext
        Public ReadOnly Report As ActiveReport
        Public ReadOnly BaseStyle As Dictionary(Of String, String)

        Public Sub New(ByVal report As ActiveReport)
            Me.Report = report
            BaseStyle = report.StyleSheet.Resolve("Normal")
        End Sub

        ''' <summary>Replaces each [!FieldName] with that field of the current record.</summary>
        Public Function ReplaceFields(ByVal text As String) As String
            If String.IsNullOrEmpty(text) Then Return text
            Return System.Text.RegularExpressions.Regex.Replace(text, "\[!([^\]]+)\]", Function(m) ARControl.FormatValue(Report.FieldValue(m.Groups(1).Value), Nothing))
        End Function
    End Class

    ''' <summary>The records a report runs over, with their field values by name.</summary>
    Friend Class DataRows
        Private ReadOnly _items As List(Of Object)

        Public Sub New(ByVal items As List(Of Object))
            _items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return _items(i)
            End Get
        End Property

        ''' <summary>The records of a data source: a DataSet's DataMember table (or first table), a DataTable's rows, a
        ''' DataView's rows, or the items of any list. Nothing when there is no source.</summary>
        Public Shared Function FromSource(ByVal source As Object, ByVal member As String, ByVal parentRecord As Object) As DataRows
            If source Is Nothing AndAlso parentRecord IsNot Nothing AndAlso Not String.IsNullOrEmpty(member) Then
                source = ValueOf(parentRecord, member)
                member = Nothing
            End If
            If source Is Nothing OrElse TypeOf source Is DBNull Then Return Nothing
            Dim items As New List(Of Object)
            If TypeOf source Is DataSet Then
                Dim ds As DataSet = CType(source, DataSet)
                If Not String.IsNullOrEmpty(member) AndAlso ds.Tables.Contains(member) Then
                    source = ds.Tables(member)
                ElseIf ds.Tables.Count > 0 Then
                    source = ds.Tables(0)
                Else
                    Return New DataRows(items)
                End If
            End If
            If TypeOf source Is DataTable Then
                For Each r As DataRow In CType(source, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then items.Add(r)
                Next
            ElseIf TypeOf source Is IListSource Then
                For Each o As Object In CType(source, IListSource).GetList()
                    items.Add(o)
                Next
            ElseIf TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String Then
                For Each o As Object In CType(source, IEnumerable)
                    items.Add(o)
                Next
            Else
                items.Add(source)
            End If
            Return New DataRows(items)
        End Function

        Public Function GetValue(ByVal i As Integer, ByVal field As String) As Object
            Return ValueOf(_items(i), field)
        End Function

        ''' <summary>Copies the current record's values into the fields of the same names.</summary>
        Public Sub LoadFields(ByVal i As Integer, ByVal fields As FieldCollection)
            For Each f As Field In fields
                Dim v As Object = ValueOf(_items(i), f.Name)
                If v IsNot Nothing Then f.Value = v
            Next
        End Sub

        Public Shared Function ValueOf(ByVal item As Object, ByVal field As String) As Object
            If item Is Nothing OrElse String.IsNullOrEmpty(field) Then Return Nothing
            If TypeOf item Is DataRowView Then item = CType(item, DataRowView).Row
            If TypeOf item Is DataRow Then
                Dim r As DataRow = CType(item, DataRow)
                If r.Table.Columns.Contains(field) Then Return r(field)
                Return Nothing
            End If
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(item).Find(field, True)
            If p Is Nothing Then Return Nothing
            Return p.GetValue(item)
        End Function
    End Class

End Namespace
