' Lists payment types from the database in a list view and lets the user add, edit and delete
' them. LoadPaymentTypes fills the list and stores each row's PaymentTypeID in the item's Tag, and
' the edit and delete paths read that Tag back to find their record. Add and edit open
' frmPaymentTypeDetails as a dialog and reload the whole list only when it returns OK.
' UpdateSelectedStatus enables Edit and Delete only while exactly one item is selected.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmPaymentTypes
    Public Sub LoadPaymentTypes()
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim dr As OleDbDataReader

        cn = New OleDbConnection
        cm = New OleDbCommand

        ' Clearing first lets this method be called again as a refresh without duplicating rows.
        lvwPaymentTypes.Items.Clear()

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        ' Rows named 'On Account' are left out, so they cannot be edited or deleted from this
        ' form.
        cm.CommandText = SQLCompat("SELECT * FROM PaymentTypes WHERE [Name] <> 'On Account' ORDER BY [Name]")
        dr = cm.ExecuteReader

        Dim tmpItem As ListViewItem

        Do While dr.Read
            tmpItem = New ListViewItem

            ' Appending "" turns a DBNull field into an empty string instead of failing.
            tmpItem.Text = dr("Name") & ""
            ' Sub-items are added in a fixed order that must match the list view's column order.
            tmpItem.SubItems.Add(dr("Reference") & "")

            tmpItem.SubItems.Add(dr("RefRequired") & "")

            tmpItem.SubItems.Add(dr("NonChargeDefault") & "")
            tmpItem.SubItems.Add(dr("Refund") & "")
            tmpItem.SubItems.Add(dr("DefaultRefund") & "")

            ' The record key is kept in Tag; EditSelected and DeleteSelected read it back.
            tmpItem.Tag = dr("PaymentTypeID")

            lvwPaymentTypes.Items.Add(tmpItem)
        Loop

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Public Sub UpdateSelectedStatus()
        Dim isSelected As Boolean = False
        ' Zero or several selected items disable Edit and Delete, since both act on a single
        ' record.
        If lvwPaymentTypes.SelectedItems.Count = 1 Then
            isSelected = True
        End If

        btnEdit.Enabled = isSelected
        btnDelete.Enabled = isSelected
    End Sub

    Private Sub frmPaymentTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPaymentTypes()
        UpdateSelectedStatus()
    End Sub

    Public Sub EditSelected()
        If lvwPaymentTypes.SelectedItems.Count <> 1 Then Exit Sub

        Dim frm As New frmPaymentTypeDetails
        ' Setting PaymentTypeID tells the details form which record to work on; btnAdd_Click
        ' leaves it unset.
        frm.PaymentTypeID = CInt(lvwPaymentTypes.SelectedItems(0).Tag)
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadPaymentTypes()
        End If
    End Sub

    Public Sub DeletePaymentType(ByVal PaymentTypeID As Integer)
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim id As Integer

        cn = New OleDbConnection
        cm = New OleDbCommand

        id = PaymentTypeID

        Try
            cn.ConnectionString = DBConStr
            cn.Open()
            cm.Connection = cn

            ' OleDb binds ? placeholders by position, so the parameter name is not used for
            ' matching.
            cm.CommandText = "DELETE FROM PaymentTypes WHERE PaymentTypeID = ?"
            cm.Parameters.AddWithValue("@PaymentTypeID", id)
            cm.ExecuteNonQuery()
        Finally
            cm.Dispose()
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

    Public Sub DeleteSelected()
        Dim id As Integer

        id = Val(lvwPaymentTypes.SelectedItems(0).Tag)

        ' Button2 makes No the default answer, so pressing Enter does not delete.
        If MessageBox.Show("Are you sure you want to permanently delete this Payment Type?", "Delete Payment Type", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Exclamation, Windows.Forms.MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            DeletePaymentType(id)
            ' Only this one item is removed instead of reloading the whole list.
            lvwPaymentTypes.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelected()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmPaymentTypeDetails

        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadPaymentTypes()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditSelected()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub lvwPaymentTypes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPaymentTypes.DoubleClick
        EditSelected()
    End Sub

    Private Sub lvwPaymentTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwPaymentTypes.SelectedIndexChanged
        UpdateSelectedStatus()
    End Sub
End Class
End Namespace
