Namespace MarriageLicenseModule
    ''' <summary>
    ''' The task pane beside a module's list on the start page: a column of links (add new, which
    ''' rows to show, expand and collapse, ...) and a search box. Each module adds its own links.
    ''' </summary>
    Public Class ModuleTaskControl

        Private _addLink As LinkLabel
        Private _canAddNew As Boolean

        Public Event ExpandAllRows As EventHandler
        Public Event CollapseAllRows As EventHandler

        ''' <summary>
        ''' Whether the user may add new items; the add link is shown only then.
        ''' </summary>
        Public Property CanAddNew As Boolean
            Get
                Return _canAddNew
            End Get
            Set(ByVal value As Boolean)
                _canAddNew = value
                If _addLink IsNot Nothing Then _addLink.Visible = value
            End Set
        End Property

        Protected Function AddHeading(ByVal text As String) As Label
            Dim heading As New Label
            heading.AutoSize = True
            heading.Font = New Font(Me.Font, FontStyle.Bold)
            heading.Margin = New Padding(3, 8, 3, 2)
            heading.Text = text
            pnlTasks.Controls.Add(heading)
            pnlTasks.Controls.SetChildIndex(heading, pnlTasks.Controls.IndexOf(grpSearch))
            Return heading
        End Function

        Protected Function AddLink(ByVal text As String, ByVal handler As EventHandler) As LinkLabel
            Dim link As New LinkLabel
            link.AutoSize = True
            link.Margin = New Padding(12, 2, 3, 2)
            link.Text = text
            AddHandler link.Click, handler
            pnlTasks.Controls.Add(link)
            pnlTasks.Controls.SetChildIndex(link, pnlTasks.Controls.IndexOf(grpSearch))
            Return link
        End Function

        ''' <summary>
        ''' The link that adds a new item; it follows CanAddNew.
        ''' </summary>
        Protected Function AddNewItemLink(ByVal text As String, ByVal handler As EventHandler) As LinkLabel
            _addLink = AddLink(text, handler)
            _addLink.Visible = _canAddNew
            Return _addLink
        End Function

        ''' <summary>
        ''' Adds the expand and collapse links.
        ''' </summary>
        Protected Sub AddRowLinks()
            AddLink("Expand All Rows", AddressOf ExpandLink_Click)
            AddLink("Collapse All Rows", AddressOf CollapseLink_Click)
        End Sub

        ''' <summary>
        ''' The kinds of search offered in the search box, the first one selected.
        ''' </summary>
        Protected Sub SetSearchKinds(ByVal ParamArray kinds() As String)
            cboSearchBy.Items.Clear()
            cboSearchBy.Items.AddRange(kinds)
            cboSearchBy.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Called with the index of the chosen search kind and the text typed.
        ''' </summary>
        Protected Overridable Sub OnSearch(ByVal kind As Integer, ByVal text As String)
        End Sub

        Private Sub ExpandLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent ExpandAllRows(Me, EventArgs.Empty)
        End Sub

        Private Sub CollapseLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CollapseAllRows(Me, EventArgs.Empty)
        End Sub

        Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
            If txtSearch.Text.Trim <> String.Empty Then OnSearch(cboSearchBy.SelectedIndex, txtSearch.Text.Trim)
        End Sub

        Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                btnFind.PerformClick()
            End If
        End Sub

    End Class
End Namespace
