Namespace BrateNo
''' <summary>
''' Lets the user pick one of several documents recorded at the same book and page. Set dt (rows
''' with DocID, DocNumber, Book, Page and Instrument) before showing it; on OK, di is the pick.
''' </summary>
Public Class frmRelatedBookPageSelectDoc

    Friend dt As DataTable
    Friend di As DocInfo

    Private Sub frmRelatedBookPageSelectDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim itm As ListViewItem

        lvwDocs.BeginUpdate()
        lvwDocs.Items.Clear()
        If dt IsNot Nothing Then
            For Each dr As DataRow In dt.Rows
                itm = New ListViewItem(CStr(dr("DocNumber") & ""))
                itm.SubItems.Add(dr("Book") & "")
                itm.SubItems.Add(dr("Page") & "")
                itm.SubItems.Add(dr("Instrument") & "")
                itm.Tag = dr
                lvwDocs.Items.Add(itm)
            Next
        End If
        lvwDocs.EndUpdate()
    End Sub

    Private Sub lvwDocs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDocs.SelectedIndexChanged
        btnOK.Enabled = (lvwDocs.SelectedItems.Count = 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelectDocument()
    End Sub

    Private Sub lvwDocs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDocs.DoubleClick
        SelectDocument()
    End Sub

    Private Sub SelectDocument()
        If lvwDocs.SelectedItems.Count <> 1 Then Exit Sub

        Dim dr As DataRow = CType(lvwDocs.SelectedItems(0).Tag, DataRow)
        di = New DocInfo
        di.DocID = Val(dr("DocID") & "")
        di.DocNumber = dr("DocNumber") & ""
        di.Book = dr("Book") & ""
        di.Page = dr("Page") & ""
        di.InstrumentName = dr("Instrument") & ""

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
