' Stands in for Infragistics.Win.UltraWinGrid (Infragistics NetAdvantage for WinForms): UltraGrid, a
' WinForms DataGridView with a band/column layout and a summary footer, and UltraCombo, a bound ComboBox.

Imports System.ComponentModel
Imports System.Data
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinGrid

#Region " Enums "

    Public Enum Activation
        AllowEdit
        NoEdit
    End Enum

    Public Enum AllowAddNew
        [Default]
        No
        Yes
    End Enum

    Public Enum AllowColMoving
        [Default]
        NotAllowed
    End Enum

    Public Enum AllowColSwapping
        [Default]
        NotAllowed
    End Enum

    Public Enum CellClickAction
        [Default]
        RowSelect
    End Enum

    Public Enum ColumnStyle
        [Default]
        CheckBox
    End Enum

    Public Enum SelectType
        [Default]
        None
    End Enum

    Public Enum SummaryPosition
        [Default]
        Right
        UseSummaryPositionColumn
    End Enum

    Public Enum SummaryType
        Sum
    End Enum

    Public Enum TabNavigation
        NextCell
        NextControl
        NextControlOnLastCell
    End Enum

    Public Enum UltraComboStyle
        DropDown
        DropDownList
    End Enum

    Public Enum UltraGridAction
        EnterEditMode
        ExitEditMode
    End Enum

#End Region

#Region " Event args "

    Public Class CellEventArgs
        Inherits EventArgs

        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

#End Region

#Region " Layout "

    Public Class ColScrollRegion
        Public Sub New(width As Integer)
        End Sub
    End Class

    ''' <summary>Grid-wide behaviour; the grid applies it at EndInit and when it is bound.</summary>
    Public Class UltraGridOverride
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSwapping As AllowColSwapping
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property CellClickAction As CellClickAction
        Public Property MaxSelectedRows As Integer
        Public Property RowSelectors As DefaultableBoolean
        Public Property SelectTypeCell As SelectType
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public ReadOnly Property SummaryFooterAppearance As New Appearance
        Public ReadOnly Property SummaryValueAppearance As New Appearance
    End Class

    Public Class UltraGridLayout
        Friend Sub New(grid As UltraGrid)
            Bands = New BandsCollection(grid)
        End Sub

        Public ReadOnly Property Bands As BandsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property ColScrollRegions As New System.Collections.ObjectModel.Collection(Of ColScrollRegion)
        Public Property TabNavigation As TabNavigation = TabNavigation.NextCell

        ''' <summary>The designer adds its bands here; they are the grid's bands.</summary>
        Public ReadOnly Property BandsSerializer As BandsCollection
            Get
                Return Bands
            End Get
        End Property
    End Class

    Public Class BandsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridBand)

        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            mGrid = grid
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UltraGridBand)
            item.Grid = mGrid
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class UltraGridBand
        Public Sub New(key As String, parentIndex As Integer)
            Columns = New ColumnsCollection(Me)
            Summaries = New SummarySettingsCollection(Me)
        End Sub

        Friend Property Grid As UltraGrid
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property Summaries As SummarySettingsCollection
        Public Property ColHeadersVisible As Boolean = True

        Private mFooterCaption As String = "Grand Summaries"
        Public Property SummaryFooterCaption As String
            Get
                Return mFooterCaption
            End Get
            Set(value As String)
                mFooterCaption = value
                If Grid IsNot Nothing Then Grid.RefreshFooter()
            End Set
        End Property
    End Class

    Public Class ColumnsCollection
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of UltraGridColumn)

        Friend Sub New(band As UltraGridBand)
            mBand = band
        End Sub

        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim col As UltraGridColumn = Find(key)
                If col Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return col
            End Get
        End Property

        Friend Function Find(key As String) As UltraGridColumn
            Return mList.Find(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Sub Ensure(key As String)
            If Find(key) Is Nothing Then mList.Add(New UltraGridColumn(mBand, key))
        End Sub

        Friend ReadOnly Property All As List(Of UltraGridColumn)
            Get
                Return mList
            End Get
        End Property
    End Class

    ''' <summary>A bound field of the band; its settings are handed to the grid column of the same field.</summary>
    Public Class UltraGridColumn
        Private ReadOnly mBand As UltraGridBand
        Private mHidden As Boolean
        Private mWidth As Integer = -1
        Private mFormat As String
        Private mActivation As Activation = Activation.AllowEdit

        Friend Sub New(band As UltraGridBand, key As String)
            mBand = band
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property CellAppearance As New Appearance

        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(value As Boolean)
                mHidden = value
                Apply()
            End Set
        End Property

        Public Property Width As Integer
            Get
                If mWidth >= 0 Then Return mWidth
                Dim c As DataGridViewColumn = GridColumn()
                Return If(c Is Nothing, 0, c.Width)
            End Get
            Set(value As Integer)
                mWidth = value
                Apply()
            End Set
        End Property

        Public Property Format As String
            Get
                Return mFormat
            End Get
            Set(value As String)
                mFormat = value
                Apply()
            End Set
        End Property

        Public Property CellActivation As Activation
            Get
                Return mActivation
            End Get
            Set(value As Activation)
                mActivation = value
                Apply()
            End Set
        End Property

        Friend Function GridColumn() As DataGridViewColumn
            If mBand.Grid Is Nothing Then Return Nothing
            Return mBand.Grid.FindGridColumn(Key)
        End Function

        Friend Sub Apply()
            Dim c As DataGridViewColumn = GridColumn()
            If c Is Nothing Then Return
            c.Visible = Not mHidden
            If mWidth >= 0 Then c.Width = mWidth
            If mFormat IsNot Nothing Then c.DefaultCellStyle.Format = mFormat
            c.ReadOnly = (mActivation = Activation.NoEdit)
        End Sub
    End Class

    Public Class SummarySettingsCollection
        Private ReadOnly mBand As UltraGridBand
        Private ReadOnly mList As New List(Of SummarySettings)

        Friend Sub New(band As UltraGridBand)
            mBand = band
        End Sub

        Public Function Add(key As String, summaryType As SummaryType, sourceColumn As UltraGridColumn, summaryPosition As SummaryPosition) As SummarySettings
            Dim s As New SummarySettings(mBand, sourceColumn, summaryPosition)
            mList.Add(s)
            If mBand.Grid IsNot Nothing Then mBand.Grid.RefreshFooter()
            Return s
        End Function

        Public Sub Clear()
            mList.Clear()
            If mBand.Grid IsNot Nothing Then mBand.Grid.RefreshFooter()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Friend ReadOnly Property All As List(Of SummarySettings)
            Get
                Return mList
            End Get
        End Property
    End Class

    ''' <summary>A summary shown in the grid's footer: the sum of a column, through DisplayFormat.</summary>
    Public Class SummarySettings
        Private ReadOnly mBand As UltraGridBand
        Private mDisplayFormat As String = "Sum = {0}"

        Friend Sub New(band As UltraGridBand, sourceColumn As UltraGridColumn, summaryPosition As SummaryPosition)
            mBand = band
            Me.SourceColumn = sourceColumn
            Me.SummaryPosition = summaryPosition
        End Sub

        Public ReadOnly Property SourceColumn As UltraGridColumn
        Public ReadOnly Property SummaryPosition As SummaryPosition

        Public Property DisplayFormat As String
            Get
                Return mDisplayFormat
            End Get
            Set(value As String)
                mDisplayFormat = value
                If mBand.Grid IsNot Nothing Then mBand.Grid.RefreshFooter()
            End Set
        End Property

        ''' <summary>The sum of the column's numeric values over the grid's rows, formatted.</summary>
        Friend Function ValueText(grid As DataGridView) As String
            Dim c As DataGridViewColumn = SourceColumn.GridColumn()
            Dim total As Decimal
            If c IsNot Nothing Then
                For Each r As DataGridViewRow In grid.Rows
                    If r.IsNewRow Then Continue For
                    Dim v As Object = r.Cells(c.Index).Value
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then total += CDec(v)
                Next
            End If
            Return String.Format(mDisplayFormat, total)
        End Function
    End Class

#End Region

#Region " Rows and cells "

    Public Class RowsCollection
        Private ReadOnly mOwner As UltraGrid

        Friend Sub New(owner As UltraGrid)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.Grid.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return New UltraGridRow(mOwner, index)
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Private ReadOnly mOwner As UltraGrid

        Friend Sub New(owner As UltraGrid, index As Integer)
            mOwner = owner
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer

        Public ReadOnly Property Cells As CellsCollection
            Get
                Return New CellsCollection(mOwner, Index)
            End Get
        End Property

        ''' <summary>Deletes the row from the grid and its bound list, after a prompt when asked for one.</summary>
        Public Function Delete(displayPrompt As Boolean) As Boolean
            If displayPrompt AndAlso MessageBox.Show("Delete the selected row?", "Delete Row", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
            Dim r As DataGridViewRow = mOwner.Grid.Rows(Index)
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            If drv IsNot Nothing Then
                drv.Delete()
            Else
                mOwner.Grid.Rows.Remove(r)
            End If
            Return True
        End Function
    End Class

    Public Class CellsCollection
        Private ReadOnly mOwner As UltraGrid
        Private ReadOnly mRow As Integer

        Friend Sub New(owner As UltraGrid, row As Integer)
            mOwner = owner
            mRow = row
        End Sub

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Dim c As DataGridViewColumn = mOwner.FindGridColumn(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return New UltraGridCell(mOwner, mRow, c.Index)
            End Get
        End Property
    End Class

    Public Class UltraGridCell
        Private ReadOnly mOwner As UltraGrid
        Private ReadOnly mRow As Integer
        Private ReadOnly mCol As Integer

        Friend Sub New(owner As UltraGrid, row As Integer, col As Integer)
            mOwner = owner
            mRow = row
            mCol = col
        End Sub

        Private ReadOnly Property GridCell As DataGridViewCell
            Get
                Return mOwner.Grid.Rows(mRow).Cells(mCol)
            End Get
        End Property

        ''' <summary>The text box this cell is being edited in, if it is.</summary>
        Private ReadOnly Property Editor As TextBoxBase
            Get
                Dim g As DataGridView = mOwner.Grid
                If g.IsCurrentCellInEditMode AndAlso g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = mRow AndAlso g.CurrentCell.ColumnIndex = mCol Then
                    Return TryCast(g.EditingControl, TextBoxBase)
                End If
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Row As UltraGridRow
            Get
                Return New UltraGridRow(mOwner, mRow)
            End Get
        End Property

        ''' <summary>The text shown: the editor's text while the cell is edited, else the formatted value.</summary>
        Public ReadOnly Property Text As String
            Get
                Dim ed As TextBoxBase = Editor
                If ed IsNot Nothing Then Return ed.Text
                Dim v As Object = GridCell.FormattedValue
                Return If(v Is Nothing, "", v.ToString())
            End Get
        End Property

        Public Property Value As Object
            Get
                Return GridCell.Value
            End Get
            Set(value As Object)
                Dim ed As TextBoxBase = Editor
                If ed IsNot Nothing Then
                    ed.Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
                    mOwner.Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Else
                    GridCell.Value = value
                End If
            End Set
        End Property

        Public Property SelStart As Integer
            Get
                Dim ed As TextBoxBase = Editor
                Return If(ed Is Nothing, 0, ed.SelectionStart)
            End Get
            Set(value As Integer)
                Dim ed As TextBoxBase = Editor
                If ed IsNot Nothing Then ed.SelectionStart = Math.Min(value, ed.TextLength)
            End Set
        End Property

        ''' <summary>CheckBox shows (and edits) the cell's value as a check box.</summary>
        Public Property Style As ColumnStyle
            Get
                Return If(TypeOf GridCell Is DataGridViewCheckBoxCell, ColumnStyle.CheckBox, ColumnStyle.Default)
            End Get
            Set(value As ColumnStyle)
                If value = Style Then Return
                mOwner.Grid.Rows(mRow).Cells(mCol) = If(value = ColumnStyle.CheckBox, CType(New DataGridViewCheckBoxCell, DataGridViewCell), New DataGridViewTextBoxCell)
            End Set
        End Property

        Public Sub Activate()
            mOwner.Grid.CurrentCell = GridCell
        End Sub
    End Class

#End Region

    ''' <summary>
    ''' A grid of its DataSource's rows: a DataGridView (columns from DisplayLayout.Bands(0)) over a footer
    ''' that shows the band's summaries. Raises the cell, row and edit events of the grid it stands in for.
    ''' </summary>
    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents mGrid As InnerGrid
        Private WithEvents mFooter As Panel
        Private WithEvents mEditor As Control
        Private mStartingEdit As Boolean
        Private mLastRow As Integer = -1

        Public Event AfterCellUpdate As EventHandler(Of CellEventArgs)
        Public Event CellChange As EventHandler(Of CellEventArgs)
        Public Event AfterExitEditMode As EventHandler
        Public Event AfterRowActivate As EventHandler
        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            DisplayLayout = New UltraGridLayout(Me)
            mGrid = New InnerGrid(Me)
            mGrid.Dock = DockStyle.Fill
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToResizeRows = False
            mGrid.BackgroundColor = SystemColors.Window
            mFooter = New Panel
            mFooter.Dock = DockStyle.Bottom
            mFooter.Height = Font.Height + 8
            mFooter.Visible = False
            Controls.Add(mGrid)
            Controls.Add(mFooter)
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout

        Friend ReadOnly Property Grid As DataGridView
            Get
                Return mGrid
            End Get
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return New RowsCollection(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                If mGrid.CurrentRow Is Nothing Then Return Nothing
                Return New UltraGridRow(Me, mGrid.CurrentRow.Index)
            End Get
        End Property

        Public ReadOnly Property ActiveCell As UltraGridCell
            Get
                Dim c As DataGridViewCell = mGrid.CurrentCell
                If c Is Nothing Then Return Nothing
                Return New UltraGridCell(Me, c.RowIndex, c.ColumnIndex)
            End Get
        End Property

        ''' <summary>Binds the grid; Bands(0) takes the list's fields as columns, then InitializeLayout is raised.</summary>
        Public Property DataSource As Object
            Get
                Return mGrid.DataSource
            End Get
            Set(value As Object)
                mGrid.DataSource = value
                If DisplayLayout.Bands.Count = 0 Then DisplayLayout.Bands.Add(New UltraGridBand("", -1))
                If value IsNot Nothing Then
                    For Each pd As PropertyDescriptor In ListBindingHelper.GetListItemProperties(value)
                        DisplayLayout.Bands(0).Columns.Ensure(pd.Name)
                    Next
                End If
                ApplyLayout()
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs)
            End Set
        End Property

        ''' <summary>Commits the text being typed in the active cell to the cell and its bound row.</summary>
        Public Sub UpdateData()
            If mGrid.IsCurrentCellInEditMode Then mGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Public Function PerformAction(action As UltraGridAction) As Boolean
            Select Case action
                Case UltraGridAction.EnterEditMode
                    Return mGrid.CurrentCell IsNot Nothing AndAlso mGrid.BeginEdit(True)
                Case UltraGridAction.ExitEditMode
                    Return mGrid.EndEdit()
            End Select
            Return False
        End Function

        Protected Overrides Sub [Select](directed As Boolean, forward As Boolean)
            mGrid.Select()
        End Sub

        Friend Function FindGridColumn(key As String) As DataGridViewColumn
            For Each c As DataGridViewColumn In mGrid.Columns
                If String.Equals(c.DataPropertyName, key, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Friend Sub RefreshFooter()
            Dim show As Boolean = DisplayLayout.Bands.Count > 0 AndAlso DisplayLayout.Bands(0).Summaries.Count > 0
            mFooter.Visible = show
            If show Then mFooter.Invalidate()
        End Sub

        ''' <summary>Hands the layout's behaviour and the band's column settings to the DataGridView.</summary>
        Private Sub ApplyLayout()
            Dim o As UltraGridOverride = DisplayLayout.Override
            mGrid.AllowUserToDeleteRows = o.AllowDelete <> DefaultableBoolean.False
            mGrid.AllowUserToOrderColumns = o.AllowColMoving <> AllowColMoving.NotAllowed
            mGrid.RowHeadersVisible = o.RowSelectors <> DefaultableBoolean.False
            mGrid.MultiSelect = o.MaxSelectedRows <> 1
            If o.CellClickAction = CellClickAction.RowSelect Then
                mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                mGrid.EditMode = DataGridViewEditMode.EditProgrammatically
            End If
            mGrid.StandardTab = DisplayLayout.TabNavigation = TabNavigation.NextControl
            If DisplayLayout.Bands.Count > 0 Then
                mGrid.ColumnHeadersVisible = DisplayLayout.Bands(0).ColHeadersVisible
                For Each col As UltraGridColumn In DisplayLayout.Bands(0).Columns.All
                    col.Apply()
                Next
            End If
            RefreshFooter()
        End Sub

        Private Sub mGrid_ColumnAdded(sender As Object, e As DataGridViewColumnEventArgs) Handles mGrid.ColumnAdded
            If DisplayLayout.Bands.Count = 0 Then Return
            Dim col As UltraGridColumn = DisplayLayout.Bands(0).Columns.Find(If(e.Column.DataPropertyName, e.Column.Name))
            If col IsNot Nothing Then col.Apply()
        End Sub

        Private Sub mGrid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles mGrid.DataBindingComplete
            ApplyLayout()
        End Sub

        Private Sub mFooter_Paint(sender As Object, e As PaintEventArgs) Handles mFooter.Paint
            If DisplayLayout.Bands.Count = 0 Then Return
            Dim band As UltraGridBand = DisplayLayout.Bands(0)
            Dim o As UltraGridOverride = DisplayLayout.Override
            Dim va As Appearance = o.SummaryValueAppearance
            Dim r As Rectangle = mFooter.ClientRectangle
            If Not va.BackColor.IsEmpty Then
                Using b As New SolidBrush(va.BackColor)
                    e.Graphics.FillRectangle(b, r)
                End Using
            End If
            If o.SummaryFooterAppearance.BorderAlpha <> Alpha.Transparent Then e.Graphics.DrawLine(SystemPens.ControlDark, r.Left, r.Top, r.Right, r.Top)
            Dim fore As Color = If(va.ForeColor.IsEmpty, ForeColor, va.ForeColor)
            Using f As New Font(Font, If(va.FontData.Bold = DefaultableBoolean.True, FontStyle.Bold, FontStyle.Regular))
                If o.SummaryFooterCaptionVisible <> DefaultableBoolean.False Then
                    TextRenderer.DrawText(e.Graphics, band.SummaryFooterCaption, f, r, fore, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End If
                For Each s As SummarySettings In band.Summaries.All
                    Dim area As Rectangle = r
                    Dim c As DataGridViewColumn = s.SourceColumn.GridColumn()
                    If s.SummaryPosition = SummaryPosition.UseSummaryPositionColumn AndAlso c IsNot Nothing AndAlso c.Visible Then
                        Dim cr As Rectangle = mGrid.GetColumnDisplayRectangle(c.Index, False)
                        area = New Rectangle(cr.Left, r.Top, cr.Width, r.Height)
                    End If
                    TextRenderer.DrawText(e.Graphics, s.ValueText(mGrid), f, area, fore, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
                Next
            End Using
        End Sub

        ' The footer follows every repaint of the rows, so it shows the sums of the values shown.
        Private Sub mGrid_Paint(sender As Object, e As PaintEventArgs) Handles mGrid.Paint
            If mFooter.Visible Then mFooter.Invalidate()
        End Sub

#Region " Events handed on "

        Private Sub mGrid_GotFocus(sender As Object, e As EventArgs) Handles mGrid.GotFocus
            OnGotFocus(e)
        End Sub

        Private Sub mGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles mGrid.KeyDown, mEditor.KeyDown
            OnKeyDown(e)
        End Sub

        Private Sub mGrid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles mGrid.CellBeginEdit
            mStartingEdit = True
        End Sub

        Private Sub mGrid_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles mGrid.EditingControlShowing
            mEditor = e.Control
            mStartingEdit = False
        End Sub

        Private Sub mEditor_TextChanged(sender As Object, e As EventArgs) Handles mEditor.TextChanged
            If mStartingEdit OrElse Not mGrid.IsCurrentCellInEditMode Then Return
            RaiseEvent CellChange(Me, New CellEventArgs(ActiveCell))
        End Sub

        Private Sub mGrid_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles mGrid.CurrentCellDirtyStateChanged
            If mGrid.IsCurrentCellDirty AndAlso TypeOf mGrid.CurrentCell Is DataGridViewCheckBoxCell Then
                RaiseEvent CellChange(Me, New CellEventArgs(ActiveCell))
            End If
        End Sub

        Private Sub mGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles mGrid.CellEndEdit
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
        End Sub

        Private Sub mGrid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles mGrid.CellValueChanged
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            RaiseEvent AfterCellUpdate(Me, New CellEventArgs(New UltraGridCell(Me, e.RowIndex, e.ColumnIndex)))
        End Sub

        Private Sub mGrid_CurrentCellChanged(sender As Object, e As EventArgs) Handles mGrid.CurrentCellChanged
            Dim idx As Integer = If(mGrid.CurrentRow Is Nothing, -1, mGrid.CurrentRow.Index)
            If idx = mLastRow Then Return
            mLastRow = idx
            If idx >= 0 Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
        End Sub

#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            CType(mGrid, ISupportInitialize).BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            CType(mGrid, ISupportInitialize).EndInit()
            ApplyLayout()
        End Sub

        ''' <summary>The DataGridView inside; keys it handles itself while a cell is edited reach KeyDown first.</summary>
        Private Class InnerGrid
            Inherits DataGridView

            Private ReadOnly mOwner As UltraGrid

            Public Sub New(owner As UltraGrid)
                mOwner = owner
            End Sub

            Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
                If IsCurrentCellInEditMode Then
                    Dim e As New KeyEventArgs(keyData)
                    mOwner.OnKeyDown(e)
                    If e.Handled Then Return True
                End If
                Return MyBase.ProcessDialogKey(keyData)
            End Function
        End Class
    End Class

    ''' <summary>A drop-down list bound to a DataSource; with no DisplayMember it shows the first field.</summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Public Shadows Property DropDownStyle As UltraComboStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, UltraComboStyle.DropDownList, UltraComboStyle.DropDown)
            End Get
            Set(value As UltraComboStyle)
                MyBase.DropDownStyle = If(value = UltraComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>In a drop-down list, text selects the item that shows it; empty or unknown text selects none.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If MyBase.DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = If(String.IsNullOrEmpty(value), -1, FindStringExact(value))
                Else
                    MyBase.Text = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            If String.IsNullOrEmpty(DisplayMember) AndAlso DataSource IsNot Nothing Then
                Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(DataSource)
                If props.Count > 0 Then DisplayMember = props(0).Name
            End If
            If Items.Count > 0 Then SelectedIndex = -1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
