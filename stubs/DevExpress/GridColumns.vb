' Stands in for the DevExpress XtraGrid columns, sort settings and format conditions. A GridColumn
' is realised by its view as one DataGridViewColumn.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    Public Enum FormatConditionEnum
        None
        Equal
        NotEqual
        Greater
        GreaterOrEqual
        Less
        LessOrEqual
    End Enum

    ''' <summary>Colours a cell, or the whole row, whose value in Column meets Condition against Value1.</summary>
    Public Class StyleFormatCondition
        Private ReadOnly mAppearance As New AppearanceObject

        Public Property Condition As FormatConditionEnum = FormatConditionEnum.None
        Public Property Column As Columns.GridColumn
        Public Property Value1 As Object
        Public Property ApplyToRow As Boolean

        Public ReadOnly Property Appearance() As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        ''' <summary>Compares as numbers when both sides are numbers or booleans, else as text.</summary>
        Friend Function IsMet(ByVal value As Object) As Boolean
            If Condition = FormatConditionEnum.None Then Return False
            Dim c As Integer
            Dim a As Object = ToComparable(value)
            Dim b As Object = ToComparable(Value1)
            If TypeOf a Is Decimal AndAlso TypeOf b Is Decimal Then
                c = Decimal.Compare(CDec(a), CDec(b))
            Else
                c = String.Compare(If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString()), If(Value1 Is Nothing, "", Value1.ToString()), StringComparison.CurrentCultureIgnoreCase)
            End If
            Select Case Condition
                Case FormatConditionEnum.Equal : Return c = 0
                Case FormatConditionEnum.NotEqual : Return c <> 0
                Case FormatConditionEnum.Greater : Return c > 0
                Case FormatConditionEnum.GreaterOrEqual : Return c >= 0
                Case FormatConditionEnum.Less : Return c < 0
                Case FormatConditionEnum.LessOrEqual : Return c <= 0
            End Select
            Return False
        End Function

        Private Shared Function ToComparable(ByVal v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is Boolean Then Return If(CBool(v), 1D, 0D)
            If TypeOf v Is String Then
                Dim s As String = CStr(v).Trim()
                If s.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return 1D
                If s.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return 0D
                Dim d As Decimal
                If Decimal.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
                Return v
            End If
            If TypeOf v Is Date Then Return v
            If IsNumeric(v) Then Return CDec(v)
            Return v
        End Function
    End Class

    Public Class StyleFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of StyleFormatCondition)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As StyleFormatCondition)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum FixedStyle
        None
        Left
        Right
    End Enum

    Public Class OptionsColumn
        Private ReadOnly mOwner As GridColumn
        Private mAllowEdit As Boolean = True
        Private mAllowSort As DefaultBoolean = DefaultBoolean.Default

        Friend Sub New(ByVal owner As GridColumn)
            mOwner = owner
        End Sub

        Public Property AllowEdit() As Boolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As Boolean)
                mAllowEdit = value
                mOwner.OnChanged()
            End Set
        End Property

        Public Property AllowSort() As DefaultBoolean
            Get
                Return mAllowSort
            End Get
            Set(ByVal value As DefaultBoolean)
                mAllowSort = value
                mOwner.OnChanged()
            End Set
        End Property

        Public Property AllowMove As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>A column of a grid view: which field it shows, how, and where.</summary>
    Public Class GridColumn
        Inherits Component

        Private mFieldName As String = ""
        Private mCaption As String = ""
        Private mVisibleIndex As Integer = -1
        Private mWidth As Integer = 75
        Private mFixed As FixedStyle = FixedStyle.None
        Private mColumnEdit As RepositoryItem
        Private ReadOnly mDisplayFormat As New FormatInfo
        Private ReadOnly mAppearanceCell As New AppearanceObject
        Private ReadOnly mAppearanceHeader As New AppearanceObject
        Private ReadOnly mOptionsColumn As OptionsColumn
        Private ReadOnly mOptionsFilter As New OptionsColumnFilter
        Friend View As ColumnView

        Public Sub New()
            mOptionsColumn = New OptionsColumn(Me)
            AddHandler mDisplayFormat.Changed, Sub(s, e) OnChanged()
            AddHandler mAppearanceCell.Changed, Sub(s, e) OnChanged()
            AddHandler mAppearanceHeader.Changed, Sub(s, e) OnChanged()
        End Sub

        Friend Sub OnChanged()
            If View IsNot Nothing Then View.OnColumnChanged(Me)
        End Sub

        Public Property Name As String = ""
        Public Property ShowButtonMode As ShowButtonModeEnum = ShowButtonModeEnum.Default

        Public Property FieldName() As String
            Get
                Return mFieldName
            End Get
            Set(ByVal value As String)
                mFieldName = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                OnChanged()
            End Set
        End Property

        ''' <summary>The header text: the caption, or the field name split into words.</summary>
        Public ReadOnly Property CustomizationCaption() As String
            Get
                If mCaption <> "" Then Return mCaption
                Return System.Text.RegularExpressions.Regex.Replace(mFieldName, "(?<=[a-z])(?=[A-Z])", " ")
            End Get
        End Property

        ''' <summary>Visible columns have VisibleIndex 0 or more; a hidden one has -1.</summary>
        Public Property Visible() As Boolean
            Get
                Return mVisibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Return
                If value Then
                    VisibleIndex = If(View Is Nothing, 0, View.Columns.Where(Function(c) c.Visible).Count())
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property

        Public Property VisibleIndex() As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(ByVal value As Integer)
                mVisibleIndex = Math.Max(-1, value)
                If View IsNot Nothing Then View.OnVisibleIndexChanged(Me) Else OnChanged()
            End Set
        End Property

        Friend Sub SetVisibleIndexQuiet(ByVal value As Integer)
            mVisibleIndex = value
        End Sub

        Public Property Width() As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                OnChanged()
            End Set
        End Property

        Public Property Fixed() As FixedStyle
            Get
                Return mFixed
            End Get
            Set(ByVal value As FixedStyle)
                mFixed = value
                If View IsNot Nothing Then View.OnColumnsChanged() Else OnChanged()
            End Set
        End Property

        Public Property ColumnEdit() As RepositoryItem
            Get
                Return mColumnEdit
            End Get
            Set(ByVal value As RepositoryItem)
                mColumnEdit = value
                OnChanged()
            End Set
        End Property

        ''' <summary>Sorting by this column; setting it re-sorts the view.</summary>
        Public Property SortOrder() As Data.ColumnSortOrder
            Get
                If View Is Nothing Then Return Data.ColumnSortOrder.None
                Dim si As GridColumnSortInfo = View.SortInfo.FirstOrDefault(Function(s) s.Column Is Me)
                Return If(si Is Nothing, Data.ColumnSortOrder.None, si.SortOrder)
            End Get
            Set(ByVal value As Data.ColumnSortOrder)
                If View Is Nothing Then Return
                View.SortInfo.SetOrder(Me, value)
            End Set
        End Property

        Public ReadOnly Property DisplayFormat() As FormatInfo
            Get
                Return mDisplayFormat
            End Get
        End Property

        Public ReadOnly Property AppearanceCell() As AppearanceObject
            Get
                Return mAppearanceCell
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader() As AppearanceObject
            Get
                Return mAppearanceHeader
            End Get
        End Property

        Public ReadOnly Property OptionsColumn() As OptionsColumn
            Get
                Return mOptionsColumn
            End Get
        End Property

        Public ReadOnly Property OptionsFilter() As OptionsColumnFilter
            Get
                Return mOptionsFilter
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return CustomizationCaption
        End Function
    End Class

    ''' <summary>The columns of a view; the string indexer finds a column by its field name.</summary>
    Public Class GridColumnCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of GridColumn)

        Private ReadOnly mView As ColumnView

        Friend Sub New(ByVal view As ColumnView)
            mView = view
        End Sub

        ''' <summary>Adds a hidden column for the field; set VisibleIndex to show it.</summary>
        Public Function AddField(ByVal fieldName As String) As GridColumn
            Dim c As New GridColumn
            c.FieldName = fieldName
            c.Name = "col" & fieldName
            Add(c)
            Return c
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(ByVal fieldName As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function ColumnByName(ByVal name As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            item.View = mView
            MyBase.InsertItem(index, item)
            mView.OnColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            mView.OnColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c As GridColumn In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            mView.OnColumnsChanged()
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Private ReadOnly mColumn As GridColumn
        Private ReadOnly mSortOrder As Data.ColumnSortOrder

        Public Sub New()
            mSortOrder = Data.ColumnSortOrder.Ascending
        End Sub

        Public Sub New(ByVal column As GridColumn, ByVal sortOrder As Data.ColumnSortOrder)
            mColumn = column
            mSortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column() As GridColumn
            Get
                Return mColumn
            End Get
        End Property

        Public ReadOnly Property SortOrder() As Data.ColumnSortOrder
            Get
                Return mSortOrder
            End Get
        End Property
    End Class

    ''' <summary>The sort columns of a view, in order; any change re-sorts the rows.</summary>
    Public Class GridColumnSortInfoCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumnSortInfo)

        Private ReadOnly mView As ColumnView

        Friend Sub New(ByVal view As ColumnView)
            mView = view
        End Sub

        Public Overloads Function Add(ByVal column As GridColumn, ByVal sortOrder As Data.ColumnSortOrder) As GridColumnSortInfo
            Dim si As New GridColumnSortInfo(column, sortOrder)
            Add(si)
            Return si
        End Function

        Public Sub AddRange(ByVal infos As GridColumnSortInfo())
            For Each si As GridColumnSortInfo In infos
                If si.Column IsNot Nothing Then Add(si)
            Next
        End Sub

        Friend Sub SetOrder(ByVal column As GridColumn, ByVal order As Data.ColumnSortOrder)
            Dim i As Integer = IndexOf(Me.FirstOrDefault(Function(s) s.Column Is column))
            If order = Data.ColumnSortOrder.None Then
                If i >= 0 Then RemoveAt(i)
            ElseIf i >= 0 Then
                Me(i) = New GridColumnSortInfo(column, order)
            Else
                Add(column, order)
            End If
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumnSortInfo)
            MyBase.InsertItem(index, item)
            mView.OnSortChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As GridColumnSortInfo)
            MyBase.SetItem(index, item)
            mView.OnSortChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mView.OnSortChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mView.OnSortChanged()
        End Sub
    End Class

End Namespace
