' Stand-in for the report viewer of the ActiveReports for .NET reporting library
' (DataDynamics.ActiveReports.Viewer and .Toolbar): a WinForms control showing a document's pages at a zoom, with
' a toolbar (table of contents, print, zoom, page navigation, and the tools a program adds) and a table of
' contents built from the document's bookmarks.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DataDynamics.ActiveReports.Toolbar
Imports ToolButton = DataDynamics.ActiveReports.Toolbar.Button

Namespace DataDynamics.ActiveReports.Viewer

    Public Class Viewer
        Inherits UserControl

        Private Const ToolContents As Integer = 1
        Private Const ToolPrint As Integer = 2
        Private Const ToolZoomOut As Integer = 3
        Private Const ToolZoomIn As Integer = 4
        Private Const ToolFirst As Integer = 5
        Private Const ToolPrevious As Integer = 6
        Private Const ToolNext As Integer = 7
        Private Const ToolLast As Integer = 8

        Private ReadOnly _toolbar As New Global.DataDynamics.ActiveReports.Toolbar.Toolbar
        Private ReadOnly _pages As New ReportViewer
        Private ReadOnly _contents As New TableOfContents
        Private ReadOnly _pageLabel As New ToolStripLabel
        Private ReadOnly _split As New Splitter
        Private _document As Global.DataDynamics.ActiveReports.Document.Document
        Private _colorTheme As ColorTheme

        Public Event ToolClick As ToolClickEventHandler

        Public Sub New()
            _pages.Dock = DockStyle.Fill
            _contents.Dock = DockStyle.Left
            _contents.Visible = False
            _split.Dock = DockStyle.Left
            _split.Visible = False
            _toolbar.Dock = DockStyle.Top
            Controls.Add(_pages)
            Controls.Add(_split)
            Controls.Add(_contents)
            Controls.Add(_toolbar)
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolContents, .Caption = "Contents", .ToolTip = "Table of Contents", .ButtonStyle = ButtonStyle.TwoState})
            _toolbar.Tools.Add(New Separator)
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolPrint, .Caption = "Print", .ToolTip = "Print"})
            _toolbar.Tools.Add(New Separator)
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolZoomOut, .Caption = "-", .ToolTip = "Zoom Out"})
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolZoomIn, .Caption = "+", .ToolTip = "Zoom In"})
            _toolbar.Tools.Add(New Separator)
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolFirst, .Caption = "|<", .ToolTip = "First Page"})
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolPrevious, .Caption = "<", .ToolTip = "Previous Page"})
            _toolbar.Items.Add(_pageLabel)
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolNext, .Caption = ">", .ToolTip = "Next Page"})
            _toolbar.Tools.Add(New ToolButton With {.Id = ToolLast, .Caption = ">|", .ToolTip = "Last Page"})
            AddHandler _toolbar.ToolClicked, AddressOf OnToolClicked
            AddHandler _pages.PageChanged, Sub() UpdatePageLabel()
            AddHandler _contents.BookmarkChosen, Sub(page As Integer) _pages.CurrentPage = page
            UpdatePageLabel()
        End Sub

        ''' <summary>The document shown; the view follows its pages as a report adds them.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
                If _document IsNot Nothing Then RemoveHandler _document.PagesChanged, AddressOf OnPagesChanged
                _document = value
                If _document IsNot Nothing Then AddHandler _document.PagesChanged, AddressOf OnPagesChanged
                _pages.Document = value
                _contents.Document = value
                UpdatePageLabel()
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Toolbar As Global.DataDynamics.ActiveReports.Toolbar.Toolbar
            Get
                Return _toolbar
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ReportViewer As ReportViewer
            Get
                Return _pages
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property TableOfContents As TableOfContents
            Get
                Return _contents
            End Get
        End Property

        Public Property ColorTheme As ColorTheme
            Get
                Return _colorTheme
            End Get
            Set(ByVal value As ColorTheme)
                _colorTheme = value
                _toolbar.RenderMode = If(value = ColorTheme.Professional, ToolStripRenderMode.Professional, ToolStripRenderMode.System)
            End Set
        End Property

        Public Property TabTitleLength As Integer

        Private Sub OnPagesChanged(ByVal sender As Object, ByVal e As EventArgs)
            If IsDisposed Then Return
            If InvokeRequired Then
                BeginInvoke(New EventHandler(AddressOf OnPagesChanged), sender, e)
                Return
            End If
            _pages.RefreshPages()
            _contents.RefreshBookmarks()
            UpdatePageLabel()
        End Sub

        Private Sub UpdatePageLabel()
            Dim count As Integer = If(_document Is Nothing, 0, _document.Pages.Count)
            _pageLabel.Text = If(count = 0, "0 / 0", (_pages.CurrentPage + 1) & " / " & count)
        End Sub

        Private Sub OnToolClicked(ByVal tool As Tool)
            Select Case tool.Id
                Case ToolContents
                    _contents.Visible = CType(tool, ToolButton).Pressed
                    _split.Visible = _contents.Visible
                Case ToolPrint
                    If _document IsNot Nothing Then _document.Print(True, True)
                Case ToolZoomOut
                    _pages.Zoom = Math.Max(0.1F, _pages.Zoom / 1.25F)
                Case ToolZoomIn
                    _pages.Zoom = Math.Min(8.0F, _pages.Zoom * 1.25F)
                Case ToolFirst
                    _pages.CurrentPage = 0
                Case ToolPrevious
                    _pages.CurrentPage -= 1
                Case ToolNext
                    _pages.CurrentPage += 1
                Case ToolLast
                    _pages.CurrentPage = Integer.MaxValue
            End Select
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub
    End Class

    ''' <summary>Shows one page of a document at a time, at a zoom, scrolled within the control.</summary>
    Public Class ReportViewer
        Inherits ScrollableControl

        Private Const Gap As Integer = 16
        Private _document As Global.DataDynamics.ActiveReports.Document.Document
        Private _current As Integer
        Private _zoom As Single = 1

        Friend Event PageChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub

        Friend Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                _current = 0
                RefreshPages()
            End Set
        End Property

        ''' <summary>The page shown, from 0.</summary>
        <DefaultValue(0)>
        Public Property CurrentPage As Integer
            Get
                Return _current
            End Get
            Set(ByVal value As Integer)
                Dim count As Integer = If(_document Is Nothing, 0, _document.Pages.Count)
                value = Math.Max(0, Math.Min(value, count - 1))
                If value = _current Then Return
                _current = value
                AutoScrollPosition = Point.Empty
                RefreshPages()
            End Set
        End Property

        Public Property MultiplePageCols As Integer
        Public Property MultiplePageRows As Integer
        Public Property ViewType As ViewType

        ''' <summary>1 shows the page at its printed size.</summary>
        Friend Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(ByVal value As Single)
                _zoom = value
                RefreshPages()
            End Set
        End Property

        Friend Sub RefreshPages()
            Dim count As Integer = If(_document Is Nothing, 0, _document.Pages.Count)
            If _current >= count Then _current = Math.Max(0, count - 1)
            Dim page As Global.DataDynamics.ActiveReports.Document.Page = CurrentPageObject()
            If page IsNot Nothing Then
                Using g As Graphics = CreateGraphics()
                    AutoScrollMinSize = New Size(CInt(page.Width * g.DpiX * _zoom) + Gap * 2, CInt(page.Height * g.DpiY * _zoom) + Gap * 2)
                End Using
            Else
                AutoScrollMinSize = Size.Empty
            End If
            Invalidate()
            RaiseEvent PageChanged(Me, EventArgs.Empty)
        End Sub

        Private Function CurrentPageObject() As Global.DataDynamics.ActiveReports.Document.Page
            If _document Is Nothing OrElse _current < 0 OrElse _current >= _document.Pages.Count Then Return Nothing
            Return _document.Pages(_current)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim page As Global.DataDynamics.ActiveReports.Document.Page = CurrentPageObject()
            If page Is Nothing Then Return
            Dim w As Integer = CInt(page.Width * e.Graphics.DpiX * _zoom)
            Dim h As Integer = CInt(page.Height * e.Graphics.DpiY * _zoom)
            Dim x As Integer = AutoScrollPosition.X + Math.Max(Gap, (ClientSize.Width - w) \ 2)
            Dim y As Integer = AutoScrollPosition.Y + Gap
            e.Graphics.FillRectangle(Brushes.DimGray, x + 4, y + 4, w, h)
            e.Graphics.FillRectangle(Brushes.White, x, y, w, h)
            page.Draw(e.Graphics, x, y, _zoom)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.PageDown OrElse keyData = Keys.PageUp OrElse keyData = Keys.Home OrElse keyData = Keys.End OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.PageDown : CurrentPage += 1
                Case Keys.PageUp : CurrentPage -= 1
                Case Keys.Home : CurrentPage = 0
                Case Keys.End : CurrentPage = Integer.MaxValue
            End Select
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>The document's bookmarks, each taking the view to its page.</summary>
    Public Class TableOfContents
        Inherits UserControl

        Private ReadOnly _caption As New System.Windows.Forms.Label
        Private ReadOnly _list As New ListBox
        Private _document As Global.DataDynamics.ActiveReports.Document.Document

        Friend Event BookmarkChosen(ByVal page As Integer)

        Public Sub New()
            _caption.Dock = DockStyle.Top
            _caption.Height = 20
            _caption.TextAlign = ContentAlignment.MiddleLeft
            _list.Dock = DockStyle.Fill
            _list.IntegralHeight = False
            Controls.Add(_list)
            Controls.Add(_caption)
            AddHandler _list.SelectedIndexChanged, AddressOf OnSelected
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return _caption.Text
            End Get
            Set(ByVal value As String)
                _caption.Text = value
            End Set
        End Property

        Friend Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                RefreshBookmarks()
            End Set
        End Property

        Friend Sub RefreshBookmarks()
            _list.BeginUpdate()
            _list.Items.Clear()
            If _document IsNot Nothing Then
                For Each b As Global.DataDynamics.ActiveReports.Document.Bookmark In _document.Bookmarks
                    _list.Items.Add(b.Text)
                Next
            End If
            _list.EndUpdate()
        End Sub

        Private Sub OnSelected(ByVal sender As Object, ByVal e As EventArgs)
            If _document Is Nothing OrElse _list.SelectedIndex < 0 OrElse _list.SelectedIndex >= _document.Bookmarks.Count Then Return
            Dim page As Integer = _document.Pages.IndexOf(_document.Bookmarks(_list.SelectedIndex).Page)
            If page >= 0 Then RaiseEvent BookmarkChosen(page)
        End Sub
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Toolbar

    Public Delegate Sub ToolClickEventHandler(ByVal sender As Object, ByVal e As ToolClickEventArgs)

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Private ReadOnly _tool As Tool

        Public Sub New(ByVal tool As Tool)
            _tool = tool
        End Sub

        Public ReadOnly Property Tool As Tool
            Get
                Return _tool
            End Get
        End Property
    End Class

    ''' <summary>The viewer's tool strip: its tools, in order, and the images they show.</summary>
    Public Class Toolbar
        Inherits ToolStrip

        Private ReadOnly _tools As ToolsCollection
        Private ReadOnly _images As New ImageList

        Friend Event ToolClicked(ByVal tool As Tool)

        Public Sub New()
            MyBase.New()
            _tools = New ToolsCollection(Me)
            _images.ColorDepth = ColorDepth.Depth32Bit
            ImageList = _images
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Public ReadOnly Property Images As ImageList
            Get
                Return _images
            End Get
        End Property

        Friend Sub OnToolClicked(ByVal tool As Tool)
            RaiseEvent ToolClicked(tool)
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Tool)

        Private ReadOnly _owner As Toolbar

        Friend Sub New(ByVal owner As Toolbar)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Tool)
            MyBase.InsertItem(index, item)
            item.Attach(_owner)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            _owner.Items.Remove(Item(index).Item)
            MyBase.RemoveItem(index)
        End Sub
    End Class

    ''' <summary>One item of the viewer's toolbar.</summary>
    Public MustInherit Class Tool
        Friend MustOverride ReadOnly Property Item As ToolStripItem

        Public Property Id As Integer

        Friend Sub Attach(ByVal owner As Toolbar)
            owner.Items.Add(Item)
            AddHandler Item.Click, Sub() owner.OnToolClicked(Me)
        End Sub
    End Class

    Public Class Separator
        Inherits Tool

        Private ReadOnly _item As New ToolStripSeparator

        Friend Overrides ReadOnly Property Item As ToolStripItem
            Get
                Return _item
            End Get
        End Property
    End Class

    ''' <summary>A push button, or a two-state button that stays pressed until clicked again.</summary>
    Public Class Button
        Inherits Tool

        Private ReadOnly _item As New ToolStripButton

        Friend Overrides ReadOnly Property Item As ToolStripItem
            Get
                Return _item
            End Get
        End Property

        Public Property Caption As String
            Get
                Return _item.Text
            End Get
            Set(ByVal value As String)
                _item.Text = value
                UpdateDisplay()
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _item.ToolTipText
            End Get
            Set(ByVal value As String)
                _item.ToolTipText = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _item.Enabled
            End Get
            Set(ByVal value As Boolean)
                _item.Enabled = value
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return _item.ImageIndex
            End Get
            Set(ByVal value As Integer)
                _item.ImageIndex = value
                UpdateDisplay()
            End Set
        End Property

        Public Property ButtonStyle As ButtonStyle
            Get
                Return If(_item.CheckOnClick, ButtonStyle.TwoState, ButtonStyle.PushButton)
            End Get
            Set(ByVal value As ButtonStyle)
                _item.CheckOnClick = value = ButtonStyle.TwoState
            End Set
        End Property

        Friend ReadOnly Property Pressed As Boolean
            Get
                Return _item.Checked
            End Get
        End Property

        Private Sub UpdateDisplay()
            If _item.ImageIndex >= 0 AndAlso Not String.IsNullOrEmpty(_item.Text) Then
                _item.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf _item.ImageIndex >= 0 Then
                _item.DisplayStyle = ToolStripItemDisplayStyle.Image
            Else
                _item.DisplayStyle = ToolStripItemDisplayStyle.Text
            End If
        End Sub
    End Class

End Namespace
