' Stands in for the DevExpress XtraGrid grid: a GridControl hosts a DataGridView that its GridView
' drives (columns from GridColumn definitions, row handles = row positions, the new item row, cell
' values and display text, selection, format conditions, in-cell editors from repository items, row
' validation) and, for LevelTree details, a tab of detail grids bound to the focused row's relation.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedRow
        ShowForFocusedCell
        ShowOnlyInEditor
    End Enum

    Public Delegate Sub CustomColumnDisplayTextEventHandler(ByVal sender As Object, ByVal e As CustomColumnDisplayTextEventArgs)

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs

        Private ReadOnly mColumn As GridColumn
        Private ReadOnly mValue As Object
        Private ReadOnly mRowHandle As Integer

        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object, ByVal displayText As String)
            mRowHandle = rowHandle
            mColumn = column
            mValue = value
            Me.DisplayText = displayText
        End Sub

        Public Property DisplayText As String

        Public ReadOnly Property Column() As GridColumn
            Get
                Return mColumn
            End Get
        End Property

        Public ReadOnly Property Value() As Object
            Get
                Return mValue
            End Get
        End Property

        Public ReadOnly Property RowHandle() As Integer
            Get
                Return mRowHandle
            End Get
        End Property
    End Class

    Public Delegate Sub CustomRowCellEditEventHandler(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs)

    Public Class CustomRowCellEditEventArgs
        Inherits EventArgs

        Private ReadOnly mRowHandle As Integer
        Private ReadOnly mColumn As GridColumn

        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal repositoryItem As RepositoryItem)
            mRowHandle = rowHandle
            mColumn = column
            Me.RepositoryItem = repositoryItem
        End Sub

        Public Property RepositoryItem As RepositoryItem

        Public ReadOnly Property RowHandle() As Integer
            Get
                Return mRowHandle
            End Get
        End Property

        Public ReadOnly Property Column() As GridColumn
            Get
                Return mColumn
            End Get
        End Property
    End Class

    Public Delegate Sub ValidateRowEventHandler(ByVal sender As Object, ByVal e As ValidateRowEventArgs)

    ''' <summary>The row an event is about (ValidateRowEventArgs, InvalidRowExceptionEventArgs).</summary>
    Public Class RowObjectEventArgs
        Inherits EventArgs

        Private ReadOnly mRowHandle As Integer

        Public Sub New(ByVal rowHandle As Integer)
            mRowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle() As Integer
            Get
                Return mRowHandle
            End Get
        End Property
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs

        Public Sub New(ByVal rowHandle As Integer)
            MyBase.New(rowHandle)
        End Sub

        Public Property Valid As Boolean = True
    End Class

    Public Delegate Sub InvalidRowExceptionEventHandler(ByVal sender As Object, ByVal e As InvalidRowExceptionEventArgs)

    Public Class InvalidRowExceptionEventArgs
        Inherits RowObjectEventArgs

        Public Sub New(ByVal rowHandle As Integer)
            MyBase.New(rowHandle)
        End Sub

        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
    End Class

    ''' <summary>A view of a grid control's data.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mGridControl As GridControl
        Public Event DataSourceChanged As EventHandler
        Public Event KeyDown As KeyEventHandler

        Public Property Name As String = ""
        Public Property ViewCaption As String = ""
        Public Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Property GridControl() As GridControl
            Get
                Return mGridControl
            End Get
            Set(ByVal value As GridControl)
                mGridControl = value
            End Set
        End Property

        Friend Sub RaiseDataSourceChanged()
            RaiseEvent DataSourceChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        ''' <summary>Makes one column per field of the bound data.</summary>
        Public Overridable Sub PopulateColumns()
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A view with columns and sorting.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private ReadOnly mColumns As GridColumnCollection
        Private ReadOnly mSortInfo As GridColumnSortInfoCollection

        Protected Sub New()
            mColumns = New GridColumnCollection(Me)
            mSortInfo = New GridColumnSortInfoCollection(Me)
        End Sub

        Public ReadOnly Property Columns() As GridColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property SortInfo() As GridColumnSortInfoCollection
            Get
                Return mSortInfo
            End Get
        End Property

        Friend MustOverride Sub OnColumnChanged(ByVal column As GridColumn)
        Friend MustOverride Sub OnColumnsChanged()
        Friend MustOverride Sub OnVisibleIndexChanged(ByVal column As GridColumn)
        Friend MustOverride Sub OnSortChanged()
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        [Default]
        CellFocus
        RowFocus
        None
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
        VisibleAlways
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Delegate Sub InitNewRowEventHandler(ByVal sender As Object, ByVal e As InitNewRowEventArgs)

    Public Class InitNewRowEventArgs
        Inherits EventArgs

        Private ReadOnly mRowHandle As Integer

        Public Sub New(ByVal rowHandle As Integer)
            mRowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle() As Integer
            Get
                Return mRowHandle
            End Get
        End Property
    End Class

#Region "Options"

    ''' <summary>Base of the option groups: a change is applied to the view's grid at once.</summary>
    Public Class ViewOptions
        Friend Owner As GridView

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.ApplyOptions()
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Inherits ViewOptions

        Private mEditable As Boolean = True

        Public Property Editable() As Boolean
            Get
                Return mEditable
            End Get
            Set(ByVal value As Boolean)
                mEditable = value
                Changed()
            End Set
        End Property

        Public Property KeepFocusedRowOnUpdate As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Inherits ViewOptions

        Private mAllowColumnMoving As Boolean = True
        Private mAllowColumnResizing As Boolean = True
        Private mAllowSort As Boolean = True
        Private mAllowRowSizing As Boolean

        Public Property AllowColumnMoving() As Boolean
            Get
                Return mAllowColumnMoving
            End Get
            Set(ByVal value As Boolean)
                mAllowColumnMoving = value
                Changed()
            End Set
        End Property

        Public Property AllowColumnResizing() As Boolean
            Get
                Return mAllowColumnResizing
            End Get
            Set(ByVal value As Boolean)
                mAllowColumnResizing = value
                Changed()
            End Set
        End Property

        Public Property AllowSort() As Boolean
            Get
                Return mAllowSort
            End Get
            Set(ByVal value As Boolean)
                mAllowSort = value
                Changed()
            End Set
        End Property

        Public Property AllowRowSizing() As Boolean
            Get
                Return mAllowRowSizing
            End Get
            Set(ByVal value As Boolean)
                mAllowRowSizing = value
                Changed()
            End Set
        End Property

        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Inherits ViewOptions

        Public Property AllowZoomDetail As Boolean = True
        Public Property EnableDetailToolTip As Boolean
        Public Property EnableMasterViewMode As Boolean = True
        Public Property ShowDetailTabs As Boolean = True
        Public Property SmartDetailExpand As Boolean = True
        Public Property SmartDetailExpandButton As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Inherits ViewOptions

        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Inherits ViewOptions

        Private mUseTabKey As Boolean = True

        Public Property UseTabKey() As Boolean
            Get
                Return mUseTabKey
            End Get
            Set(ByVal value As Boolean)
                mUseTabKey = value
                Changed()
            End Set
        End Property

        Public Property AutoFocusNewRow As Boolean
        Public Property AutoMoveRowFocus As Boolean = True
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridOptionsPrint
        Inherits ViewOptions

        Public Property PrintDetails As Boolean
    End Class

    Public Class GridOptionsSelection
        Inherits ViewOptions

        Private mMultiSelect As Boolean

        Public Property MultiSelect() As Boolean
            Get
                Return mMultiSelect
            End Get
            Set(ByVal value As Boolean)
                mMultiSelect = value
                Changed()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Inherits ViewOptions

        Private mColumnAutoWidth As Boolean = True
        Private mNewItemRowPosition As NewItemRowPosition = NewItemRowPosition.None
        Private mShowColumnHeaders As Boolean = True
        Private mShowVertLines As Boolean = True

        Public Property ColumnAutoWidth() As Boolean
            Get
                Return mColumnAutoWidth
            End Get
            Set(ByVal value As Boolean)
                mColumnAutoWidth = value
                Changed()
            End Set
        End Property

        Public Property NewItemRowPosition() As NewItemRowPosition
            Get
                Return mNewItemRowPosition
            End Get
            Set(ByVal value As NewItemRowPosition)
                mNewItemRowPosition = value
                Changed()
            End Set
        End Property

        Public Property ShowColumnHeaders() As Boolean
            Get
                Return mShowColumnHeaders
            End Get
            Set(ByVal value As Boolean)
                mShowColumnHeaders = value
                Changed()
            End Set
        End Property

        Public Property ShowVertLines() As Boolean
            Get
                Return mShowVertLines
            End Get
            Set(ByVal value As Boolean)
                mShowVertLines = value
                Changed()
            End Set
        End Property

        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanel As Boolean = True
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class GridViewAppearances
        Private ReadOnly mRow As New AppearanceObject
        Private ReadOnly mSelectedRow As New AppearanceObject
        Private ReadOnly mFocusedCell As New AppearanceObject
        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler mRow.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
            AddHandler mSelectedRow.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
            AddHandler mFocusedCell.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Row() As AppearanceObject
            Get
                Return mRow
            End Get
        End Property

        Public ReadOnly Property SelectedRow() As AppearanceObject
            Get
                Return mSelectedRow
            End Get
        End Property

        Public ReadOnly Property FocusedCell() As AppearanceObject
            Get
                Return mFocusedCell
            End Get
        End Property
    End Class

#End Region

    ''' <summary>
    ''' Drives a DataGridView. Row handles are the rows' positions on screen (0 = top); the row being
    ''' added (and the empty new item row) is GridControl.NewItemRowHandle.
    ''' </summary>
    Public Class GridView
        Inherits ColumnView

        Private WithEvents mGrid As InnerGrid
        Private ReadOnly mFormatConditions As New StyleFormatConditionCollection
        Private ReadOnly mAppearance As New GridViewAppearances
        Private ReadOnly mOptionsBehavior As New GridOptionsBehavior
        Private ReadOnly mOptionsCustomization As New GridOptionsCustomization
        Private ReadOnly mOptionsDetail As New GridOptionsDetail
        Private ReadOnly mOptionsLayout As New OptionsLayoutGrid
        Private ReadOnly mOptionsMenu As New GridOptionsMenu
        Private ReadOnly mOptionsNavigation As New GridOptionsNavigation
        Private ReadOnly mOptionsPrint As New GridOptionsPrint
        Private ReadOnly mOptionsSelection As New GridOptionsSelection
        Private ReadOnly mOptionsView As New GridOptionsView
        Private ReadOnly mHookedEditors As New Dictionary(Of Control, EditorButtonStrip)
        Private WithEvents mPopup As New PopupHost
        Private mPopupItem As RepositoryItemPopupContainerEdit
        Private mPopupEditor As Control
        Private mInit As Integer
        Private mUpdating As Integer
        Private mSortPending As Boolean
        Private mSyncing As Boolean

        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event CustomRowCellEdit As CustomRowCellEditEventHandler
        Public Event InitNewRow As InitNewRowEventHandler
        Public Event ValidateRow As ValidateRowEventHandler
        Public Event InvalidRowException As InvalidRowExceptionEventHandler
        Public Event SelectionChanged As DevExpress.Data.SelectionChangedEventHandler

        Public Sub New()
            For Each o As ViewOptions In New ViewOptions() {mOptionsBehavior, mOptionsCustomization, mOptionsDetail, mOptionsMenu, mOptionsNavigation, mOptionsPrint, mOptionsSelection, mOptionsView}
                o.Owner = Me
            Next
            AddHandler mAppearance.Changed, Sub(s, e) ApplyOptions()
            AddHandler mFormatConditions.Changed, Sub(s, e) If mGrid IsNot Nothing Then mGrid.Invalidate()
        End Sub

        ''' <summary>A view made in code for a grid control (for example a detail level).</summary>
        Public Sub New(ByVal grid As GridControl)
            Me.New()
            GridControl = grid
        End Sub

#Region "Properties"

        Public ReadOnly Property FormatConditions() As StyleFormatConditionCollection
            Get
                Return mFormatConditions
            End Get
        End Property

        Public ReadOnly Property Appearance() As GridViewAppearances
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property OptionsBehavior() As GridOptionsBehavior
            Get
                Return mOptionsBehavior
            End Get
        End Property

        Public ReadOnly Property OptionsCustomization() As GridOptionsCustomization
            Get
                Return mOptionsCustomization
            End Get
        End Property

        Public ReadOnly Property OptionsDetail() As GridOptionsDetail
            Get
                Return mOptionsDetail
            End Get
        End Property

        Public ReadOnly Property OptionsLayout() As OptionsLayoutGrid
            Get
                Return mOptionsLayout
            End Get
        End Property

        Public ReadOnly Property OptionsMenu() As GridOptionsMenu
            Get
                Return mOptionsMenu
            End Get
        End Property

        Public ReadOnly Property OptionsNavigation() As GridOptionsNavigation
            Get
                Return mOptionsNavigation
            End Get
        End Property

        Public ReadOnly Property OptionsPrint() As GridOptionsPrint
            Get
                Return mOptionsPrint
            End Get
        End Property

        Public ReadOnly Property OptionsSelection() As GridOptionsSelection
            Get
                Return mOptionsSelection
            End Get
        End Property

        Public ReadOnly Property OptionsView() As GridOptionsView
            Get
                Return mOptionsView
            End Get
        End Property

        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.Default
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

#End Region

#Region "Attaching to a DataGridView"

        Friend Sub Attach(ByVal grid As InnerGrid)
            If mGrid Is grid Then Return
            mGrid = grid
            grid.View = Me
            ApplyOptions()
            SyncColumns()
        End Sub

        ''' <summary>Binds the grid; columns are made from the fields when the view has none yet.</summary>
        Friend Sub Bind(ByVal dataSource As Object, ByVal dataMember As String)
            If mGrid Is Nothing Then Return
            If dataSource IsNot Nothing AndAlso Columns.Count = 0 Then PopulateColumnsFrom(dataSource, dataMember)
            SetGridSource(dataSource, dataMember)
            mSortPending = True
            ApplySort()
            ApplyCellEditors()
            RaiseDataSourceChanged()
        End Sub

        ''' <summary>Binds the grid afresh, so its rows follow the current columns.</summary>
        Private Sub SetGridSource(ByVal dataSource As Object, ByVal dataMember As String)
            mSyncing = True
            Try
                mGrid.DataSource = Nothing
                mGrid.DataMember = ""
                mGrid.DataSource = dataSource
                mGrid.DataMember = If(dataMember, "")
            Finally
                mSyncing = False
            End Try
        End Sub

        Public Overrides Sub BeginInit()
            mInit += 1
        End Sub

        Public Overrides Sub EndInit()
            If mInit > 0 Then mInit -= 1
            If mInit = 0 Then
                ApplyOptions()
                SyncColumns()
            End If
        End Sub

        Public Sub BeginUpdate()
            mUpdating += 1
            If mGrid IsNot Nothing Then mGrid.SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            If mUpdating = 0 Then Return
            mUpdating -= 1
            If mGrid IsNot Nothing Then mGrid.ResumeLayout()
            If mUpdating = 0 Then
                SyncColumns()
                ApplySort()
            End If
        End Sub

        ''' <summary>Column changes wait only for designer initialisation; BeginUpdate holds off painting alone.</summary>
        Private ReadOnly Property Deferred() As Boolean
            Get
                Return mGrid Is Nothing OrElse mInit > 0
            End Get
        End Property

        ''' <summary>Puts the option groups and appearances on the grid.</summary>
        Friend Sub ApplyOptions()
            If mGrid Is Nothing Then Return
            With mGrid
                .ReadOnly = Not mOptionsBehavior.Editable
                ' The new item row is kept by the view itself (see AddNewRow and the keys below).
                .AllowUserToAddRows = False
                .MultiSelect = mOptionsSelection.MultiSelect
                .ColumnHeadersVisible = mOptionsView.ShowColumnHeaders
                .AutoSizeColumnsMode = If(mOptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                .CellBorderStyle = If(mOptionsView.ShowVertLines, DataGridViewCellBorderStyle.Single, DataGridViewCellBorderStyle.SingleHorizontal)
                .AllowUserToOrderColumns = mOptionsCustomization.AllowColumnMoving
                .AllowUserToResizeColumns = mOptionsCustomization.AllowColumnResizing
                .AllowUserToResizeRows = mOptionsCustomization.AllowRowSizing
                .StandardTab = Not mOptionsNavigation.UseTabKey
                .BorderStyle = If(BorderStyle = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
                Dim a As GridViewAppearances = mAppearance
                .RowsDefaultCellStyle.BackColor = If(a.Row.BackColor.IsEmpty, SystemColors.Window, a.Row.BackColor)
                If Not a.SelectedRow.BackColor.IsEmpty Then
                    .RowsDefaultCellStyle.SelectionBackColor = a.SelectedRow.BackColor
                    .RowsDefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                Else
                    .RowsDefaultCellStyle.SelectionBackColor = SystemColors.Highlight
                    .RowsDefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
                End If
                .Invalidate()
            End With
            For Each c As GridColumn In Columns
                SyncColumn(c)
            Next
        End Sub

#End Region

#Region "Columns"

        Friend Overrides Sub OnColumnChanged(ByVal column As GridColumn)
            If Not Deferred Then SyncColumn(column)
        End Sub

        Friend Overrides Sub OnColumnsChanged()
            If Not Deferred Then SyncColumns()
        End Sub

        Friend Overrides Sub OnVisibleIndexChanged(ByVal column As GridColumn)
            ' Visible columns keep indexes 0, 1, 2... in order; the changed one takes its new place.
            Dim shown As List(Of GridColumn) = Columns.Where(Function(c) c.Visible AndAlso c IsNot column).OrderBy(Function(c) c.VisibleIndex).ToList()
            If column.Visible Then shown.Insert(Math.Min(column.VisibleIndex, shown.Count), column)
            For i As Integer = 0 To shown.Count - 1
                shown(i).SetVisibleIndexQuiet(i)
            Next
            If Not Deferred Then SyncColumns()
        End Sub

        Friend Overrides Sub OnSortChanged()
            mSortPending = True
            If Not Deferred Then ApplySort()
        End Sub

        Private Function FindGridColumn(ByVal column As GridColumn) As DataGridViewColumn
            For Each dc As DataGridViewColumn In mGrid.Columns
                If dc.Tag Is column Then Return dc
            Next
            Return Nothing
        End Function

        ''' <summary>Makes the grid's columns match Columns: one DataGridViewColumn each, in VisibleIndex order.</summary>
        Friend Sub SyncColumns()
            If mGrid Is Nothing Then Return
            For Each dc As DataGridViewColumn In mGrid.Columns.Cast(Of DataGridViewColumn)().ToList()
                If Not Columns.Contains(TryCast(dc.Tag, GridColumn)) Then mGrid.Columns.Remove(dc)
            Next
            For Each c As GridColumn In Columns
                If FindGridColumn(c) Is Nothing Then
                    Dim dc As DataGridViewColumn
                    If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then dc = New DataGridViewCheckBoxColumn Else dc = New DataGridViewTextBoxColumn
                    dc.Tag = c
                    mGrid.Columns.Add(dc)
                End If
                SyncColumn(c)
            Next
            ' Columns fixed to the left come first, then the others by VisibleIndex, hidden ones last.
            Dim order As List(Of DataGridViewColumn) = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.Fixed = FixedStyle.Left, 0, 1)).ThenBy(Function(c) c.VisibleIndex).Concat(Columns.Where(Function(c) Not c.Visible)).Select(Function(c) FindGridColumn(c)).ToList()
            For i As Integer = 0 To order.Count - 1
                If order(i).DisplayIndex <> i Then order(i).DisplayIndex = i
            Next
            ' Some runtimes do not shift the other columns; there, each one in turn is sent past the end.
            If Enumerable.Range(0, order.Count).Any(Function(i) order(i).DisplayIndex <> i) Then
                For i As Integer = 0 To order.Count - 1
                    Try
                        order(i).DisplayIndex = order.Count + i
                    Catch ex As ArgumentOutOfRangeException
                    End Try
                Next
            End If
        End Sub

        Private Sub SyncColumn(ByVal c As GridColumn)
            If mGrid Is Nothing Then Return
            Dim dc As DataGridViewColumn = FindGridColumn(c)
            If dc Is Nothing Then Return
            dc.Name = If(c.Name <> "", c.Name, c.FieldName)
            dc.DataPropertyName = c.FieldName
            dc.HeaderText = c.CustomizationCaption
            dc.Visible = c.Visible
            If Not mOptionsView.ColumnAutoWidth AndAlso c.Width > 0 Then dc.Width = c.Width
            If mOptionsView.ColumnAutoWidth AndAlso c.Width > 0 Then dc.FillWeight = Math.Min(c.Width, 1000)
            dc.ReadOnly = Not c.OptionsColumn.AllowEdit
            Dim sortable As Boolean = If(c.OptionsColumn.AllowSort = DefaultBoolean.Default, mOptionsCustomization.AllowSort, c.OptionsColumn.AllowSort = DefaultBoolean.True)
            dc.SortMode = If(sortable, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            dc.Frozen = (c.Fixed = FixedStyle.Left AndAlso c.Visible)
            dc.DefaultCellStyle.Format = If(c.DisplayFormat.FormatType = FormatType.None, "", c.DisplayFormat.FormatString)
            If c.AppearanceCell.Options.UseBackColor AndAlso Not c.AppearanceCell.BackColor.IsEmpty Then dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor
            If Not c.AppearanceCell.ForeColor.IsEmpty Then dc.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor
            If TypeOf c.ColumnEdit Is RepositoryItemTextEdit AndAlso TypeOf dc Is DataGridViewTextBoxColumn AndAlso CType(c.ColumnEdit, RepositoryItemTextEdit).MaxLength > 0 Then
                CType(dc, DataGridViewTextBoxColumn).MaxInputLength = CType(c.ColumnEdit, RepositoryItemTextEdit).MaxLength
            End If
        End Sub

        ''' <summary>Replaces the columns by one per field of the bound data.</summary>
        Public Overloads Overrides Sub PopulateColumns()
            If mGrid Is Nothing OrElse mGrid.DataSource Is Nothing Then Return
            Dim ds As Object = mGrid.DataSource
            Dim dm As String = mGrid.DataMember
            PopulateColumnsFrom(ds, dm)
            SetGridSource(ds, dm)
            mSortPending = True
            ApplySort()
        End Sub

        ''' <summary>Replaces the columns by one per column of the table.</summary>
        Public Overloads Sub PopulateColumns(ByVal table As DataTable)
            PopulateColumnsFrom(table, "")
        End Sub

        Private Sub PopulateColumnsFrom(ByVal dataSource As Object, ByVal dataMember As String)
            Dim props As PropertyDescriptorCollection = ItemProperties(dataSource, dataMember)
            If props Is Nothing Then Return
            Columns.Clear()
            Dim i As Integer = 0
            For Each p As PropertyDescriptor In props
                If GetType(IList).IsAssignableFrom(p.PropertyType) OrElse GetType(IBindingList).IsAssignableFrom(p.PropertyType) Then Continue For
                Dim c As New GridColumn
                c.FieldName = p.Name
                c.Name = "col" & p.Name
                c.SetVisibleIndexQuiet(i)
                Columns.Add(c)
                i += 1
            Next
        End Sub

        ''' <summary>The fields of the rows of a data source and member ("Table" or "Table.Relation").</summary>
        Friend Shared Function ItemProperties(ByVal dataSource As Object, ByVal dataMember As String) As PropertyDescriptorCollection
            If dataSource Is Nothing Then Return Nothing
            Dim src As Object = dataSource
            If TypeOf src Is DataSet Then
                src = CType(src, DataSet).DefaultViewManager
            ElseIf TypeOf src Is IListSource Then
                src = CType(src, IListSource).GetList()
            End If
            Dim typed As ITypedList = TryCast(src, ITypedList)
            If typed IsNot Nothing Then
                Dim accessors As New List(Of PropertyDescriptor)
                For Each part As String In If(dataMember, "").Split("."c)
                    If part = "" Then Continue For
                    Dim pd As PropertyDescriptor = typed.GetItemProperties(If(accessors.Count = 0, Nothing, accessors.ToArray())).Find(part, True)
                    If pd Is Nothing Then Return Nothing
                    accessors.Add(pd)
                Next
                Return typed.GetItemProperties(If(accessors.Count = 0, Nothing, accessors.ToArray()))
            End If
            Dim list As IList = TryCast(src, IList)
            If list IsNot Nothing AndAlso list.Count > 0 Then Return TypeDescriptor.GetProperties(list(0))
            Return Nothing
        End Function

        Private Function ColumnOf(ByVal fieldName As String) As GridColumn
            Return Columns.ColumnByFieldName(fieldName)
        End Function

        Private Function ColumnAt(ByVal columnIndex As Integer) As GridColumn
            If mGrid Is Nothing OrElse columnIndex < 0 OrElse columnIndex >= mGrid.Columns.Count Then Return Nothing
            Return TryCast(mGrid.Columns(columnIndex).Tag, GridColumn)
        End Function

#End Region

#Region "Rows and handles"

        Private ReadOnly Property Cm() As CurrencyManager
            Get
                If mGrid Is Nothing OrElse mGrid.DataSource Is Nothing OrElse mGrid.BindingContext Is Nothing Then Return Nothing
                Return TryCast(mGrid.BindingContext(mGrid.DataSource, mGrid.DataMember), CurrencyManager)
            End Get
        End Property

        Private Shared Function IsAdding(ByVal r As DataGridViewRow) As Boolean
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            Return drv IsNot Nothing AndAlso drv.IsNew
        End Function

        ''' <summary>Handle of a grid row: its index, or NewItemRowHandle for the row being added (the new item row).</summary>
        Private Function HandleOf(ByVal rowIndex As Integer) As Integer
            If mGrid Is Nothing OrElse rowIndex < 0 OrElse rowIndex >= mGrid.Rows.Count Then Return GridControl.InvalidRowHandle
            Dim r As DataGridViewRow = mGrid.Rows(rowIndex)
            If IsAdding(r) Then Return GridControl.NewItemRowHandle
            Return rowIndex
        End Function

        ''' <summary>The grid row of a handle (the row being added for NewItemRowHandle), or Nothing.</summary>
        Private Function RowOf(ByVal rowHandle As Integer) As DataGridViewRow
            If mGrid Is Nothing Then Return Nothing
            If rowHandle = GridControl.NewItemRowHandle Then
                For Each r As DataGridViewRow In mGrid.Rows
                    If IsAdding(r) Then Return r
                Next
                Return Nothing
            End If
            If rowHandle < 0 OrElse rowHandle >= GridRows Then Return Nothing
            Return mGrid.Rows(rowHandle)
        End Function

        ''' <summary>Rows shown, including a row being added; a new item row kept at the bottom counts as one, as the
        ''' real grid counts it.</summary>
        Public ReadOnly Property RowCount() As Integer
            Get
                If mOptionsView.NewItemRowPosition = NewItemRowPosition.Bottom Then Return DataRowCount + 1
                Return GridRows
            End Get
        End Property

        ''' <summary>Rows of the inner grid, a row being added included.</summary>
        Private ReadOnly Property GridRows() As Integer
            Get
                Return If(mGrid Is Nothing, 0, mGrid.Rows.Count)
            End Get
        End Property

        ''' <summary>Data rows shown, without a row being added.</summary>
        Public ReadOnly Property DataRowCount() As Integer
            Get
                Dim n As Integer = 0
                For i As Integer = 0 To GridRows - 1
                    If Not IsAdding(mGrid.Rows(i)) Then n += 1
                Next
                Return n
            End Get
        End Property

        Public Property FocusedRowHandle() As Integer
            Get
                If mGrid Is Nothing OrElse mGrid.CurrentCell Is Nothing Then Return GridControl.InvalidRowHandle
                Return HandleOf(mGrid.CurrentCell.RowIndex)
            End Get
            Set(ByVal value As Integer)
                Dim r As DataGridViewRow = RowOf(value)
                If r Is Nothing Then Return
                Dim cell As DataGridViewCell = FirstVisibleCell(r)
                If cell IsNot Nothing Then mGrid.CurrentCell = cell
            End Set
        End Property

        Private Function FirstVisibleCell(ByVal r As DataGridViewRow) As DataGridViewCell
            If mGrid.CurrentCell IsNot Nothing AndAlso mGrid.Columns(mGrid.CurrentCell.ColumnIndex).Visible Then Return r.Cells(mGrid.CurrentCell.ColumnIndex)
            Dim dc As DataGridViewColumn = mGrid.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Return If(dc Is Nothing, Nothing, r.Cells(dc.Index))
        End Function

        Public Function IsNewItemRow(ByVal rowHandle As Integer) As Boolean
            Return rowHandle = GridControl.NewItemRowHandle
        End Function

        Public Function IsMasterRow(ByVal rowHandle As Integer) As Boolean
            Return GridControl IsNot Nothing AndAlso GridControl.MainView Is Me AndAlso GridControl.LevelTree.Nodes.Count > 0 AndAlso rowHandle >= 0 AndAlso rowHandle < GridRows
        End Function

        Public Function GetRowHandle(ByVal dataSourceIndex As Integer) As Integer
            Return If(dataSourceIndex >= 0 AndAlso dataSourceIndex < GridRows, dataSourceIndex, GridControl.InvalidRowHandle)
        End Function

        Public Function GetVisibleRowHandle(ByVal visibleIndex As Integer) As Integer
            Return If(visibleIndex >= 0 AndAlso visibleIndex < GridRows, visibleIndex, GridControl.InvalidRowHandle)
        End Function

        Public Function GetVisibleIndex(ByVal rowHandle As Integer) As Integer
            If rowHandle = GridControl.NewItemRowHandle Then
                Dim r As DataGridViewRow = RowOf(rowHandle)
                Return If(r Is Nothing, -1, r.Index)
            End If
            Return If(rowHandle >= 0 AndAlso rowHandle < GridRows, rowHandle, -1)
        End Function

        Public Function GetNextVisibleRow(ByVal rowVisibleIndex As Integer) As Integer
            Return If(rowVisibleIndex + 1 < GridRows, rowVisibleIndex + 1, GridControl.InvalidRowHandle)
        End Function

        Public Function GetPrevVisibleRow(ByVal rowVisibleIndex As Integer) As Integer
            Return If(rowVisibleIndex - 1 >= 0, rowVisibleIndex - 1, GridControl.InvalidRowHandle)
        End Function

        Public Sub MoveFirst()
            If GridRows > 0 Then FocusedRowHandle = 0
        End Sub

        ''' <summary>The DataRow shown in a row, or Nothing.</summary>
        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Dim r As DataGridViewRow = RowOf(rowHandle)
            If r Is Nothing Then Return Nothing
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            If drv IsNot Nothing Then Return drv.Row
            Return TryCast(r.DataBoundItem, DataRow)
        End Function

        Public Function GetRow(ByVal rowHandle As Integer) As Object
            Dim r As DataGridViewRow = RowOf(rowHandle)
            Return If(r Is Nothing, Nothing, r.DataBoundItem)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim item As Object = GetRow(rowHandle)
            If item Is Nothing OrElse fieldName Is Nothing Then Return Nothing
            Dim drv As DataRowView = TryCast(item, DataRowView)
            If drv IsNot Nothing Then
                If Not drv.Row.Table.Columns.Contains(fieldName) Then Return Nothing
                Return drv(fieldName)
            End If
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(item).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(item))
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            Return GetRowCellValue(rowHandle, If(column Is Nothing, Nothing, column.FieldName))
        End Function

        ''' <summary>The text a cell shows: DisplayFormat applied, then CustomColumnDisplayText.</summary>
        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal fieldName As String) As String
            Return DisplayText(rowHandle, ColumnOf(fieldName), GetRowCellValue(rowHandle, fieldName))
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            Return DisplayText(rowHandle, column, GetRowCellValue(rowHandle, column))
        End Function

        Private Function DisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object) As String
            Dim text As String
            If column IsNot Nothing Then
                text = column.DisplayFormat.GetDisplayText(value)
            Else
                text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
            End If
            If column IsNot Nothing AndAlso CustomColumnDisplayTextEvent IsNot Nothing Then
                Dim e As New CustomColumnDisplayTextEventArgs(rowHandle, column, value, text)
                RaiseEvent CustomColumnDisplayText(Me, e)
                text = If(e.DisplayText, "")
            End If
            Return text
        End Function

        ''' <summary>Writes a field of a row; a row other than the focused one is committed at once.</summary>
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
            Dim item As Object = GetRow(rowHandle)
            If item Is Nothing Then Return
            Dim drv As DataRowView = TryCast(item, DataRowView)
            If drv IsNot Nothing Then
                drv(fieldName) = If(value, DBNull.Value)
                If rowHandle <> FocusedRowHandle AndAlso Not drv.IsNew Then drv.EndEdit()
            Else
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(item).Find(fieldName, True)
                If p IsNot Nothing Then p.SetValue(item, value)
            End If
            If mGrid IsNot Nothing Then mGrid.InvalidateRow(RowOf(rowHandle).Index)
        End Sub

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            If column IsNot Nothing Then SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public ReadOnly Property FocusedColumn() As GridColumn
            Get
                If mGrid Is Nothing OrElse mGrid.CurrentCell Is Nothing Then Return Nothing
                Return ColumnAt(mGrid.CurrentCell.ColumnIndex)
            End Get
        End Property

        ''' <summary>Sets the focused cell's value (and the open editor's text).</summary>
        Public Sub SetFocusedValue(ByVal value As Object)
            If mGrid Is Nothing OrElse mGrid.CurrentCell Is Nothing Then Return
            If mGrid.IsCurrentCellInEditMode AndAlso mGrid.EditingControl IsNot Nothing Then
                mGrid.EditingControl.Text = If(value Is Nothing, "", value.ToString())
            End If
            Dim c As GridColumn = FocusedColumn
            If c IsNot Nothing Then SetRowCellValue(FocusedRowHandle, c.FieldName, value)
        End Sub

#End Region

#Region "Selection"

        ''' <summary>Selected row handles in order; without multi-select, the focused row.</summary>
        Public Function GetSelectedRows() As Integer()
            If mGrid Is Nothing Then Return New Integer() {}
            If Not mOptionsSelection.MultiSelect Then
                Dim h As Integer = FocusedRowHandle
                If h = GridControl.InvalidRowHandle Then Return New Integer() {}
                Return New Integer() {h}
            End If
            Return mGrid.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) HandleOf(r.Index)).OrderBy(Function(h) h).ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount() As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub SelectRow(ByVal rowHandle As Integer)
            Dim r As DataGridViewRow = RowOf(rowHandle)
            If r Is Nothing Then Return
            If Not mOptionsSelection.MultiSelect Then
                FocusedRowHandle = rowHandle
            Else
                r.Selected = True
                If mGrid.CurrentCell Is Nothing Then FocusedRowHandle = rowHandle
            End If
        End Sub

        Public Sub ClearSelection()
            If mGrid IsNot Nothing AndAlso mOptionsSelection.MultiSelect Then mGrid.ClearSelection()
        End Sub

        Private Sub mGrid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.SelectionChanged
            If mSyncing Then Return
            RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs)
        End Sub

#End Region

#Region "Editing"

        Public ReadOnly Property IsEditing() As Boolean
            Get
                Return mGrid IsNot Nothing AndAlso mGrid.IsCurrentCellInEditMode
            End Get
        End Property

        ''' <summary>The open editor's value; Nothing when no cell is being edited.</summary>
        Public Property EditingValue() As Object
            Get
                If Not IsEditing Then Return Nothing
                If mGrid.EditingControl IsNot Nothing Then Return mGrid.EditingControl.Text
                Return mGrid.CurrentCell.EditedFormattedValue
            End Get
            Set(ByVal value As Object)
                If IsEditing AndAlso mGrid.EditingControl IsNot Nothing Then mGrid.EditingControl.Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        ''' <summary>Writes the open editor's value into its cell and closes the editor.</summary>
        Public Sub CloseEditor()
            mPopup.Close(PopupCloseMode.Normal)
            If IsEditing Then mGrid.EndEdit()
        End Sub

        ''' <summary>Validates and commits the focused row; returns False when ValidateRow rejects it.</summary>
        Public Function UpdateCurrentRow() As Boolean
            CloseEditor()
            If mGrid Is Nothing OrElse mGrid.CurrentRow Is Nothing Then Return True
            Dim drv As DataRowView = TryCast(mGrid.CurrentRow.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso Not drv.IsNew AndAlso Not drv.IsEdit AndAlso Not mGrid.IsCurrentRowDirty Then Return True
            If Not CheckRow(mGrid.CurrentRow.Index) Then Return False
            Dim wasNew As Boolean = drv IsNot Nothing AndAlso drv.IsNew
            Dim m As CurrencyManager = Cm
            If m IsNot Nothing Then m.EndCurrentEdit() Else If drv IsNot Nothing Then drv.EndEdit()
            If wasNew Then ResyncRows(drv.Row)
            ApplyCellEditors()
            Return True
        End Function

        Public Sub CancelUpdateCurrentRow()
            mPopup.Close(PopupCloseMode.Cancel)
            If mGrid Is Nothing Then Return
            Dim wasNew As Boolean = IsNewItemRow(FocusedRowHandle)
            mGrid.CancelEdit()
            Dim m As CurrencyManager = Cm
            If m IsNot Nothing Then m.CancelCurrentEdit()
            If wasNew Then ResyncRows(Nothing)
        End Sub

        ''' <summary>Rebuilds the grid's rows after a new row was committed or dropped, and focuses the row.</summary>
        Private Sub ResyncRows(ByVal focus As DataRow)
            Dim m As CurrencyManager = Cm
            If m Is Nothing Then Return
            m.Refresh()
            If focus Is Nothing Then Return
            For Each r As DataGridViewRow In mGrid.Rows
                Dim v As DataRowView = TryCast(r.DataBoundItem, DataRowView)
                If v IsNot Nothing AndAlso v.Row Is focus Then
                    Dim cell As DataGridViewCell = FirstVisibleCell(r)
                    If cell IsNot Nothing Then mGrid.CurrentCell = cell
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>Starts a new row at the end, focuses it and raises InitNewRow.</summary>
        Public Sub AddNewRow()
            If mGrid Is Nothing Then Return
            CloseEditor()
            If IsNewItemRow(FocusedRowHandle) Then Return
            If mGrid.CurrentRow IsNot Nothing AndAlso Not UpdateCurrentRow() Then Return
            Dim m As CurrencyManager = Cm
            If m Is Nothing Then Return
            m.AddNew()
            Dim r As DataGridViewRow = RowOf(GridControl.NewItemRowHandle)
            If r IsNot Nothing Then
                Dim cell As DataGridViewCell = FirstVisibleCell(r)
                If cell IsNot Nothing Then mGrid.CurrentCell = cell
            End If
            RaiseEvent InitNewRow(Me, New InitNewRowEventArgs(GridControl.NewItemRowHandle))
            mGrid.InvalidateRow(If(r Is Nothing, 0, r.Index))
        End Sub

        ''' <summary>Raises ValidateRow for a row and, when it is rejected, InvalidRowException; returns whether it may be committed.</summary>
        Private Function CheckRow(ByVal rowIndex As Integer) As Boolean
            Dim handle As Integer = HandleOf(rowIndex)
            Dim v As New ValidateRowEventArgs(handle)
            RaiseEvent ValidateRow(Me, v)
            If v.Valid Then Return True
            Dim x As New InvalidRowExceptionEventArgs(handle)
            RaiseEvent InvalidRowException(Me, x)
            If x.ExceptionMode = ExceptionMode.DisplayError Then
                If MessageBox.Show(mGrid.FindForm(), "Invalid row" & Environment.NewLine & "Do you want to correct the value?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.No Then
                    CancelUpdateCurrentRow()
                    Return True
                End If
            End If
            Return False
        End Function

        ''' <summary>Mono's DataGridView raises no RowValidating; there a changed row is checked when it is left.</summary>
        Private Shared ReadOnly sCheckOnRowLeave As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        ''' <summary>
        ''' Checks a changed row as it is left. A valid one is committed (and the rows rebuilt) after
        ''' the move; an invalid one gets the focus back.
        ''' </summary>
        Private Sub mGrid_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mGrid.RowLeave
            If Not sCheckOnRowLeave OrElse mSyncing OrElse e.RowIndex < 0 OrElse e.RowIndex >= mGrid.Rows.Count Then Return
            Dim drv As DataRowView = TryCast(mGrid.Rows(e.RowIndex).DataBoundItem, DataRowView)
            If drv Is Nothing OrElse Not (drv.IsNew OrElse drv.IsEdit) OrElse Not mGrid.IsHandleCreated Then Return
            Dim wasNew As Boolean = drv.IsNew
            If CheckRow(e.RowIndex) Then
                mGrid.BeginInvoke(New Action(Sub()
                                                 If drv.IsNew OrElse drv.IsEdit Then drv.EndEdit()
                                                 If wasNew Then ResyncRows(GetDataRow(FocusedRowHandle))
                                             End Sub))
            Else
                mGrid.BeginInvoke(New Action(Sub() RefocusRejected(drv, wasNew)))
            End If
        End Sub

        ''' <summary>
        ''' Puts the focus back on a rejected row. A new row that the move committed is taken out of
        ''' the table again and reopened as the new item row with the same values.
        ''' </summary>
        Private Sub RefocusRejected(ByVal drv As DataRowView, ByVal wasNew As Boolean)
            Dim row As DataRow = drv.Row
            If wasNew AndAlso Not drv.IsNew AndAlso row.RowState = DataRowState.Added Then
                Dim values As Object() = row.ItemArray
                row.Delete()
                ResyncRows(Nothing)
                Dim m As CurrencyManager = Cm
                If m Is Nothing Then Return
                m.AddNew()
                Dim nv As DataRowView = TryCast(m.Current, DataRowView)
                If nv Is Nothing Then Return
                For i As Integer = 0 To values.Length - 1
                    If Not nv.Row.Table.Columns(i).ReadOnly Then nv(i) = values(i)
                Next
                drv = nv
            End If
            For Each r As DataGridViewRow In mGrid.Rows
                If r.DataBoundItem Is drv OrElse (TypeOf r.DataBoundItem Is DataRowView AndAlso CType(r.DataBoundItem, DataRowView).Row Is drv.Row) Then
                    Dim cell As DataGridViewCell = FirstVisibleCell(r)
                    If cell IsNot Nothing Then mGrid.CurrentCell = cell
                    Exit For
                End If
            Next
        End Sub

        Private Sub mGrid_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles mGrid.RowValidating
            If sCheckOnRowLeave OrElse mSyncing OrElse e.RowIndex < 0 OrElse e.RowIndex >= mGrid.Rows.Count Then Return
            Dim r As DataGridViewRow = mGrid.Rows(e.RowIndex)
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            Dim changed As Boolean = mGrid.IsCurrentRowDirty OrElse (drv IsNot Nothing AndAlso (drv.IsNew OrElse drv.IsEdit))
            If Not changed Then Return
            If Not CheckRow(e.RowIndex) Then
                e.Cancel = True
            ElseIf drv IsNot Nothing AndAlso drv.IsNew AndAlso mGrid.IsHandleCreated Then
                ' The new row is committed by the move that follows; the rows are rebuilt after it.
                mGrid.BeginInvoke(New Action(Sub() ResyncRows(GetDataRow(FocusedRowHandle))))
            End If
        End Sub

        Private Sub mGrid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles mGrid.DataError
            e.ThrowException = False
        End Sub

        ''' <summary>Sets each cell's editor from ColumnEdit or CustomRowCellEdit: check boxes and lists become such cells.</summary>
        Friend Sub ApplyCellEditors()
            If mGrid Is Nothing OrElse mGrid.Columns.Count = 0 Then Return
            Dim perCell As Boolean = CustomRowCellEditEvent IsNot Nothing
            If Not perCell AndAlso Not Columns.Any(Function(c) c.ColumnEdit IsNot Nothing) Then Return
            For Each r As DataGridViewRow In mGrid.Rows
                For Each dc As DataGridViewColumn In mGrid.Columns
                    Dim c As GridColumn = TryCast(dc.Tag, GridColumn)
                    If c Is Nothing OrElse Not TypeOf dc Is DataGridViewTextBoxColumn Then Continue For
                    Dim item As RepositoryItem = c.ColumnEdit
                    If perCell Then
                        Dim args As New CustomRowCellEditEventArgs(r.Index, c, item)
                        RaiseEvent CustomRowCellEdit(Me, args)
                        item = args.RepositoryItem
                    End If
                    SetCellEditor(r, dc.Index, item)
                Next
            Next
        End Sub

        Private Sub SetCellEditor(ByVal r As DataGridViewRow, ByVal columnIndex As Integer, ByVal item As RepositoryItem)
            Dim cell As DataGridViewCell = r.Cells(columnIndex)
            If cell.Tag Is item AndAlso item IsNot Nothing Then Return
            Dim newCell As DataGridViewCell = Nothing
            If TypeOf item Is RepositoryItemCheckEdit Then
                Dim ri As RepositoryItemCheckEdit = CType(item, RepositoryItemCheckEdit)
                Dim cb As New DataGridViewCheckBoxCell(ri.NullStyle = StyleIndeterminate.Grayed)
                cb.TrueValue = ri.ValueChecked
                cb.FalseValue = ri.ValueUnchecked
                cb.IndeterminateValue = DBNull.Value
                newCell = cb
            ElseIf TypeOf item Is RepositoryItemComboBox Then
                Dim cbo As New DataGridViewComboBoxCell
                For Each o As Object In CType(item, RepositoryItemComboBox).Items
                    cbo.Items.Add(o)
                Next
                Dim v As Object = cell.Value
                If v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso Not cbo.Items.Contains(v) Then cbo.Items.Add(v)
                cbo.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
                newCell = cbo
            ElseIf Not TypeOf cell Is DataGridViewTextBoxCell Then
                newCell = New DataGridViewTextBoxCell
            End If
            If newCell IsNot Nothing Then r.Cells(columnIndex) = newCell : cell = newCell
            cell.Tag = item
        End Sub

        Private Function EditorOf(ByVal cell As DataGridViewCell) As RepositoryItem
            Dim item As RepositoryItem = TryCast(cell.Tag, RepositoryItem)
            If item IsNot Nothing Then Return item
            Dim c As GridColumn = ColumnAt(cell.ColumnIndex)
            Return If(c Is Nothing, Nothing, c.ColumnEdit)
        End Function

        ''' <summary>Gives the cell's text editor the repository item's length, mask check and buttons.</summary>
        Private Sub mGrid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles mGrid.EditingControlShowing
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb Is Nothing Then Return
            Dim strip As EditorButtonStrip = Nothing
            If Not mHookedEditors.TryGetValue(tb, strip) Then
                AddHandler tb.KeyDown, AddressOf Editor_KeyDown
                AddHandler tb.KeyPress, AddressOf Editor_KeyPress
                strip = New EditorButtonStrip(tb, Nothing, AddressOf EditorButtonClick)
                mHookedEditors(tb) = strip
            End If
            strip.Clear()
            Dim item As RepositoryItem = EditorOf(mGrid.CurrentCell)
            Dim te As RepositoryItemTextEdit = TryCast(item, RepositoryItemTextEdit)
            If te IsNot Nothing AndAlso te.MaxLength > 0 Then tb.MaxLength = te.MaxLength Else tb.MaxLength = 32767
            Dim be As RepositoryItemButtonEdit = TryCast(item, RepositoryItemButtonEdit)
            If be IsNot Nothing Then strip.Build(be.Buttons)
        End Sub

        ''' <summary>The first button of a popup editor opens its drop-down; the others raise ButtonClick.</summary>
        Private Sub EditorButtonClick(ByVal button As EditorButton)
            Dim item As RepositoryItem = EditorOf(mGrid.CurrentCell)
            Dim pe As RepositoryItemPopupContainerEdit = TryCast(item, RepositoryItemPopupContainerEdit)
            If pe IsNot Nothing AndAlso pe.Buttons.IndexOf(button) = 0 Then
                If mPopup.IsOpen Then
                    mPopup.Close(PopupCloseMode.Normal)
                ElseIf pe.PopupControl IsNot Nothing Then
                    mPopupItem = pe
                    mPopupEditor = mGrid.EditingControl
                    pe.RaisePopup(mPopupEditor)
                    mPopup.Show(mPopupEditor, pe.PopupControl)
                End If
                Return
            End If
            Dim be As RepositoryItemButtonEdit = TryCast(item, RepositoryItemButtonEdit)
            If be IsNot Nothing Then be.RaiseButtonClick(mGrid.EditingControl, button)
        End Sub

        Private Sub mPopup_Closed(ByVal mode As PopupCloseMode) Handles mPopup.Closed
            If mPopupItem Is Nothing Then Return
            Dim e As New CloseUpEventArgs(If(mPopupEditor Is Nothing, Nothing, mPopupEditor.Text), mode <> PopupCloseMode.Cancel, mode)
            mPopupItem.RaiseCloseUp(mPopupEditor, e)
            mPopupItem = Nothing
        End Sub

        Private Sub RaiseEditorKeys(ByVal e As KeyEventArgs)
            If GridControl IsNot Nothing Then GridControl.RaiseEditorKeyDown(e)
            If Not e.Handled Then RaiseKeyDown(e)
        End Sub

        ''' <summary>
        ''' Key events of the cell editor; Enter, Tab and Esc reach it only where the grid leaves them
        ''' to the editor, and then close the editor here (Enter also commits a new row).
        ''' </summary>
        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEditorKeys(e)
            If e.Handled OrElse Not IsEditing Then Return
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    mGrid.EndEdit()
                    If IsNewItemRow(FocusedRowHandle) Then UpdateCurrentRow()
                Case Keys.Tab
                    e.Handled = True
                    mGrid.EndEdit()
                    MoveToNextCell(e.Shift)
                Case Keys.Escape
                    e.Handled = True
                    mGrid.CancelEdit()
                    mGrid.EndEdit()
            End Select
        End Sub

        Private Sub MoveToNextCell(ByVal back As Boolean)
            If mGrid.CurrentCell Is Nothing Then Return
            Dim cols As List(Of DataGridViewColumn) = mGrid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim ci As Integer = cols.IndexOf(mGrid.Columns(mGrid.CurrentCell.ColumnIndex)) + If(back, -1, 1)
            Dim ri As Integer = mGrid.CurrentCell.RowIndex
            If ci >= cols.Count Then ci = 0 : ri += 1
            If ci < 0 Then ci = cols.Count - 1 : ri -= 1
            If ri >= 0 AndAlso ri < mGrid.Rows.Count AndAlso cols.Count > 0 Then mGrid.CurrentCell = mGrid.Rows(ri).Cells(cols(ci).Index)
        End Sub

        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If GridControl IsNot Nothing Then GridControl.RaiseEditorKeyPress(e)
        End Sub

        ''' <summary>Keys the grid would take for itself while editing (Enter, Tab, Esc...) reach KeyDown first.</summary>
        Friend Function PreviewEditorKey(ByVal keyData As Keys) As Boolean
            Dim e As New KeyEventArgs(keyData)
            RaiseEditorKeys(e)
            Return e.Handled
        End Function

        Private ReadOnly Property NewRowsAllowed() As Boolean
            Get
                Return mOptionsBehavior.Editable AndAlso mOptionsView.NewItemRowPosition <> NewItemRowPosition.None AndAlso Cm IsNot Nothing
            End Get
        End Property

        ''' <summary>Down on the last row starts a new row; Esc on a new row drops it.</summary>
        Private Sub mGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mGrid.KeyDown
            RaiseKeyDown(e)
            If e.Handled OrElse IsEditing Then Return
            If e.KeyCode = Keys.Down AndAlso e.Modifiers = Keys.None AndAlso NewRowsAllowed AndAlso mGrid.CurrentRow IsNot Nothing AndAlso mGrid.CurrentRow.Index = mGrid.Rows.Count - 1 AndAlso Not IsNewItemRow(FocusedRowHandle) Then
                e.Handled = True
                AddNewRow()
            ElseIf e.KeyCode = Keys.Escape AndAlso IsNewItemRow(FocusedRowHandle) Then
                e.Handled = True
                CancelUpdateCurrentRow()
            End If
        End Sub

        ''' <summary>Typing into a grid with no row to edit starts a new row with that character.</summary>
        Private Sub mGrid_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles mGrid.KeyPress
            If IsEditing OrElse Char.IsControl(e.KeyChar) OrElse Not NewRowsAllowed OrElse mGrid.CurrentRow IsNot Nothing Then Return
            e.Handled = True
            AddNewRow()
            If mGrid.CurrentCell Is Nothing OrElse Not mGrid.BeginEdit(False) Then Return
            If mGrid.EditingControl IsNot Nothing Then
                mGrid.EditingControl.Text = e.KeyChar.ToString()
                Dim tb As TextBox = TryCast(mGrid.EditingControl, TextBox)
                If tb IsNot Nothing Then tb.SelectionStart = tb.TextLength
            End If
        End Sub

#End Region

#Region "Painting"

        Private Sub mGrid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles mGrid.CellFormatting
            If e.RowIndex < 0 OrElse e.RowIndex >= mGrid.Rows.Count Then Return
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If c Is Nothing Then Return
            Dim handle As Integer = HandleOf(e.RowIndex)
            If CustomColumnDisplayTextEvent IsNot Nothing AndAlso Not TypeOf mGrid.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewCheckBoxCell Then
                Dim shown As String = c.DisplayFormat.GetDisplayText(e.Value)
                Dim args As New CustomColumnDisplayTextEventArgs(handle, c, e.Value, shown)
                RaiseEvent CustomColumnDisplayText(Me, args)
                If args.DisplayText <> shown Then
                    e.Value = args.DisplayText
                    e.FormattingApplied = True
                End If
            End If
            For Each fc As StyleFormatCondition In mFormatConditions
                If fc.Column Is Nothing OrElse Not (fc.ApplyToRow OrElse fc.Column Is c) Then Continue For
                If Not fc.IsMet(GetRowCellValue(handle, fc.Column.FieldName)) Then Continue For
                If Not fc.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = fc.Appearance.BackColor
                If Not fc.Appearance.ForeColor.IsEmpty Then
                    e.CellStyle.ForeColor = fc.Appearance.ForeColor
                    e.CellStyle.SelectionForeColor = fc.Appearance.ForeColor
                End If
                If fc.Appearance.Font IsNot Nothing Then e.CellStyle.Font = fc.Appearance.Font
            Next
            If Not mAppearance.FocusedCell.BackColor.IsEmpty AndAlso mGrid.CurrentCell IsNot Nothing AndAlso mGrid.CurrentCell.RowIndex = e.RowIndex AndAlso mGrid.CurrentCell.ColumnIndex = e.ColumnIndex Then
                e.CellStyle.SelectionBackColor = mAppearance.FocusedCell.BackColor
                e.CellStyle.SelectionForeColor = SystemColors.ControlText
            End If
        End Sub

        Public Sub BestFitColumns()
            If mGrid IsNot Nothing AndAlso Not mOptionsView.ColumnAutoWidth Then mGrid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        End Sub

        ''' <summary>Reads the data source again.</summary>
        Public Sub RefreshData()
            Dim m As CurrencyManager = Cm
            If m IsNot Nothing Then m.Refresh()
            If mGrid IsNot Nothing Then mGrid.Invalidate()
        End Sub

        ''' <summary>This grid offers no column filters, so there is none to clear.</summary>
        Public Sub ClearColumnsFilter()
        End Sub

#End Region

#Region "Sorting, details, layout"

        ''' <summary>Sorts the bound rows by SortInfo (a DataView sort of the listed fields).</summary>
        Private Sub ApplySort()
            If mGrid Is Nothing OrElse Not mSortPending OrElse mGrid.DataSource Is Nothing Then Return
            Dim m As CurrencyManager = Cm
            Dim dv As DataView
            If m IsNot Nothing Then
                dv = TryCast(m.List, DataView)
            ElseIf TypeOf mGrid.DataSource Is DataTable AndAlso mGrid.DataMember = "" Then
                dv = CType(mGrid.DataSource, DataTable).DefaultView
            Else
                dv = TryCast(mGrid.DataSource, DataView)
            End If
            If dv Is Nothing Then Return
            mSortPending = False
            Dim parts As New List(Of String)
            For Each si As GridColumnSortInfo In SortInfo
                If si.Column Is Nothing OrElse si.SortOrder = Data.ColumnSortOrder.None OrElse Not dv.Table.Columns.Contains(si.Column.FieldName) Then Continue For
                parts.Add("[" & si.Column.FieldName & "]" & If(si.SortOrder = Data.ColumnSortOrder.Descending, " DESC", " ASC"))
            Next
            Dim sort As String = String.Join(", ", parts)
            If parts.Count = 0 AndAlso dv.Sort = "" Then Return
            If dv.Sort <> sort Then
                mSyncing = True
                Try
                    dv.Sort = sort
                Finally
                    mSyncing = False
                End Try
            End If
        End Sub

        Private Sub mGrid_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles mGrid.DataBindingComplete
            If mSortPending Then ApplySort()
            ApplyCellEditors()
        End Sub

        Public Sub SetMasterRowExpanded(ByVal rowHandle As Integer, ByVal relationName As String, ByVal expand As Boolean)
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            If expand Then GridControl.ShowDetail(relationName) Else GridControl.HideDetail()
        End Sub

        Public Sub CollapseAllDetails()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then GridControl.HideDetail()
        End Sub

        Public Sub SaveLayoutToStream(ByVal stream As IO.Stream, ByVal options As OptionsLayoutGrid)
            GridLayout.Save(Me, stream, If(options, mOptionsLayout))
        End Sub

        Public Sub RestoreLayoutFromStream(ByVal stream As IO.Stream, ByVal options As OptionsLayoutGrid)
            GridLayout.Restore(Me, stream, If(options, mOptionsLayout))
        End Sub

#End Region

    End Class

    ''' <summary>The DataGridView a GridView drives; keys the grid takes while editing go to the view first.</summary>
    Friend Class InnerGrid
        Inherits DataGridView

        Friend View As GridView

        Public Sub New()
            AutoGenerateColumns = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            AllowUserToDeleteRows = False
            RowHeadersWidth = 24
            BackgroundColor = SystemColors.Window
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If IsCurrentCellInEditMode AndAlso View IsNot Nothing AndAlso View.PreviewEditorKey(keyData) Then Return True
            Return MyBase.ProcessDialogKey(keyData)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    Public Class ControlNavigator
        Public Property Name As String = ""
    End Class

    Public Class GridLevelNode
        Private ReadOnly mRelationName As String
        Private ReadOnly mLevelTemplate As BaseView

        Friend Sub New(ByVal relationName As String, ByVal template As BaseView)
            mRelationName = relationName
            mLevelTemplate = template
        End Sub

        Public ReadOnly Property RelationName() As String
            Get
                Return mRelationName
            End Get
        End Property

        Public ReadOnly Property LevelTemplate() As BaseView
            Get
                Return mLevelTemplate
            End Get
        End Property
    End Class

    Public Class GridLevelNodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridLevelNode)

        Public Overloads Function Add(ByVal relationName As String, ByVal template As BaseView) As GridLevelNode
            Dim n As New GridLevelNode(relationName, template)
            Add(n)
            Return n
        End Function
    End Class

    Public Class GridLevelTree
        Private ReadOnly mNodes As New GridLevelNodeCollection

        Public ReadOnly Property Nodes() As GridLevelNodeCollection
            Get
                Return mNodes
            End Get
        End Property
    End Class

    Public Class ViewRepositoryCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of BaseView)
    End Class

    ''' <summary>
    ''' A grid: its MainView drives the inner DataGridView over DataSource/DataMember. Detail levels
    ''' (LevelTree) show in tabs under it for the focused row while details are expanded.
    ''' </summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = -2147483648
        Public Const NewItemRowHandle As Integer = -2147483647

        Private WithEvents mGrid As New InnerGrid
        Private mDetailTabs As TabControl
        Private ReadOnly mDetailViews As New Dictionary(Of String, GridView)(StringComparer.OrdinalIgnoreCase)
        Private mMainView As BaseView
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mInit As Boolean
        Private ReadOnly mRepositoryItems As New RepositoryItemCollection
        Private ReadOnly mViewCollection As New ViewRepositoryCollection
        Private ReadOnly mLevelTree As New GridLevelTree
        Private ReadOnly mNavigator As New ControlNavigator
        Public Event EditorKeyDown As KeyEventHandler
        Public Event EditorKeyPress As KeyPressEventHandler

        Public Sub New()
            Controls.Add(mGrid)
        End Sub

        Public ReadOnly Property RepositoryItems() As RepositoryItemCollection
            Get
                Return mRepositoryItems
            End Get
        End Property

        Public ReadOnly Property ViewCollection() As ViewRepositoryCollection
            Get
                Return mViewCollection
            End Get
        End Property

        Public ReadOnly Property LevelTree() As GridLevelTree
            Get
                Return mLevelTree
            End Get
        End Property

        Public ReadOnly Property EmbeddedNavigator() As ControlNavigator
            Get
                Return mNavigator
            End Get
        End Property

        Public Property MainView() As BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                mMainView = value
                Dim gv As GridView = TryCast(value, GridView)
                If gv Is Nothing Then Return
                If gv.GridControl Is Nothing Then gv.GridControl = Me
                gv.Attach(mGrid)
                If Not mInit Then gv.Bind(mDataSource, mDataMember)
            End Set
        End Property

        Public ReadOnly Property DefaultView() As BaseView
            Get
                Return mMainView
            End Get
        End Property

        ''' <summary>The detail view whose grid has the focus, else the main view.</summary>
        Public ReadOnly Property FocusedView() As BaseView
            Get
                If mDetailTabs IsNot Nothing AndAlso mDetailTabs.Visible AndAlso mDetailTabs.ContainsFocus AndAlso mDetailTabs.SelectedTab IsNot Nothing Then
                    Return CType(mDetailTabs.SelectedTab.Tag, GridView)
                End If
                Return mMainView
            End Get
        End Property

        Public Property DataSource() As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Rebind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = If(value, "")
                Rebind()
            End Set
        End Property

        Private Sub Rebind()
            If mInit Then Return
            Dim gv As GridView = TryCast(mMainView, GridView)
            If gv IsNot Nothing Then gv.Bind(mDataSource, mDataMember)
            For Each kv As KeyValuePair(Of String, GridView) In mDetailViews
                kv.Value.Bind(mDataSource, DetailMember(kv.Key))
            Next
        End Sub

        Private Function DetailMember(ByVal relationName As String) As String
            Return If(mDataMember = "", relationName, mDataMember & "." & relationName)
        End Function

        ''' <summary>Shows the detail tabs (one per LevelTree node, bound to the focused row's relation) and selects one.</summary>
        Friend Sub ShowDetail(ByVal relationName As String)
            If mLevelTree.Nodes.Count = 0 Then Return
            If mDetailTabs Is Nothing Then
                mDetailTabs = New TabControl
                mDetailTabs.Dock = DockStyle.Bottom
                mDetailTabs.Height = Math.Max(100, Height \ 3)
                Controls.Add(mDetailTabs)
                mDetailTabs.BringToFront()
                mGrid.BringToFront()
            End If
            For Each node As GridLevelNode In mLevelTree.Nodes
                If mDetailViews.ContainsKey(node.RelationName) Then Continue For
                Dim gv As GridView = TryCast(node.LevelTemplate, GridView)
                If gv Is Nothing Then Continue For
                Dim page As New TabPage(If(gv.ViewCaption <> "", gv.ViewCaption, node.RelationName))
                page.Tag = gv
                Dim g As New InnerGrid
                page.Controls.Add(g)
                mDetailTabs.TabPages.Add(page)
                ' The detail follows the master row through the binding context they share.
                g.BindingContext = mGrid.BindingContext
                mDetailViews(node.RelationName) = gv
                gv.Attach(g)
                gv.Bind(mDataSource, DetailMember(node.RelationName))
            Next
            mDetailTabs.Visible = True
            For Each page As TabPage In mDetailTabs.TabPages
                Dim node As GridLevelNode = mLevelTree.Nodes.FirstOrDefault(Function(n) n.LevelTemplate Is page.Tag)
                If node IsNot Nothing AndAlso String.Equals(node.RelationName, relationName, StringComparison.OrdinalIgnoreCase) Then mDetailTabs.SelectedTab = page
            Next
        End Sub

        Friend Sub HideDetail()
            If mDetailTabs IsNot Nothing Then mDetailTabs.Visible = False
        End Sub

        Friend Sub RaiseEditorKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent EditorKeyDown(Me, e)
        End Sub

        Friend Sub RaiseEditorKeyPress(ByVal e As KeyPressEventArgs)
            RaiseEvent EditorKeyPress(Me, e)
        End Sub

        Public Shadows Function Focus() As Boolean
            Return mGrid.Focus()
        End Function

        Private Sub mGrid_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.GotFocus
            OnGotFocus(e)
        End Sub

        Private Sub mGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.DoubleClick
            OnDoubleClick(e)
        End Sub

        ''' <summary>Shows a print preview of the main view's visible columns and rows, whose Print button prints them.</summary>
        Public Sub ShowPreview()
            Dim gv As GridView = TryCast(mMainView, GridView)
            If gv Is Nothing Then Return
            Using doc As Printing.PrintDocument = GridPrinter.CreateDocument(gv, If(FindForm() Is Nothing, Name, FindForm().Text))
                Using dlg As New PrintPreviewDialog
                    dlg.Document = doc
                    dlg.WindowState = FormWindowState.Maximized
                    ' Mono's preview dialog gives its Print button no job and leaves the document on its preview
                    ' controller: the button prints the document on the default printer here.
                    For Each bar As ToolBar In dlg.Controls.OfType(Of ToolBar)()
                        AddHandler bar.ButtonClick, Sub(s, e)
                                                        If e.Button.ToolTipText <> "Print" Then Return
                                                        doc.PrintController = New Printing.StandardPrintController
                                                        doc.Print()
                                                    End Sub
                    Next
                    dlg.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Rebind()
        End Sub
    End Class

    ''' <summary>Prints a view as a table: column captions, then one line per row, across as many pages as needed.</summary>
    Friend Module GridPrinter

        Friend Function CreateDocument(ByVal view As GridView, ByVal title As String) As Printing.PrintDocument
            Dim doc As New Printing.PrintDocument
            doc.DocumentName = title
            Dim cols As List(Of GridColumn) = view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Dim nextRow As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e) nextRow = 0
            AddHandler doc.PrintPage, Sub(s, e)
                                          Dim g As Graphics = e.Graphics
                                          ' In hundredths of an inch, drawn as points scaled: Mono's printer Graphics places
                                          ' text at its coordinates read as points, whatever the page unit.
                                          g.PageUnit = GraphicsUnit.Point
                                          g.ScaleTransform(0.72F, 0.72F)
                                          Dim area As Rectangle = e.MarginBounds
                                          Using f As New Font("Arial", 8), bf As New Font("Arial", 8, FontStyle.Bold)
                                              Dim lineH As Single = f.GetHeight(g) + 4
                                              Dim total As Integer = Math.Max(1, cols.Sum(Function(c) Math.Max(c.Width, 20)))
                                              Dim widths As List(Of Single) = cols.Select(Function(c) CSng(area.Width * Math.Max(c.Width, 20) / total)).ToList()
                                              Dim y As Single = area.Top
                                              g.DrawString(title, bf, Brushes.Black, area.Left, y)
                                              y += lineH * 1.5!
                                              Dim x As Single = area.Left
                                              For i As Integer = 0 To cols.Count - 1
                                                  g.DrawString(cols(i).CustomizationCaption, bf, Brushes.Black, New RectangleF(x, y, widths(i), lineH))
                                                  x += widths(i)
                                              Next
                                              y += lineH
                                              g.DrawLine(Pens.Black, area.Left, y - 2, area.Right, y - 2)
                                              While nextRow < view.RowCount AndAlso y + lineH <= area.Bottom
                                                  x = area.Left
                                                  For i As Integer = 0 To cols.Count - 1
                                                      g.DrawString(view.GetRowCellDisplayText(nextRow, cols(i)), f, Brushes.Black, New RectangleF(x, y, widths(i), lineH))
                                                      x += widths(i)
                                                  Next
                                                  y += lineH
                                                  nextRow += 1
                                              End While
                                          End Using
                                          e.HasMorePages = nextRow < view.RowCount
                                      End Sub
            Return doc
        End Function
    End Module

End Namespace
