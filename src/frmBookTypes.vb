' Lists the book types from the database in a list view and lets the user add, edit or delete
' them. Each item shows the type name and keeps the BookTypeID in its Tag, which editing and
' deleting read back. Edit and Delete are enabled only while an item is selected, and this is
' rechecked on load and on every selection change. Add and edit open a frmBookTypeOptions dialog
' modally, and edit passes the selected ID first. Delete checks whether instruments use the type,
' asks for confirmation, deletes the row, clears the instruments' reference and removes the list
' item.
Option Explicit On
Imports System.Data.OleDb
Imports BrateNo.modMain
Namespace BrateNo
Public Class frmBookTypes

    ''' <summary>
    ''' Clears the list and refills it from BookTypes, sorted by TypeName, so calling it again
    ''' reloads the list without adding duplicates. Each database method here opens its own
    ''' connection from DBConStr rather than sharing one.
    ''' </summary>
    Public Sub LoadBookTypes()

        Dim cnInstruments As OleDbConnection
        Dim cmdBookTypes As OleDbCommand
        Dim rstBookTypes As OleDbDataReader

        Dim SQL As String
        Dim lviCurrent As ListViewItem

        cnInstruments = New OleDbConnection
        cmdBookTypes = New OleDbCommand

        'Reload the list view
        Me.lvwBookTypes.Items.Clear()

        SQL = "SELECT * FROM BookTypes ORDER BY TypeName"

        With cnInstruments
            .ConnectionString = DBConStr
            .Open()
        End With

        With cmdBookTypes
            .Connection = cnInstruments
            .CommandText = SQL
        End With

        rstBookTypes = cmdBookTypes.ExecuteReader()
        Do While rstBookTypes.Read

            'Add a new item to the listview
            lviCurrent = New ListViewItem
            lviCurrent.Text = rstBookTypes("TypeName")
            lviCurrent.Tag = rstBookTypes("BookTypeID")
            ' Every item uses the first image of the list view's image list.
            lviCurrent.ImageIndex = 0
            Me.lvwBookTypes.Items.Add(lviCurrent)
        Loop

        rstBookTypes.Close()
        cmdBookTypes.Dispose()

        cnInstruments.Close()
        cnInstruments.Dispose()

    End Sub

    Private Sub frmBookTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadBookTypes()
        ' The list is filled first, so with nothing selected the Edit and Delete buttons start
        ' disabled.
        Me.UpdateEnabledState()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.OpenSelectedType()
    End Sub

    Public Sub UpdateEnabledState()
        Dim blnEnabled As Boolean

        ' This is true for one or more selected items, but editing and deleting only act when
        ' exactly one item is selected.
        blnEnabled = Me.lvwBookTypes.SelectedItems.Count > 0
        Me.btnEdit.Enabled = blnEnabled
        Me.btnDelete.Enabled = blnEnabled
    End Sub

    Private Sub lvwBookTypes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwBookTypes.DoubleClick
        Me.OpenSelectedType()
    End Sub

    Private Sub lvwBookTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwBookTypes.SelectedIndexChanged
        Me.UpdateEnabledState()
    End Sub

    Public Sub OpenSelectedType()

        Dim lviSelected As ListViewItem
        Dim frmOptions As frmBookTypeOptions

        ' With zero or several items selected, nothing happens.
        If Me.lvwBookTypes.SelectedItems.Count = 1 Then

            lviSelected = Me.lvwBookTypes.SelectedItems(0)

            frmOptions = New frmBookTypeOptions
            ' The Tag is passed on exactly as it was read from the BookTypeID column.
            frmOptions.LoadBookTypes(lviSelected.Tag)
            frmOptions.ShowDialog(Me)
            frmOptions.Dispose()

        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim frmOptions As frmBookTypeOptions

        frmOptions = New frmBookTypeOptions
        ' No ID is loaded into the dialog, so it opens without an existing type.
        frmOptions.ShowDialog(Me)
        frmOptions.Dispose()

    End Sub

    Public Sub DeleteSelectedBookType()

        Dim lviSelected As ListViewItem
        Dim intBookTypeID As Integer
        Dim dlgResult As DialogResult

        If Me.lvwBookTypes.SelectedItems.Count = 1 Then
            lviSelected = Me.lvwBookTypes.SelectedItems(0)
            ' Val turns the stored Tag into a number; for example, a Tag of 7 gives 7.
            intBookTypeID = Val(lviSelected.Tag)

            'Check if the book type is associated with any instruments
            If Me.IsBookTypeAssociated(intBookTypeID) = True Then
                'Warn the user that instruments will be disassociated
                'from this book
                dlgResult = MessageBox.Show( _
                    "This book type is associated with one or more instruments. " & _
                    "Do you want to permanently delete this book type and " & _
                    "disassociate these instruments?", "Delete Book Type", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button2)
            Else
                dlgResult = MessageBox.Show( _
                    "Do you want to permanently delete this book type?", _
                    "Delete Book Type", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button2)
            End If

            ' Button2 (No) is the default, so pressing Enter keeps the type.
            If dlgResult = Windows.Forms.DialogResult.Yes Then
                'Permanently delete this book type
                Me.DeleteBookType(intBookTypeID)

                ' Only this item is removed, so the list is not reloaded from the database.
                lviSelected.Remove()
            End If
        End If

    End Sub

    Public Sub DeleteBookType(ByVal BookTypeID As Integer)

        Dim cnInstruments As OleDbConnection
        Dim cmdBookTypes As OleDbCommand

        Dim SQL As String

        cnInstruments = New OleDbConnection
        cmdBookTypes = New OleDbCommand

        Try

        With cnInstruments
            .ConnectionString = DBConStr
            .Open()
        End With

        With cmdBookTypes
            .Connection = cnInstruments
        End With

        ' BookTypeID is an Integer, so the text added to the SQL is only digits and a possible
        ' sign.
        SQL = "DELETE FROM BookTypes WHERE BookTypeID = " & BookTypeID
        cmdBookTypes.CommandText = SQL

        cmdBookTypes.ExecuteNonQuery()

        ' Instruments that pointed at the deleted ID are set to Null, so none refer to a missing
        ' type. Both statements run on one connection with no transaction, so if this update
        ' throws, the delete above has already been done.
        SQL = "UPDATE Instruments SET BookTypeID = Null Where BookTypeID = " & BookTypeID
        cmdBookTypes.CommandText = SQL

        cmdBookTypes.ExecuteNonQuery()

        Finally
        ' The Finally block closes the connection even when either statement throws.
        cmdBookTypes.Dispose()

        cnInstruments.Close()
        cnInstruments.Dispose()
        End Try

    End Sub

    Public Function IsBookTypeAssociated(ByVal BookTypeID As Integer) As Boolean

        Dim cnInstruments As OleDbConnection
        Dim cmdBookTypes As OleDbCommand

        Dim SQL As String
        Dim intCount As Integer

        cnInstruments = New OleDbConnection
        cmdBookTypes = New OleDbCommand

        With cnInstruments
            .ConnectionString = DBConStr
            .Open()
        End With

        With cmdBookTypes
            .Connection = cnInstruments
        End With

        SQL = "SELECT COUNT(*) AS RecCount FROM Instruments " & _
            "WHERE BookTypeID = " & BookTypeID
        cmdBookTypes.CommandText = SQL
        ' Appending "" turns a Nothing result into an empty string, which Val reads as 0. Because
        ' intCount starts at 0, the += simply stores the count; for example, 3 instruments gives
        ' "3", then 3, then True.
        intCount += Val(cmdBookTypes.ExecuteScalar() & "")

        cmdBookTypes.Dispose()

        cnInstruments.Close()
        cnInstruments.Dispose()

        ' Any positive count means at least one instrument uses this type.
        If intCount > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.DeleteSelectedBookType()
    End Sub
End Class
End Namespace
