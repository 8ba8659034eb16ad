' Stands in for the DevExpress XtraTab tab control and the XtraTabbedMdi manager: a TabControl whose
' pages can be hidden and shown in place, and a tab strip on an MDI parent with one tab per child.
Imports System.ComponentModel
Imports System.Linq

Namespace DevExpress.XtraTab

    <Flags()> Public Enum TabButtons
        None = 0
        Prev = 1
        [Next] = 2
        Close = 4
        [Default] = 8
    End Enum

    ''' <summary>A TabControl; hidden pages (PageVisible = False) keep their place for when they are shown again.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Friend ReadOnly AllPages As New List(Of XtraTabPage)
        Private mShowTabHeader As Utils.DefaultBoolean = Utils.DefaultBoolean.Default
        Private mItemSize As Size

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p As XtraTabPage = TryCast(e.Control, XtraTabPage)
            If p IsNot Nothing AndAlso Not AllPages.Contains(p) Then
                AllPages.Add(p)
                p.Owner = Me
            End If
        End Sub

        Public Property SelectedTabPage() As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                ' A hidden page cannot be selected.
                If value Is Nothing OrElse TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabPageIndex() As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        ''' <summary>False hides the tab headers; the pages are then switched from code.</summary>
        Public Property ShowTabHeader() As Utils.DefaultBoolean
            Get
                Return mShowTabHeader
            End Get
            Set(ByVal value As Utils.DefaultBoolean)
                If value = mShowTabHeader Then Return
                If mShowTabHeader <> Utils.DefaultBoolean.False Then mItemSize = ItemSize
                mShowTabHeader = value
                If value = Utils.DefaultBoolean.False Then
                    Appearance = TabAppearance.FlatButtons
                    SizeMode = TabSizeMode.Fixed
                    ItemSize = New Size(0, 1)
                Else
                    Appearance = TabAppearance.Normal
                    SizeMode = TabSizeMode.Normal
                    If Not mItemSize.IsEmpty Then ItemSize = mItemSize
                End If
            End Set
        End Property

        Friend Sub ShowPage(ByVal page As XtraTabPage, ByVal visible As Boolean)
            If visible Then
                If TabPages.Contains(page) Then Return
                Dim index As Integer = 0
                For Each p As XtraTabPage In AllPages
                    If p Is page Then Exit For
                    If TabPages.Contains(p) Then index += 1
                Next
                TabPages.Insert(index, page)
            ElseIf TabPages.Contains(page) Then
                TabPages.Remove(page)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private mPageVisible As Boolean = True
        Friend Owner As XtraTabControl

        Public Property PageVisible() As Boolean
            Get
                Return mPageVisible
            End Get
            Set(ByVal value As Boolean)
                mPageVisible = value
                If Owner Is Nothing Then Owner = TryCast(Parent, XtraTabControl)
                If Owner IsNot Nothing Then Owner.ShowPage(Me, value)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTabbedMdi

    ''' <summary>The tab of one MDI child.</summary>
    Public Class XtraMdiTabPage
        Private ReadOnly mMdiChild As Form
        Friend ReadOnly Tab As TabPage
        Private mImage As Image

        Friend Sub New(ByVal child As Form)
            mMdiChild = child
            Tab = New TabPage(child.Text)
            Tab.Tag = Me
        End Sub

        Public ReadOnly Property MdiChild() As Form
            Get
                Return mMdiChild
            End Get
        End Property

        Public Property Text() As String
            Get
                Return Tab.Text
            End Get
            Set(ByVal value As String)
                Tab.Text = value
            End Set
        End Property

        Public Property Image() As Image
            Get
                Return mImage
            End Get
            Set(ByVal value As Image)
                mImage = value
                Dim tc As TabControl = TryCast(Tab.Parent, TabControl)
                If tc Is Nothing OrElse tc.ImageList Is Nothing Then Return
                Dim key As String = "p" & Tab.GetHashCode().ToString()
                If tc.ImageList.Images.ContainsKey(key) Then tc.ImageList.Images.RemoveByKey(key)
                If value IsNot Nothing Then tc.ImageList.Images.Add(key, value)
                Tab.ImageKey = If(value Is Nothing, "", key)
            End Set
        End Property
    End Class

    Public Class XtraMdiTabPageCollection
        Implements IEnumerable

        Friend ReadOnly List As New List(Of XtraMdiTabPage)

        Default Public ReadOnly Property Item(ByVal child As Form) As XtraMdiTabPage
            Get
                Return List.FirstOrDefault(Function(p) p.MdiChild Is child)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray().GetEnumerator()
        End Function
    End Class

    Public Delegate Sub MdiTabPageEventHandler(ByVal sender As Object, ByVal e As MdiTabPageEventArgs)

    Public Class MdiTabPageEventArgs
        Inherits EventArgs

        Private ReadOnly mPage As XtraMdiTabPage

        Public Sub New(ByVal page As XtraMdiTabPage)
            mPage = page
        End Sub

        Public ReadOnly Property Page() As XtraMdiTabPage
            Get
                Return mPage
            End Get
        End Property
    End Class

    Public Class XtraTabbedMdiHitInfo
        Private ReadOnly mPage As XtraMdiTabPage

        Friend Sub New(ByVal page As XtraMdiTabPage)
            mPage = page
        End Sub

        Public ReadOnly Property Page() As XtraMdiTabPage
            Get
                Return mPage
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Shows the MDI children of MdiParent as tabs: a tab strip above the MDI area, children
    ''' maximised, selecting a tab activates its child and closing a child removes its tab.
    ''' </summary>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private mMdiParent As Form
        Private ReadOnly mPages As New XtraMdiTabPageCollection
        Private mHeader As Panel
        Private WithEvents mStrip As TabControl
        Private WithEvents mCloseButton As Button
        Private mHeaderButtons As XtraTab.TabButtons = XtraTab.TabButtons.Default
        Private mSelected As XtraMdiTabPage
        Private mSyncing As Boolean
        Public Event PageAdded As MdiTabPageEventHandler
        Public Event SelectedPageChanged As EventHandler
        Public Event MouseUp As MouseEventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property BorderStyle As XtraEditors.Controls.BorderStyles = XtraEditors.Controls.BorderStyles.Default
        Public Property Controller As XtraBars.BarAndDockingController

        Public ReadOnly Property Pages() As XtraMdiTabPageCollection
            Get
                Return mPages
            End Get
        End Property

        Public ReadOnly Property SelectedPage() As XtraMdiTabPage
            Get
                Return mSelected
            End Get
        End Property

        ''' <summary>Which header buttons show; Close adds a button that closes the selected child.</summary>
        Public Property HeaderButtons() As XtraTab.TabButtons
            Get
                Return mHeaderButtons
            End Get
            Set(ByVal value As XtraTab.TabButtons)
                mHeaderButtons = value
                If mCloseButton IsNot Nothing Then mCloseButton.Visible = ((value And XtraTab.TabButtons.Close) <> 0 OrElse value = XtraTab.TabButtons.Default)
            End Set
        End Property

        Public Property MdiParent() As Form
            Get
                Return mMdiParent
            End Get
            Set(ByVal value As Form)
                If value Is mMdiParent Then Return
                Detach()
                mMdiParent = value
                Attach()
            End Set
        End Property

        Public Function CalcHitInfo(ByVal pt As Point) As XtraTabbedMdiHitInfo
            If mStrip IsNot Nothing Then
                For i As Integer = 0 To mStrip.TabCount - 1
                    If mStrip.GetTabRect(i).Contains(pt) Then Return New XtraTabbedMdiHitInfo(CType(mStrip.TabPages(i).Tag, XtraMdiTabPage))
                Next
            End If
            Return New XtraTabbedMdiHitInfo(Nothing)
        End Function

        Private Sub Attach()
            If mMdiParent Is Nothing Then Return
            mHeader = New Panel
            mHeader.Dock = DockStyle.Top
            mHeader.Height = 24
            mStrip = New TabControl
            mStrip.Dock = DockStyle.Fill
            mStrip.ImageList = New ImageList
            mStrip.ImageList.ImageSize = New Size(16, 16)
            mStrip.ImageList.ColorDepth = ColorDepth.Depth32Bit
            mCloseButton = New Button
            mCloseButton.Text = "X"
            mCloseButton.FlatStyle = FlatStyle.Flat
            mCloseButton.FlatAppearance.BorderSize = 0
            mCloseButton.TabStop = False
            mCloseButton.Width = 22
            mCloseButton.Dock = DockStyle.Right
            mHeader.Controls.Add(mStrip)
            mHeader.Controls.Add(mCloseButton)
            HeaderButtons = mHeaderButtons
            mMdiParent.Controls.Add(mHeader)
            PlaceHeader()
            AddHandler mMdiParent.MdiChildActivate, AddressOf OnMdiChildActivate
            For Each child As Form In mMdiParent.MdiChildren
                AddPage(child)
            Next
            OnMdiChildActivate(mMdiParent, EventArgs.Empty)
        End Sub

        Private Sub Detach()
            If mMdiParent Is Nothing Then Return
            RemoveHandler mMdiParent.MdiChildActivate, AddressOf OnMdiChildActivate
            For Each p As XtraMdiTabPage In mPages.List
                RemoveHandler p.MdiChild.FormClosed, AddressOf OnChildClosed
                RemoveHandler p.MdiChild.TextChanged, AddressOf OnChildTextChanged
            Next
            mPages.List.Clear()
            mSelected = Nothing
            If mHeader IsNot Nothing Then
                mMdiParent.Controls.Remove(mHeader)
                mHeader.Dispose()
                mHeader = Nothing
                mStrip = Nothing
                mCloseButton = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Docks the tab strip right above the MDI area, inside the menus and toolbars: the MDI area
        ''' and then the strip go to the front of the z-order, so they are laid out after the bars.
        ''' </summary>
        Private Sub PlaceHeader()
            If mHeader Is Nothing OrElse mMdiParent Is Nothing Then Return
            Dim client As MdiClient = mMdiParent.Controls.OfType(Of MdiClient)().FirstOrDefault()
            If client Is Nothing Then Return
            mMdiParent.Controls.SetChildIndex(client, 0)
            mMdiParent.Controls.SetChildIndex(mHeader, 1)
        End Sub

        Private Sub AddPage(ByVal child As Form)
            If mPages(child) IsNot Nothing Then Return
            PlaceHeader()
            Dim page As New XtraMdiTabPage(child)
            mPages.List.Add(page)
            mSyncing = True
            mStrip.TabPages.Add(page.Tab)
            mSyncing = False
            AddHandler child.FormClosed, AddressOf OnChildClosed
            AddHandler child.TextChanged, AddressOf OnChildTextChanged
            child.WindowState = FormWindowState.Maximized
            RaiseEvent PageAdded(Me, New MdiTabPageEventArgs(page))
        End Sub

        Private Sub OnMdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
            If mStrip Is Nothing Then Return
            Dim active As Form = mMdiParent.ActiveMdiChild
            If active IsNot Nothing Then AddPage(active)
            Dim page As XtraMdiTabPage = If(active Is Nothing, Nothing, mPages(active))
            If page Is mSelected Then Return
            mSelected = page
            If page IsNot Nothing Then
                mSyncing = True
                mStrip.SelectedTab = page.Tab
                mSyncing = False
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub OnChildClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            Dim page As XtraMdiTabPage = mPages(CType(sender, Form))
            If page Is Nothing Then Return
            RemoveHandler page.MdiChild.FormClosed, AddressOf OnChildClosed
            RemoveHandler page.MdiChild.TextChanged, AddressOf OnChildTextChanged
            mPages.List.Remove(page)
            If mSelected Is page Then mSelected = Nothing
            If mStrip IsNot Nothing Then
                mSyncing = True
                mStrip.TabPages.Remove(page.Tab)
                mSyncing = False
            End If
            page.Tab.Dispose()
        End Sub

        Private Sub OnChildTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim page As XtraMdiTabPage = mPages(CType(sender, Form))
            If page IsNot Nothing Then page.Text = CType(sender, Form).Text
        End Sub

        Private Sub mStrip_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mStrip.SelectedIndexChanged
            If mSyncing OrElse mStrip.SelectedTab Is Nothing Then Return
            Dim page As XtraMdiTabPage = CType(mStrip.SelectedTab.Tag, XtraMdiTabPage)
            page.MdiChild.Activate()
        End Sub

        Private Sub mStrip_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mStrip.MouseUp
            RaiseEvent MouseUp(Me, e)
        End Sub

        Private Sub mCloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mCloseButton.Click
            If mSelected IsNot Nothing Then mSelected.MdiChild.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PlaceHeader()
        End Sub
    End Class

End Namespace
