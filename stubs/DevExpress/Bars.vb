' Stands in for the DevExpress XtraBars bar manager: bars, items and links become a real MenuStrip,
' ToolStrips and a StatusStrip on the manager's form. Clicks raise ItemClick, check items toggle,
' sub-items drop down, lists expand in place, MDI children merge their main menu into the parent's,
' and item shortcuts work through a message filter.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    <Flags()> Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarMenuMerge
        Add
        Replace
        MergeItems
        Remove
    End Enum

    <Flags()> Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
    End Enum

    Public Class BarShortcut
        Inherits DevExpress.Utils.KeyShortcut

        Public Sub New(ByVal key As Keys)
            MyBase.New(key)
        End Sub
    End Class

#Region "Event arguments"

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly mItem As BarItem

        Public Sub New(ByVal item As BarItem)
            mItem = item
        End Sub

        Public ReadOnly Property Item() As BarItem
            Get
                Return mItem
            End Get
        End Property
    End Class

    Public Delegate Sub ListItemClickEventHandler(ByVal sender As Object, ByVal e As ListItemClickEventArgs)

    Public Class ListItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly mIndex As Integer

        Public Sub New(ByVal index As Integer)
            mIndex = index
        End Sub

        Public ReadOnly Property Index() As Integer
            Get
                Return mIndex
            End Get
        End Property
    End Class

    Public Delegate Sub BarManagerMergeEventHandler(ByVal sender As Object, ByVal e As BarManagerMergeEventArgs)

    Public Class BarManagerMergeEventArgs
        Inherits EventArgs

        Private ReadOnly mChildManager As BarManager

        Public Sub New(ByVal childManager As BarManager)
            mChildManager = childManager
        End Sub

        Public ReadOnly Property ChildManager() As BarManager
            Get
                Return mChildManager
            End Get
        End Property
    End Class

#End Region

#Region "Links"

    ''' <summary>How an item is placed in a bar or menu (designer form).</summary>
    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Friend ReadOnly PaintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            If (userDefine And BarLinkUserDefines.PaintStyle) <> 0 Then Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean,
                       ByVal mostRecentlyUsed As Boolean, ByVal visible As Boolean, ByVal width As Integer, ByVal keyTip As Object,
                       ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
            If (userDefine And BarLinkUserDefines.PaintStyle) <> 0 Then Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public Class LinksInfo
        Inherits DevExpress.Utils.AddRangeCollection(Of LinkPersistInfo)
    End Class

    ''' <summary>One place an item is shown: the item and its paint style.</summary>
    Friend Class BarItemLink
        Private ReadOnly mInfo As LinkPersistInfo
        Friend ReadOnly OnToolbar As Boolean

        Friend Sub New(ByVal info As LinkPersistInfo, ByVal onToolbar As Boolean)
            mInfo = info
            Me.OnToolbar = onToolbar
        End Sub

        Friend ReadOnly Property Item() As BarItem
            Get
                Return mInfo.Item
            End Get
        End Property

        Friend ReadOnly Property Info() As LinkPersistInfo
            Get
                Return mInfo
            End Get
        End Property
    End Class

#End Region

#Region "Items"

    ''' <summary>A command of a bar manager; each of its links is realised as a ToolStripItem.</summary>
    Public Class BarItem
        Inherits Component

        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mGlyph As Image
        Private mHint As String = ""
        Private mVisibility As BarItemVisibility = BarItemVisibility.Always
        Private mShortcut As BarShortcut
        Friend ReadOnly Realized As New List(Of ToolStripItem)
        Public Event ItemClick As ItemClickEventHandler

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property MergeOrder As Integer
        Public Property MergeType As BarMenuMerge = BarMenuMerge.Add
        Friend Property Manager As BarManager

        Public Property Caption() As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                UpdateLinks()
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                UpdateLinks()
            End Set
        End Property

        Public Property Glyph() As Image
            Get
                Return mGlyph
            End Get
            Set(ByVal value As Image)
                mGlyph = value
                UpdateLinks()
            End Set
        End Property

        Public Property Hint() As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = If(value, "")
                UpdateLinks()
            End Set
        End Property

        Public Property Visibility() As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As BarItemVisibility)
                mVisibility = value
                UpdateLinks()
            End Set
        End Property

        Public Property ItemShortcut() As BarShortcut
            Get
                Return mShortcut
            End Get
            Set(ByVal value As BarShortcut)
                mShortcut = value
                UpdateLinks()
            End Set
        End Property

        Friend ReadOnly Property IsShown() As Boolean
            Get
                Return mVisibility = BarItemVisibility.Always OrElse mVisibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        Friend ReadOnly Property ShortcutKey() As Keys
            Get
                Return If(mShortcut Is Nothing, Keys.None, mShortcut.Key)
            End Get
        End Property

        Public Sub PerformClick()
            OnClick()
        End Sub

        Friend Overridable Sub OnClick()
            If Not mEnabled Then Return
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Shows the item's current state on every ToolStripItem that realises it.</summary>
        Friend Overridable Sub UpdateLinks()
            For Each tsi As ToolStripItem In Realized.ToArray()
                UpdateRealized(tsi)
            Next
        End Sub

        Friend Overridable Sub UpdateRealized(ByVal tsi As ToolStripItem)
            Dim link As BarItemLink = TryCast(tsi.Tag, BarItemLink)
            Dim style As BarItemPaintStyle = If(link Is Nothing, BarItemPaintStyle.Standard, link.Info.PaintStyle)
            tsi.Text = mCaption
            tsi.Image = mGlyph
            tsi.Enabled = mEnabled
            tsi.Available = IsShown
            tsi.ToolTipText = If(mHint <> "", mHint, mCaption.Replace("&&", ChrW(1)).Replace("&", "").Replace(ChrW(1), "&"))
            If TypeOf tsi Is ToolStripMenuItem Then
                CType(tsi, ToolStripMenuItem).ShortcutKeys = Keys.None
                Try
                    CType(tsi, ToolStripMenuItem).ShortcutKeys = ShortcutKey
                Catch ex As InvalidEnumArgumentException
                End Try
            ElseIf link IsNot Nothing AndAlso link.OnToolbar Then
                Select Case style
                    Case BarItemPaintStyle.Caption : tsi.DisplayStyle = ToolStripItemDisplayStyle.Text
                    Case BarItemPaintStyle.CaptionGlyph : tsi.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    Case Else : tsi.DisplayStyle = If(mGlyph Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.Image)
                End Select
            End If
        End Sub

        ''' <summary>Makes the ToolStripItem(s) for one link, in a menu or on a bar.</summary>
        Friend Overridable Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim tsi As ToolStripItem
            If inMenu Then
                tsi = New ToolStripMenuItem
            Else
                tsi = New ToolStripButton
            End If
            AddHandler tsi.Click, Sub(s, e) OnClick()
            Return {Track(tsi, link)}
        End Function

        Friend Function Track(ByVal tsi As ToolStripItem, ByVal link As BarItemLink) As ToolStripItem
            tsi.Tag = link
            Realized.Add(tsi)
            UpdateRealized(tsi)
            Return tsi
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Private mDown As Boolean
        Public Event DownChanged As ItemClickEventHandler

        Public Property ButtonStyle As BarButtonStyle = BarButtonStyle.Default

        ''' <summary>The pressed state of a check-style button.</summary>
        Public Property Down() As Boolean
            Get
                Return mDown
            End Get
            Set(ByVal value As Boolean)
                If mDown = value Then Return
                mDown = value
                UpdateLinks()
                RaiseEvent DownChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Friend Overrides Sub OnClick()
            If Not Enabled Then Return
            If ButtonStyle = BarButtonStyle.Check Then Down = Not mDown
            MyBase.OnClick()
        End Sub

        Friend Overrides Sub UpdateRealized(ByVal tsi As ToolStripItem)
            MyBase.UpdateRealized(tsi)
            If TypeOf tsi Is ToolStripButton Then CType(tsi, ToolStripButton).Checked = mDown
            If TypeOf tsi Is ToolStripMenuItem Then CType(tsi, ToolStripMenuItem).Checked = mDown
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private mChecked As Boolean
        Public Event CheckedChanged As ItemClickEventHandler

        Public Property Checked() As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                If mChecked = value Then Return
                mChecked = value
                UpdateLinks()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Friend Overrides Sub OnClick()
            If Not Enabled Then Return
            Checked = Not mChecked
            MyBase.OnClick()
        End Sub

        Friend Overrides Sub UpdateRealized(ByVal tsi As ToolStripItem)
            MyBase.UpdateRealized(tsi)
            If TypeOf tsi Is ToolStripButton Then CType(tsi, ToolStripButton).Checked = mChecked
            If TypeOf tsi Is ToolStripMenuItem Then CType(tsi, ToolStripMenuItem).Checked = mChecked
        End Sub
    End Class

    ''' <summary>A text item; on the status bar a status label (Spring fills the free width).</summary>
    Public Class BarStaticItem
        Inherits BarItem

        Private mAutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Private mTextAlignment As StringAlignment = StringAlignment.Near
        Private mWidth As Integer
        Private mLeftIndent As Integer

        Public Property AutoSize() As BarStaticItemSize
            Get
                Return mAutoSize
            End Get
            Set(ByVal value As BarStaticItemSize)
                mAutoSize = value
                UpdateLinks()
            End Set
        End Property

        Public Property TextAlignment() As StringAlignment
            Get
                Return mTextAlignment
            End Get
            Set(ByVal value As StringAlignment)
                mTextAlignment = value
                UpdateLinks()
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                UpdateLinks()
            End Set
        End Property

        Public Property LeftIndent() As Integer
            Get
                Return mLeftIndent
            End Get
            Set(ByVal value As Integer)
                mLeftIndent = value
                UpdateLinks()
            End Set
        End Property

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim tsi As ToolStripItem
            If inMenu Then
                tsi = New ToolStripMenuItem
            ElseIf onStatusBar Then
                tsi = New ToolStripStatusLabel
            Else
                tsi = New ToolStripLabel
            End If
            AddHandler tsi.Click, Sub(s, e) OnClick()
            Return {Track(tsi, link)}
        End Function

        Friend Overrides Sub UpdateRealized(ByVal tsi As ToolStripItem)
            MyBase.UpdateRealized(tsi)
            If TypeOf tsi Is ToolStripMenuItem Then Return
            tsi.DisplayStyle = If(Glyph Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            Select Case mTextAlignment
                Case StringAlignment.Center : tsi.TextAlign = ContentAlignment.MiddleCenter
                Case StringAlignment.Far : tsi.TextAlign = ContentAlignment.MiddleRight
                Case Else : tsi.TextAlign = ContentAlignment.MiddleLeft
            End Select
            tsi.Margin = New Padding(mLeftIndent, tsi.Margin.Top, tsi.Margin.Right, tsi.Margin.Bottom)
            If TypeOf tsi Is ToolStripStatusLabel Then
                Dim sl As ToolStripStatusLabel = CType(tsi, ToolStripStatusLabel)
                sl.Spring = (mAutoSize = BarStaticItemSize.Spring)
                sl.AutoSize = (mAutoSize <> BarStaticItemSize.None)
                If mAutoSize = BarStaticItemSize.None AndAlso mWidth > 0 Then sl.Width = mWidth
                sl.BorderSides = ToolStripStatusLabelBorderSides.Left
            End If
        End Sub
    End Class

    ''' <summary>A sub-menu: its links drop down; Popup and GetItemData are raised before it opens.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly mLinksPersistInfo As New LinksInfo
        Public Event Popup As EventHandler
        Public Event GetItemData As EventHandler

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return mLinksPersistInfo
            End Get
        End Property

        ''' <summary>The links shown, with another manager's links merged in while an MDI child is active.</summary>
        Friend Overridable Function GetLinks() As List(Of LinkPersistInfo)
            Return New List(Of LinkPersistInfo)(mLinksPersistInfo)
        End Function

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim dd As ToolStripDropDownItem
            If inMenu Then dd = New ToolStripMenuItem Else dd = New ToolStripDropDownButton
            Return {Track(BarRealizer.MakeDropDown(dd, Me, AddressOf GetLinks), link)}
        End Function

        Friend Sub OnOpening()
            RaiseEvent GetItemData(Me, EventArgs.Empty)
            RaiseEvent Popup(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A sub-menu whose links are those of a parent and a merged child manager.</summary>
    Friend Class MergedSubItem
        Inherits BarSubItem

        Private ReadOnly mLinks As List(Of LinkPersistInfo)
        Private ReadOnly mParts As BarSubItem()

        Friend Sub New(ByVal template As BarSubItem, ByVal links As List(Of LinkPersistInfo), ByVal ParamArray parts As BarSubItem())
            mLinks = links
            mParts = parts
            Caption = template.Caption
            Glyph = template.Glyph
            MergeOrder = template.MergeOrder
            Visibility = template.Visibility
            Enabled = template.Enabled
        End Sub

        Friend Overrides Function GetLinks() As List(Of LinkPersistInfo)
            Return mLinks
        End Function

        Friend Overloads Sub OnOpeningParts()
            For Each p As BarSubItem In mParts
                p.OnOpening()
            Next
        End Sub
    End Class

    ''' <summary>A group of links shown in place of the item.</summary>
    Public Class BarLinkContainerItem
        Inherits BarItem

        Private ReadOnly mLinksPersistInfo As New LinksInfo

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return mLinksPersistInfo
            End Get
        End Property

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim list As New List(Of ToolStripItem)
            If Not IsShown Then Return list
            For Each info As LinkPersistInfo In mLinksPersistInfo
                list.AddRange(BarRealizer.RealizeLink(info, inMenu, onStatusBar))
            Next
            Return list
        End Function
    End Class

    ''' <summary>A list of strings shown in place of the item; a click raises ListItemClick with its index.</summary>
    Public Class BarListItem
        Inherits BarItem

        Private ReadOnly mStrings As New Specialized.StringCollection
        Public Event ListItemClick As ListItemClickEventHandler

        Public ReadOnly Property Strings() As Specialized.StringCollection
            Get
                Return mStrings
            End Get
        End Property

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            If Not inMenu Then
                Dim dd As New ToolStripDropDownButton
                Return {Track(BarRealizer.MakeDropDown(dd, Me, Function() New List(Of LinkPersistInfo)), link)}
            End If
            Dim list As New List(Of ToolStripItem)
            If Not IsShown Then Return list
            For i As Integer = 0 To mStrings.Count - 1
                Dim index As Integer = i
                Dim mi As New ToolStripMenuItem(mStrings(i))
                mi.Enabled = Enabled
                AddHandler mi.Click, Sub(s, e) RaiseEvent ListItemClick(Me, New ListItemClickEventArgs(index))
                list.Add(mi)
            Next
            Return list
        End Function

        Friend Function RealizeStrings() As IEnumerable(Of ToolStripItem)
            Return Realize(Nothing, True, False)
        End Function
    End Class

    ''' <summary>The MDI children of the manager's form, shown in place of the item; a click activates one.</summary>
    Public Class BarMdiChildrenListItem
        Inherits BarItem

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim list As New List(Of ToolStripItem)
            Dim f As Form = If(Manager Is Nothing, Nothing, TryCast(Manager.Form, Form))
            If f Is Nothing OrElse Not IsShown Then Return list
            Dim n As Integer = 0
            For Each child As Form In f.MdiChildren
                Dim c As Form = child
                n += 1
                Dim mi As New ToolStripMenuItem("&" & n & " " & c.Text)
                mi.Checked = (c Is f.ActiveMdiChild)
                AddHandler mi.Click, Sub(s, e) c.Activate()
                list.Add(mi)
            Next
            Return list
        End Function
    End Class

    ''' <summary>The manager's bars with a check mark each; a click shows or hides the bar.</summary>
    Public Class BarToolbarsListItem
        Inherits BarItem

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim list As New List(Of ToolStripItem)
            If Manager Is Nothing OrElse Not IsShown Then Return list
            For Each b As Bar In Manager.Bars
                Dim bar As Bar = b
                If bar.IsMainMenu Then Continue For
                Dim mi As New ToolStripMenuItem(bar.Text)
                mi.Checked = bar.Visible
                AddHandler mi.Click, Sub(s, e) bar.Visible = Not bar.Visible
                list.Add(mi)
            Next
            Return list
        End Function
    End Class

    ''' <summary>An editor on a bar, built from its repository item; EditValueChanged follows Enter or leaving it.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private mEditValue As Object
        Private mWidth As Integer = 100
        Public Event EditValueChanged As EventHandler

        Public Property Edit As RepositoryItem

        Public Property Width() As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                UpdateLinks()
            End Set
        End Property

        Public Property EditValue() As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(value, mEditValue) Then Return
                mEditValue = value
                UpdateLinks()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function Realize(ByVal link As BarItemLink, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As IEnumerable(Of ToolStripItem)
            Dim c As Control
            If TypeOf Edit Is RepositoryItemComboBox Then
                Dim ri As RepositoryItemComboBox = CType(Edit, RepositoryItemComboBox)
                Dim cb As New ComboBox
                cb.DropDownStyle = If(ri.TextEditStyle = Controls.TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                For Each o As Object In ri.Items
                    cb.Items.Add(o)
                Next
                AddHandler cb.SelectionChangeCommitted, Sub(s, e) EditValue = cb.SelectedItem
                c = cb
            ElseIf TypeOf Edit Is RepositoryItemSpinEdit Then
                Dim sp As New SpinEdit
                AddHandler sp.ValueChanged, Sub(s, e) EditValue = sp.Value
                c = sp
            Else
                Dim tb As New TextBox
                If TypeOf Edit Is RepositoryItemTextEdit AndAlso CType(Edit, RepositoryItemTextEdit).MaxLength > 0 Then tb.MaxLength = CType(Edit, RepositoryItemTextEdit).MaxLength
                AddHandler tb.KeyDown, Sub(s, e)
                                           If e.KeyCode = Keys.Enter Then
                                               EditValue = tb.Text
                                               e.Handled = True
                                               e.SuppressKeyPress = True
                                           End If
                                       End Sub
                AddHandler tb.Leave, Sub(s, e) EditValue = tb.Text
                c = tb
            End If
            Dim host As New FixedWidthHost(c)
            host.AutoSize = False
            Return {Track(host, link)}
        End Function

        Friend Overrides Sub UpdateRealized(ByVal tsi As ToolStripItem)
            Dim host As ToolStripControlHost = TryCast(tsi, ToolStripControlHost)
            If host Is Nothing Then
                MyBase.UpdateRealized(tsi)
                Return
            End If
            host.Enabled = Enabled
            host.Available = IsShown
            If TypeOf host Is FixedWidthHost Then CType(host, FixedWidthHost).FixedWidth = mWidth
            host.Size = New Size(mWidth, host.Control.Height)
            host.ToolTipText = If(Hint <> "", Hint, Caption)
            Dim v As String = If(mEditValue Is Nothing, "", mEditValue.ToString())
            If TypeOf host.Control Is ComboBox Then
                Dim cb As ComboBox = CType(host.Control, ComboBox)
                ' Mono's IndexOf throws on Nothing (an empty value selects no item).
                Dim i As Integer = If(mEditValue Is Nothing, -1, cb.Items.IndexOf(mEditValue))
                If i >= 0 Then cb.SelectedIndex = i Else cb.Text = v
            ElseIf TypeOf host.Control Is SpinEdit Then
                CType(host.Control, SpinEdit).EditValue = mEditValue
            ElseIf host.Control.Text <> v Then
                host.Control.Text = v
            End If
        End Sub
    End Class

#End Region

    ''' <summary>Hosts a bar editor at the item's width (the layout asks the preferred size).</summary>
    Friend Class FixedWidthHost
        Inherits ToolStripControlHost

        Friend FixedWidth As Integer = 100

        Friend Sub New(ByVal c As Control)
            MyBase.New(c)
        End Sub

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return New Size(FixedWidth, MyBase.GetPreferredSize(constrainingSize).Height)
        End Function
    End Class

    ''' <summary>Turns links into ToolStripItems and keeps drop-downs current when they open.</summary>
    Friend Module BarRealizer

        Friend Function RealizeLink(ByVal info As LinkPersistInfo, ByVal inMenu As Boolean, ByVal onStatusBar As Boolean) As List(Of ToolStripItem)
            Dim list As New List(Of ToolStripItem)
            If info.Item Is Nothing Then Return list
            Dim items As New List(Of ToolStripItem)(info.Item.Realize(New BarItemLink(info, Not inMenu AndAlso Not onStatusBar), inMenu, onStatusBar))
            If info.BeginGroup AndAlso items.Count > 0 Then
                Dim sep As New ToolStripSeparator
                sep.Tag = info
                list.Add(sep)
            End If
            list.AddRange(items)
            Return list
        End Function

        Friend Sub Fill(ByVal target As ToolStripItemCollection, ByVal links As IEnumerable(Of LinkPersistInfo), ByVal inMenu As Boolean, ByVal onStatusBar As Boolean)
            Clear(target)
            For Each info As LinkPersistInfo In links
                For Each tsi As ToolStripItem In RealizeLink(info, inMenu, onStatusBar)
                    target.Add(tsi)
                Next
            Next
            HideLoneSeparators(target)
        End Sub

        ''' <summary>Hides a separator that would start a menu or follow another separator.</summary>
        Friend Sub HideLoneSeparators(ByVal items As ToolStripItemCollection)
            Dim seenVisible As Boolean = False
            For Each tsi As ToolStripItem In items
                If TypeOf tsi Is ToolStripSeparator Then
                    tsi.Available = seenVisible
                    If seenVisible Then seenVisible = False
                ElseIf tsi.Available Then
                    seenVisible = True
                End If
            Next
        End Sub

        ''' <summary>Forgets and disposes the ToolStripItems of a collection (and of their drop-downs).</summary>
        Friend Sub Clear(ByVal items As ToolStripItemCollection)
            For Each tsi As ToolStripItem In New List(Of ToolStripItem)(items.Cast(Of ToolStripItem)())
                Dim link As BarItemLink = TryCast(tsi.Tag, BarItemLink)
                If link IsNot Nothing Then link.Item.Realized.Remove(tsi)
                If TypeOf tsi Is ToolStripDropDownItem Then Clear(CType(tsi, ToolStripDropDownItem).DropDownItems)
                items.Remove(tsi)
                tsi.Dispose()
            Next
        End Sub

        ''' <summary>Builds a drop-down now (so shortcuts work) and again each time it opens.</summary>
        Friend Function MakeDropDown(ByVal dd As ToolStripDropDownItem, ByVal owner As BarItem, ByVal links As Func(Of List(Of LinkPersistInfo))) As ToolStripDropDownItem
            Fill(dd.DropDownItems, links(), True, False)
            AddDynamic(dd, owner)
            If dd.DropDownItems.Count = 0 Then dd.DropDownItems.Add(New ToolStripSeparator)
            AddHandler dd.DropDownOpening, Sub(s, e)
                                               If TypeOf owner Is MergedSubItem Then
                                                   CType(owner, MergedSubItem).OnOpeningParts()
                                               ElseIf TypeOf owner Is BarSubItem Then
                                                   CType(owner, BarSubItem).OnOpening()
                                               End If
                                               Fill(dd.DropDownItems, links(), True, False)
                                               AddDynamic(dd, owner)
                                           End Sub
            Return dd
        End Function

        Private Sub AddDynamic(ByVal dd As ToolStripDropDownItem, ByVal owner As BarItem)
            If TypeOf owner Is BarListItem Then
                For Each tsi As ToolStripItem In CType(owner, BarListItem).RealizeStrings()
                    dd.DropDownItems.Add(tsi)
                Next
            End If
        End Sub

        ''' <summary>The links of a parent bar or menu with a child's merged in, by MergeType, ordered by MergeOrder.</summary>
        Friend Function MergeLinks(ByVal parentLinks As IEnumerable(Of LinkPersistInfo), ByVal childLinks As IEnumerable(Of LinkPersistInfo)) As List(Of LinkPersistInfo)
            Dim result As New List(Of LinkPersistInfo)(parentLinks)
            For Each c As LinkPersistInfo In childLinks
                If c.Item Is Nothing Then Continue For
                Dim key As String = PlainCaption(c.Item.Caption)
                Dim p As LinkPersistInfo = result.FirstOrDefault(Function(l) l.Item IsNot Nothing AndAlso PlainCaption(l.Item.Caption) = key)
                Select Case c.Item.MergeType
                    Case BarMenuMerge.Remove
                        If p IsNot Nothing Then result.Remove(p)
                    Case BarMenuMerge.Replace
                        If p IsNot Nothing Then result(result.IndexOf(p)) = c Else result.Add(c)
                    Case BarMenuMerge.MergeItems
                        If p IsNot Nothing AndAlso TypeOf p.Item Is BarSubItem AndAlso TypeOf c.Item Is BarSubItem Then
                            Dim ps As BarSubItem = CType(p.Item, BarSubItem)
                            Dim cs As BarSubItem = CType(c.Item, BarSubItem)
                            Dim merged As New MergedSubItem(ps, MergeLinks(ps.GetLinks(), cs.GetLinks()), ps, cs)
                            result(result.IndexOf(p)) = New LinkPersistInfo(merged, p.BeginGroup)
                        Else
                            result.Add(c)
                        End If
                    Case Else
                        result.Add(c)
                End Select
            Next
            Return result.Select(Function(l, i) New With {.Link = l, .Index = i}).OrderBy(Function(x) If(x.Link.Item Is Nothing, 0, x.Link.Item.MergeOrder)).ThenBy(Function(x) x.Index).Select(Function(x) x.Link).ToList()
        End Function

        Private Function PlainCaption(ByVal caption As String) As String
            Return If(caption, "").Replace("&", "").Trim().ToLowerInvariant()
        End Function
    End Module

#Region "Bars and manager"

    Public Class OptionsBar
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowRename As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A toolbar, the main menu or the status bar of a manager; realised as a ToolStrip.</summary>
    Public Class Bar
        Inherits Component

        Private ReadOnly mLinksPersistInfo As New LinksInfo
        Private ReadOnly mOptionsBar As New OptionsBar
        Private mVisible As Boolean = True
        Private mMerged As Bar
        Friend Strip As ToolStrip

        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property DockRow As Integer
        Public Property DockCol As Integer
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatLocation As Point
        Public Property BarItemHorzIndent As Integer
        Friend Property Manager As BarManager

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return mLinksPersistInfo
            End Get
        End Property

        Public ReadOnly Property OptionsBar() As OptionsBar
            Get
                Return mOptionsBar
            End Get
        End Property

        Public ReadOnly Property IsMainMenu() As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.MainMenu Is Me
            End Get
        End Property

        Public Property Visible() As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Strip IsNot Nothing Then Strip.Visible = value
            End Set
        End Property

        ''' <summary>Shows another bar's links in this one (by MergeType and MergeOrder) until UnMerge.</summary>
        Public Sub Merge(ByVal bar As Bar)
            mMerged = bar
            Refill()
        End Sub

        Public Sub UnMerge()
            mMerged = Nothing
            Refill()
        End Sub

        Friend Function GetLinks() As List(Of LinkPersistInfo)
            If mMerged Is Nothing Then Return New List(Of LinkPersistInfo)(mLinksPersistInfo)
            Return BarRealizer.MergeLinks(mLinksPersistInfo, mMerged.GetLinks())
        End Function

        Friend Overridable Function GetShownLinks() As List(Of LinkPersistInfo)
            If IsMainMenu AndAlso Manager.MergedChild IsNot Nothing AndAlso Manager.MergedChild.MainMenu IsNot Nothing Then
                Return BarRealizer.MergeLinks(GetLinks(), Manager.MergedChild.MainMenu.GetLinks())
            End If
            Return GetLinks()
        End Function

        Friend Sub Refill()
            If Strip Is Nothing Then Return
            Strip.SuspendLayout()
            BarRealizer.Fill(Strip.Items, GetShownLinks(), TypeOf Strip Is MenuStrip, TypeOf Strip Is StatusStrip)
            Strip.ResumeLayout()
        End Sub
    End Class

    Public Class BarsCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of Bar)

        Private ReadOnly mManager As BarManager

        Friend Sub New(ByVal manager As BarManager)
            mManager = manager
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Bar)
            item.Manager = mManager
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class BarItems
        Inherits DevExpress.Utils.AddRangeCollection(Of BarItem)

        Private ReadOnly mManager As BarManager

        Friend Sub New(ByVal manager As BarManager)
            mManager = manager
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BarItem)
            item.Manager = mManager
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>Marks where bars dock on the form; the manager puts its strips at the form's edges.</summary>
    Public Class BarDockControl
        Inherits Control

        Public Sub New()
            TabStop = False
            Size = Size.Empty
        End Sub
    End Class

    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property PaintStyleName As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Builds a MenuStrip (main menu), a StatusStrip (status bar) and a ToolStrip per other bar on its
    ''' form at EndInit. On an MDI parent it merges the active child's main menu into its own, raising
    ''' UnMerge and Merge with the child's manager.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private Shared ReadOnly sManagers As New List(Of BarManager)
        Private Shared sFilter As ShortcutFilter
        Private ReadOnly mBars As BarsCollection
        Private ReadOnly mItems As BarItems
        Private ReadOnly mDockControls As New List(Of BarDockControl)
        Private ReadOnly mRepositoryItems As New RepositoryItemCollection
        Private mForm As Control
        Private mInit As Boolean
        Private mUpdating As Integer
        Private mBuilt As Boolean
        Private mMergedChild As BarManager
        Public Event Merge As BarManagerMergeEventHandler
        Public Event UnMerge As BarManagerMergeEventHandler

        Public Sub New()
            mBars = New BarsCollection(Me)
            mItems = New BarItems(Me)
        End Sub

        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property Controller As BarAndDockingController
        Public Property ShowFullMenus As Boolean
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True

        Public ReadOnly Property Bars() As BarsCollection
            Get
                Return mBars
            End Get
        End Property

        Public ReadOnly Property Items() As BarItems
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property DockControls() As List(Of BarDockControl)
            Get
                Return mDockControls
            End Get
        End Property

        Public ReadOnly Property RepositoryItems() As RepositoryItemCollection
            Get
                Return mRepositoryItems
            End Get
        End Property

        Friend ReadOnly Property MergedChild() As BarManager
            Get
                Return mMergedChild
            End Get
        End Property

        Public Property Form() As Control
            Get
                Return mForm
            End Get
            Set(ByVal value As Control)
                mForm = value
                SyncLock sManagers
                    If Not sManagers.Contains(Me) Then sManagers.Add(Me)
                End SyncLock
                If sFilter Is Nothing Then
                    sFilter = New ShortcutFilter
                    Application.AddMessageFilter(sFilter)
                End If
                ' Without BeginInit/EndInit the strips are made once the form has a window.
                If Not mInit AndAlso value IsNot Nothing Then
                    If value.IsHandleCreated Then Build() Else AddHandler value.HandleCreated, Sub(s, e) Build()
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Build()
        End Sub

        Public Sub BeginUpdate()
            mUpdating += 1
        End Sub

        Public Sub EndUpdate()
            If mUpdating > 0 Then mUpdating -= 1
        End Sub

        ''' <summary>Puts one strip per bar on the form, ordered by dock side, row and column.</summary>
        Private Sub Build()
            If mBuilt OrElse mForm Is Nothing Then Return
            mBuilt = True
            Dim ordered = mBars.OrderBy(Function(b) If(b Is MainMenu, 0, 1)).ThenBy(Function(b) b.DockRow).ThenBy(Function(b) b.DockCol).ToList()
            mForm.SuspendLayout()
            ' Later controls dock first, so the strips are added from the innermost to the outermost.
            For i As Integer = ordered.Count - 1 To 0 Step -1
                Dim b As Bar = ordered(i)
                If b.DockStyle = BarDockStyle.Bottom OrElse b Is StatusBar Then Continue For
                AddStrip(b, DockStyle.Top)
            Next
            For i As Integer = 0 To ordered.Count - 1
                Dim b As Bar = ordered(i)
                If b.DockStyle = BarDockStyle.Bottom OrElse b Is StatusBar Then AddStrip(b, DockStyle.Bottom)
            Next
            mForm.ResumeLayout()
            Dim f As Form = TryCast(mForm, Form)
            If f IsNot Nothing AndAlso MainMenu IsNot Nothing AndAlso MainMenu.Strip IsNot Nothing Then f.MainMenuStrip = CType(MainMenu.Strip, MenuStrip)
            If f IsNot Nothing AndAlso f.IsMdiContainer Then AddHandler f.MdiChildActivate, AddressOf OnMdiChildActivate
        End Sub

        Private Sub AddStrip(ByVal b As Bar, ByVal dock As DockStyle)
            Dim ts As ToolStrip
            If b Is MainMenu Then
                ts = New MenuStrip
                CType(ts, MenuStrip).AllowMerge = False
            ElseIf b Is StatusBar Then
                ts = New StatusStrip
            Else
                ts = New ToolStrip
                ts.GripStyle = If(b.OptionsBar.DrawDragBorder, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
                ts.AllowMerge = False
            End If
            ts.Name = b.BarName
            ts.Text = b.Text
            ts.Dock = dock
            ts.Visible = b.Visible
            b.Strip = ts
            b.Refill()
            mForm.Controls.Add(ts)
        End Sub

        Private Shared Function ManagerOf(ByVal f As Form) As BarManager
            If f Is Nothing Then Return Nothing
            SyncLock sManagers
                Return sManagers.FirstOrDefault(Function(m) m.mForm Is f AndAlso Not m.IsDisposedManager)
            End SyncLock
        End Function

        Private mDisposed As Boolean

        Friend ReadOnly Property IsDisposedManager() As Boolean
            Get
                Return mDisposed
            End Get
        End Property

        Private Sub OnMdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
            Dim f As Form = CType(mForm, Form)
            Dim child As BarManager = ManagerOf(f.ActiveMdiChild)
            If child Is mMergedChild Then Return
            If mMergedChild IsNot Nothing Then
                Dim old As BarManager = mMergedChild
                mMergedChild = Nothing
                If old.MainMenu IsNot Nothing AndAlso old.MainMenu.Strip IsNot Nothing AndAlso Not old.mDisposed Then old.MainMenu.Strip.Visible = old.MainMenu.Visible
                If MainMenu IsNot Nothing Then MainMenu.Refill()
                RaiseEvent UnMerge(Me, New BarManagerMergeEventArgs(old))
            End If
            If child IsNot Nothing Then
                mMergedChild = child
                If child.MainMenu IsNot Nothing AndAlso child.MainMenu.Strip IsNot Nothing Then child.MainMenu.Strip.Visible = False
                If MainMenu IsNot Nothing Then MainMenu.Refill()
                RaiseEvent Merge(Me, New BarManagerMergeEventArgs(child))
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            mDisposed = True
            SyncLock sManagers
                sManagers.Remove(Me)
            End SyncLock
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Finds the enabled, shown item of this manager whose shortcut is the key.</summary>
        Friend Function FindShortcut(ByVal key As Keys) As BarItem
            For Each item As BarItem In mItems
                If item.ShortcutKey <> Keys.None AndAlso item.ShortcutKey = key AndAlso item.Enabled AndAlso item.IsShown Then Return item
            Next
            Return Nothing
        End Function

        ''' <summary>Runs item shortcuts: the focused form's manager first, then its MDI parent's or active child's.</summary>
        Private Class ShortcutFilter
            Implements IMessageFilter

            Private Const WM_KEYDOWN As Integer = &H100
            Private Const WM_SYSKEYDOWN As Integer = &H104

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
                Dim key As Keys = CType(CInt(m.WParam.ToInt64() And &HFFFF), Keys) Or Control.ModifierKeys
                Dim target As Control = Control.FromChildHandle(m.HWnd)
                If target Is Nothing Then Return False
                Dim f As Form = target.FindForm()
                If f Is Nothing Then Return False
                Dim candidates As New List(Of Form)
                candidates.Add(f)
                If f.MdiParent IsNot Nothing Then candidates.Add(f.MdiParent)
                If f.IsMdiContainer AndAlso f.ActiveMdiChild IsNot Nothing Then candidates.Insert(0, f.ActiveMdiChild)
                For Each cf As Form In candidates
                    Dim mgr As BarManager = ManagerOf(cf)
                    If mgr Is Nothing Then Continue For
                    Dim item As BarItem = mgr.FindShortcut(key)
                    If item IsNot Nothing Then
                        item.PerformClick()
                        Return True
                    End If
                Next
                Return False
            End Function
        End Class
    End Class

    ''' <summary>A context menu's links, as the designer sets them.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mLinksPersistInfo As New LinksInfo

        Public Property Name As String = ""
        Public Property Manager As BarManager

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return mLinksPersistInfo
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

#End Region

End Namespace
