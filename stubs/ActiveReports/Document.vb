' Stand-in for the document side of the ActiveReports for .NET reporting library
' (DataDynamics.ActiveReports.Document): the pages a report run records, each as drawing operations, and the
' printer that replays them.

Imports System.Drawing
Imports System.Drawing.Printing

Namespace DataDynamics.ActiveReports.Document

    ''' <summary>The pages of a run report, its bookmarks and its printer.</summary>
    Public Class Document

        Private ReadOnly _pages As PagesCollection
        Private ReadOnly _printer As Printer
        Friend ReadOnly Bookmarks As New List(Of Bookmark)

        ''' <summary>Raised when pages are added, removed or cleared (the viewer follows it).</summary>
        Friend Event PagesChanged As EventHandler

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(ByVal name As String)
            _pages = New PagesCollection(Me)
            _printer = New Printer(Me)
            Me.Name = name
        End Sub

        Public Property Name As String
            Get
                Return _printer.DocumentName
            End Get
            Set(ByVal value As String)
                _printer.DocumentName = value
            End Set
        End Property

        Public ReadOnly Property Pages As PagesCollection
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>A PrintDocument that prints these pages.</summary>
        Public ReadOnly Property Printer As Printer
            Get
                Return _printer
            End Get
        End Property

        ''' <summary>Prints every page, after a print dialog if asked, with a progress dialog if asked.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean, ByVal showPrintProgressDialog As Boolean)
            If _pages.Count = 0 Then Return
            With _printer.PrinterSettings
                .MinimumPage = 1
                .MaximumPage = _pages.Count
                .FromPage = 1
                .ToPage = _pages.Count
                .PrintRange = PrintRange.AllPages
            End With
            If showPrintDialog Then
                Using dlg As New PrintDialog
                    dlg.Document = _printer
                    dlg.AllowSomePages = True
                    dlg.UseEXDialog = True
                    If dlg.ShowDialog() <> DialogResult.OK Then Return
                End Using
            End If
            If showPrintProgressDialog Then
                _printer.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController, "Printing")
            Else
                _printer.PrintController = New StandardPrintController
            End If
            _printer.Print()
        End Sub

        Friend Sub OnPagesChanged()
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A bookmark added by a section while the report ran: its text and the page it is on.</summary>
    Friend Class Bookmark
        Public Text As String
        Public Page As Page
    End Class

    ''' <summary>The pages of a document, in order.</summary>
    Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)

        Private ReadOnly _owner As Document

        Friend Sub New(ByVal owner As Document)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal pages As IEnumerable(Of Page))
            For Each p As Page In New List(Of Page)(pages)
                Items.Add(p)
            Next
            _owner.OnPagesChanged()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Page)
            MyBase.InsertItem(index, item)
            _owner.OnPagesChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _owner.OnPagesChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Page)
            MyBase.SetItem(index, item)
            _owner.OnPagesChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.OnPagesChanged()
        End Sub
    End Class

    ''' <summary>One page: its paper size in inches and what is drawn on it, in drawing order.</summary>
    Public NotInheritable Class Page
        Friend ReadOnly Width As Single
        Friend ReadOnly Height As Single
        Friend ReadOnly Ops As New List(Of DrawOp)

        Friend Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ''' <summary>Draws the page on a Graphics at the given zoom (1 = actual size), its top-left corner at (x, y) pixels
        ''' (or the units given).</summary>
        Friend Sub Draw(ByVal g As Graphics, ByVal x As Single, ByVal y As Single, ByVal zoom As Single, Optional ByVal unit As GraphicsUnit = GraphicsUnit.Pixel)
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.PageUnit = unit
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim canvas As New GdiCanvas(g, x, y, zoom)
            For Each op As DrawOp In Ops
                op.Draw(canvas)
            Next
            g.Restore(state)
        End Sub

        ''' <summary>The page as a bitmap at the given resolution.</summary>
        Friend Function ToBitmap(ByVal dpi As Single) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, CInt(Math.Ceiling(Width * dpi))), Math.Max(1, CInt(Math.Ceiling(Height * dpi))))
            bmp.SetResolution(dpi, dpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Draw(g, 0, 0, 1)
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>Prints a document's pages, one sheet per page, turning the sheet for landscape pages.</summary>
    Public Class Printer
        Inherits PrintDocument

        Private ReadOnly _document As Document
        Private _next As Integer
        Private _last As Integer

        Friend Sub New(ByVal document As Document)
            _document = document
        End Sub

        Public Property PrinterName As String
            Get
                Return PrinterSettings.PrinterName
            End Get
            Set(ByVal value As String)
                PrinterSettings.PrinterName = value
                DefaultPageSettings.PrinterSettings.PrinterName = value
            End Set
        End Property

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            _next = 0
            _last = _document.Pages.Count - 1
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                _next = Math.Max(0, PrinterSettings.FromPage - 1)
                _last = Math.Min(_last, PrinterSettings.ToPage - 1)
            End If
            If _next > _last Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnQueryPageSettings(ByVal e As QueryPageSettingsEventArgs)
            MyBase.OnQueryPageSettings(e)
            If _next < _document.Pages.Count Then
                Dim p As Page = _document.Pages(_next)
                e.PageSettings.Landscape = p.Width > p.Height
            End If
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If _next <= _last AndAlso _next < _document.Pages.Count Then
                ' The Graphics starts at the printable area; the page is drawn from the sheet's corner, in points: Mono's
                ' printer Graphics places text at its coordinates read as points, whatever the page unit.
                Dim g As Graphics = e.Graphics
                _document.Pages(_next).Draw(g, -e.PageSettings.HardMarginX * 0.72F, -e.PageSettings.HardMarginY * 0.72F, 72 / g.DpiX, GraphicsUnit.Point)
            End If
            _next += 1
            e.HasMorePages = _next <= _last
        End Sub
    End Class

End Namespace
