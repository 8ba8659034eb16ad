Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule
    ''' <summary>
    ''' Fills drop-down lists with id and name pairs and reads the chosen id back. Items are added
    ''' directly (no data binding), so a list works before its form is shown.
    ''' </summary>
    Public NotInheritable Class ComboLists

        Private Sub New()
        End Sub

        ''' <summary>
        ''' One entry of a list: the id and the text shown.
        ''' </summary>
        Public Class Item
            Public Sub New(ByVal id As Integer, ByVal text As String)
                Me.Id = id
                Me.Text = text
            End Sub

            Public ReadOnly Property Id As Integer
            Public ReadOnly Property Text As String

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>
        ''' Offers the rows (columns ID and Name) after an empty entry with id 0.
        ''' </summary>
        Public Shared Sub Fill(ByVal list As ComboBox, ByVal rows As DataTable, Optional ByVal emptyText As String = "")
            list.BeginUpdate()
            list.Items.Clear()
            list.Items.Add(New Item(0, emptyText))
            For Each row As DataRow In rows.Rows
                list.Items.Add(New Item(DbValue.Int(row, "ID"), DbValue.Str(row, "Name")))
            Next
            list.EndUpdate()
            list.SelectedIndex = 0
        End Sub

        Public Shared Function SelectedId(ByVal list As ComboBox) As Integer
            Dim chosen As Item = TryCast(list.SelectedItem, Item)
            If chosen Is Nothing Then Return 0
            Return chosen.Id
        End Function

        ''' <summary>
        ''' Selects the entry with that id. A value no longer offered (disabled since) is added
        ''' with its stored text, so showing a record never changes it.
        ''' </summary>
        Public Shared Sub SelectId(ByVal list As ComboBox, ByVal id As Integer, ByVal text As String)
            For Each entry As Object In list.Items
                If TypeOf entry Is Item AndAlso CType(entry, Item).Id = id Then
                    list.SelectedItem = entry
                    Return
                End If
            Next
            Dim added As New Item(id, text)
            list.Items.Add(added)
            list.SelectedItem = added
        End Sub

    End Class
End Namespace
