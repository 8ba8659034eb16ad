' Shows every instrument exception as a checkable list and, on OK, reports the checked ones to
' subscribers. Load fills the ListView from InstrumentExceptionDef.GetAllItemsCheckedAndUnchecked,
' storing each ID in the item's Tag. OK rebuilds InstrumentExceptionDef objects from each checked
' item's Tag and Text, raises ListUpdated, then closes the form. Cancel closes without raising the
' event.
Imports System.Data.OleDb
Namespace BrateNo
Public Class frmInstrumentExceptionsList
    Public Event ListUpdated As EventHandler(Of BrateNoEventArgs(Of List(Of InstrumentExceptionDef)))
    Public ReadOnly Property SelectedExceptions As List(Of InstrumentExceptionDef)
        Get
            ' Reads from InstrumentExceptionDef, not from the ListView, so unconfirmed check
            ' changes are not reflected here.
            Return InstrumentExceptionDef.GetUserInstrumentExceptions
        End Get
    End Property
    Public Sub LoadAllInstruments()
        Dim Cmd As New OleDbCommand
        Dim Dr As OleDbDataReader
        Dim itm As ListViewItem

        For Each instEx As InstrumentExceptionDef In getInstExceptionList()
            itm = New ListViewItem
            itm.Text = instEx.Name
            ' btnOK_Click casts this Tag back to Integer to rebuild the ID.
            itm.Tag = instEx.ID
            itm.Checked = instEx.Checked


            ' Items are appended without clearing, so each call adds the full list again.
            lvwInstruments.Items.Add(itm)
        Next
    End Sub
    Private Function getInstExceptionList() As List(Of InstrumentExceptionDef)
        Return InstrumentExceptionDef.GetAllItemsCheckedAndUnchecked()
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmInstrumentExceptionsList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadAllInstruments()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim chkList As New List(Of InstrumentExceptionDef)
        For Each item As ListViewItem In lvwInstruments.CheckedItems
            chkList.Add(New InstrumentExceptionDef(CType(item.Tag, Integer), item.Text))
        Next

        ' Raised before closing, and raised even when nothing is checked, in which case the list
        ' is empty.
        RaiseEvent ListUpdated(Me, New BrateNoEventArgs(Of List(Of InstrumentExceptionDef))(chkList))

        Me.Close()
    End Sub
End Class
End Namespace
