' Shows and edits the extra, non-primary instruments of the owning frmDocument. On load it works
' on a copy of the document's collection, so Add and Delete change only that copy. OK writes the
' copy back to the document, and Cancel drops it. Add opens frmMoreInstrumentDetail with this form
' as owner; that dialog appends to colInstruments and calls LoadInstruments to redraw the list.
' When the document is not in edit mode, the form is read-only.
Option Explicit On

Namespace BrateNo
Public Class frmMoreInstruments

    Public colInstruments As New Collection

    Private Sub frmMoreInstruments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmDoc As frmDocument
        frmDoc = Me.Owner

        ' Working on a copy is what lets Cancel discard edits; sharing the document's collection
        ' directly would make every Add and Delete take effect at once.
        Me.colInstruments = modMain.CopyCollection(frmDoc.colInstruments)

        ''Determine mode
        If frmDoc.bEditMode = False Then
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnOK.Visible = False
            Me.btnCancel.Text = "Close"
        End If
        LoadInstruments()
    End Sub
    Sub LoadInstruments()
        ''Loads up currently added instruments 
        Dim tmpInstruments As Collection
        tmpInstruments = Me.colInstruments
        Me.lvwInstruments.Items.Clear()
        Dim itm As ListViewItem
        Dim tmpInstrument As InstrumentInfo

        ' Primary entries stay in the collection but are never listed. Each row keeps its
        ' InstrumentID in Tag so that Delete can find it.
        For Each tmpInstrument In tmpInstruments
            If tmpInstrument.Primary = False Then
                ''SHould be included
                itm = New ListViewItem
                itm.Text = tmpInstrument.Instrument
                itm.SubItems.Add(tmpInstrument.Book)
                itm.SubItems.Add(tmpInstrument.Page)
                itm.Tag = tmpInstrument.InstrumentID
                Me.lvwInstruments.Items.Add(itm)
            End If
        Next
    End Sub

    Sub SaveInstruments()
        Dim frmDoc As frmDocument
        frmDoc = Me.Owner

        frmDoc.colInstruments = Me.colInstruments
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmMoreInstrument As New frmMoreInstrumentDetail

        frmMoreInstrument.ShowDialog(Me)


    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call SaveInstruments()
        Me.Close()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ID As Integer
        Dim itm As ListViewItem
        For Each itm In Me.lvwInstruments.SelectedItems
            ''remove instrument
            ID = Val(itm.Tag)
            RemoveInstrument(ID)

        Next
        ' The list is rebuilt only once, after the loop, so the selected items stay valid while
        ' they are being read.
        LoadInstruments()
    End Sub
    ''' <summary>
    ''' Drops every entry whose InstrumentID matches, primary or not, by copying all other entries
    ''' into a new collection. For example, entries with IDs 4, 7, 4 and a delete of 4 leave only
    ''' the entry with ID 7.
    ''' </summary>
    Sub RemoveInstrument(ByVal InstrumentID As Integer)
        Dim iCol As Collection
        ''Removes instrument from collection
        iCol = New Collection
        Dim tmpInstrument As InstrumentInfo
        For Each tmpInstrument In colInstruments
            If tmpInstrument.InstrumentID <> InstrumentID Then iCol.Add(tmpInstrument)
        Next
        colInstruments = iCol
    End Sub


End Class
End Namespace
