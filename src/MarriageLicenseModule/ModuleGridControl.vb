Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The list on the start page of both modules: a master grid (licences or certificates) with
    ''' one detail level, whose layout the user can store as his own.
    ''' </summary>
    Public Class ModuleGridControl

        Private _detailView As GridView
        Private _relationName As String = String.Empty

        ''' <summary>
        ''' The layout the user saved, in the grid's layout XML.
        ''' </summary>
        Public Event StoreGridView(ByVal layout As String)

        ''' <summary>
        ''' Shows the master table of data with the relation's child rows as the detail level.
        ''' </summary>
        Protected Sub BindData(ByVal data As DataSet, ByVal masterTable As String, ByVal relationName As String, ByVal detailCaption As String,
                               ByVal masterCaptions As Dictionary(Of String, String), ByVal detailCaptions As Dictionary(Of String, String))
            gvMain.BeginUpdate()
            gridMain.DataSource = data
            gridMain.DataMember = masterTable
            If _detailView Is Nothing Then
                _relationName = relationName
                _detailView = New GridView(gridMain)
                _detailView.OptionsBehavior.Editable = False
                _detailView.OptionsView.ShowGroupPanel = False
                _detailView.OptionsView.ColumnAutoWidth = True
                _detailView.ViewCaption = detailCaption
                _detailView.PopulateColumns(data.Tables(1))
                gridMain.LevelTree.Nodes.Add(relationName, _detailView)
                gvMain.PopulateColumns(data.Tables(masterTable))
            End If
            SetCaptions(gvMain, masterCaptions)
            SetCaptions(_detailView, detailCaptions)
            gvMain.EndUpdate()
        End Sub

        ''' <summary>
        ''' Columns named in captions show with that caption; the others are hidden.
        ''' </summary>
        Private Sub SetCaptions(ByVal view As GridView, ByVal captions As Dictionary(Of String, String))
            For Each column As DevExpress.XtraGrid.Columns.GridColumn In view.Columns
                If captions.ContainsKey(column.FieldName) Then
                    column.Caption = captions(column.FieldName)
                Else
                    column.Visible = False
                    column.OptionsColumn.ShowInCustomizationForm = False
                End If
            Next
        End Sub

        ''' <summary>
        ''' The row under the focus, in whichever level has it, and whether it is a detail row.
        ''' </summary>
        Protected Function FocusedRow(ByRef isDetail As Boolean) As DataRow
            Dim view As GridView = TryCast(gridMain.FocusedView, GridView)
            If view Is Nothing Then Return Nothing
            isDetail = view IsNot gvMain
            Return view.GetDataRow(view.FocusedRowHandle)
        End Function

        ''' <summary>
        ''' Called on a double-click on a row.
        ''' </summary>
        Protected Overridable Sub OnRowOpened(ByVal row As DataRow, ByVal isDetail As Boolean)
        End Sub

        Private Sub gridMain_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles gridMain.DoubleClick
            Dim isDetail As Boolean
            Dim row As DataRow = FocusedRow(isDetail)
            If row IsNot Nothing Then OnRowOpened(row, isDetail)
        End Sub

#Region "Layout"

        Private Shared Function LayoutOptions() As DevExpress.Utils.OptionsLayoutGrid
            Dim ops As New DevExpress.Utils.OptionsLayoutGrid
            ops.Columns.StoreAllOptions = True
            ops.StoreDataSettings = True
            ops.StoreAppearance = False
            ops.StoreVisualOptions = False
            Return ops
        End Function

        ''' <summary>
        ''' Applies a stored layout; column filters in it are dropped so no rows start hidden.
        ''' </summary>
        Public Sub LoadGridLayout(ByVal layout As String)
            If String.IsNullOrEmpty(layout) Then Return
            Dim stream As New MemoryStream
            Dim writer As New StreamWriter(stream)
            writer.Write(layout)
            writer.Flush()
            stream.Position = 0
            gvMain.RestoreLayoutFromStream(stream, LayoutOptions())
            gvMain.ClearColumnsFilter()
            writer.Dispose()
        End Sub

        ''' <summary>
        ''' Applies the given (default) layout and stores it as the user's.
        ''' </summary>
        Public Sub RestoreGridLayout(ByVal layout As String)
            LoadGridLayout(layout)
            SaveGridViewSettings()
        End Sub

        Public Sub SaveGridViewSettings()
            Dim stream As New MemoryStream
            gvMain.SaveLayoutToStream(stream, LayoutOptions())
            stream.Position = 0
            Dim reader As New StreamReader(stream)
            Dim layout As String = reader.ReadToEnd
            reader.Dispose()
            RaiseEvent StoreGridView(layout)
        End Sub

        Public Sub ExpandAll()
            Me.Cursor = Cursors.WaitCursor
            gvMain.BeginUpdate()
            For i As Integer = 0 To gvMain.RowCount - 1
                gvMain.SetMasterRowExpanded(gvMain.GetRowHandle(i), _relationName, True)
            Next
            gvMain.EndUpdate()
            Me.Cursor = Cursors.Default
        End Sub

        Public Sub CollapseAll()
            gvMain.BeginUpdate()
            gvMain.CollapseAllDetails()
            gvMain.EndUpdate()
        End Sub

#End Region

    End Class
End Namespace
