' A dialog owned by a document form, used to choose which classes apply to that document and to
' add, rename or delete classes in the Classes table. On load it lists every class from the shared
' conMain connection, then ticks the ones already in the owner's colClasses. OK rebuilds
' colClasses from the ticked items, while Cancel closes without touching it. Add, rename and
' delete write to the database at once through their own connections built from DBConStr, so those
' changes stay even if the dialog is cancelled.
Option Explicit On 

Imports System.Data.OleDb

Namespace BrateNo
Public Class frmDocClasses
    Inherits System.Windows.Forms.Form

    Private Sub frmDocClasses_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the list must be filled before LoadDocClasses can tick its items.
        LoadClasses()
        LoadDocClasses()
    End Sub

    Private Sub btnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManage.Click
        Dim objPoint As Point

        ' The menu opens just under the button, e.g. a button at Y=200 with height 23 opens it at
        ' Y=223.
        objPoint = btnManage.Location
        objPoint.Y = objPoint.Y + btnManage.Height
        cmManage.Show(Me, objPoint)
    End Sub

#Region " Class Management "

    Public Sub LoadClasses()
        Dim objCommand As OleDbCommand
        Dim objReader As OleDbDataReader
        Dim strSQL As String
        Dim objItem As ListViewItem

        strSQL = "SELECT * FROM Classes ORDER BY ClassName"

        objCommand = New OleDbCommand
        objCommand.Connection = conMain
        objCommand.CommandText = strSQL

        ' conMain must already be open, and the reader is closed before returning so the
        ' connection is free for the next command.
        objReader = objCommand.ExecuteReader
        Do While objReader.Read
            objItem = lvwClasses.Items.Add(objReader("ClassName"))
            ' The ClassID kept in Tag is what every later step uses to identify the class.
            objItem.Tag = objReader("ClassID")
        Loop

        objReader.Close()
        objCommand.Dispose()
    End Sub

    Public Sub LoadDocClasses()
        Dim objClasses As Collection
        Dim objDocument As frmDocument
        Dim objItem As ListViewItem, objClassItem As ClassInfo

        ' The owner must be a frmDocument; any other owner makes DirectCast throw, and no owner
        ' leads to a null reference on the next line.
        objDocument = DirectCast(Owner, frmDocument)
        objClasses = objDocument.colClasses

        ' Each stored class is compared against every list item, so a stored ID with no matching
        ' row is simply ignored.
        For Each objClassItem In objClasses
            For Each objItem In lvwClasses.Items
                If objItem.Tag = objClassItem.ClassID Then
                    objItem.Checked = True
                End If
            Next
        Next
    End Sub

    Public Sub SaveDocClasses()
        Dim objClasses As Collection, objClassInfo As ClassInfo
        Dim objDocument As frmDocument, objItem As ListViewItem

        ' A new collection replaces the owner's, so unticked classes are dropped and ticking
        ' nothing leaves an empty collection.
        objClasses = New Collection
        objDocument = DirectCast(Owner, frmDocument)

        For Each objItem In lvwClasses.CheckedItems
            objClassInfo.ClassName = objItem.Text
            objClassInfo.ClassID = CLng(objItem.Tag)

            objClasses.Add(objClassInfo)
        Next
        objDocument.colClasses = objClasses
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveDocClasses()
        Me.Close()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        Dim strInput As String

        strInput = InputBox("Please enter the name of the class you would like to create:")
        ' InputBox returns an empty string on Cancel, so this one check skips both Cancel and
        ' blank or space-only names.
        If Not strInput.Trim = "" Then
            SaveNewClass(strInput.Trim)
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        Dim objItem As ListViewItem

        If lvwClasses.SelectedItems.Count > 0 Then
            objItem = lvwClasses.SelectedItems(0)
            ' Editing only starts if the list allows label editing; the result arrives in
            ' lvwClasses_AfterLabelEdit.
            objItem.BeginEdit()
        End If
    End Sub

    Private Sub lvwClasses_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvwClasses.AfterLabelEdit
        Dim intClassID As Integer, objItem As ListViewItem
        If lvwClasses.SelectedItems.Count = 1 Then
            objItem = lvwClasses.SelectedItems(0)
            intClassID = CInt(Val(objItem.Tag))

            ' A label left unchanged comes back as Nothing, which VB also treats as equal to "",
            ' so that case is cancelled rather than saved.
            If e.Label = "" Then
                e.CancelEdit = True
            Else
                UpdateClass(intClassID, e.Label)
            End If
        End If
    End Sub

    Public Sub SaveNewClass(ByVal ClassName As String)
        Dim objConnection As OleDbConnection, objCommand As New OleDbCommand
        Dim intClassID As Integer, objItem As ListViewItem

        objConnection = New OleDbConnection
        objConnection.ConnectionString = DBConStr
        objConnection.Open()

        Try
        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT ClassID FROM Classes WHERE ClassName = ?"
        objCommand.Parameters.AddWithValue("@ClassName", ClassName)

        ' With no matching row ExecuteScalar gives Nothing, which counts as 0 here, so only a
        ' missing name reaches the insert.
        If Val(objCommand.ExecuteScalar) > 0 Then
            MessageBox.Show("Class name already exists.", "Class exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The parameter added above stays on the command, so both this INSERT and the next
            ' SELECT reuse the same name value.
            objCommand.CommandText = "INSERT INTO Classes (ClassName) VALUES (?)"
            objCommand.ExecuteNonQuery()

            ' The new ID is read back by name, which works because the check above keeps names
            ' from repeating.
            objCommand.CommandText = "SELECT ClassID FROM Classes WHERE ClassName = ?"
            intClassID = CInt(Val(objCommand.ExecuteScalar))

            objItem = New ListViewItem
            objItem.Text = ClassName
            objItem.Tag = intClassID

            lvwClasses.Items.Add(objItem)
        End If

        Finally
        ' The Finally block closes the connection on every path, including the duplicate-name
        ' message and any exception.
        objCommand.Dispose()
        objConnection.Close()
        objConnection.Dispose()
        End Try
    End Sub

    Public Sub UpdateClass(ByVal ClassID As Integer, ByVal ClassName As String)
        Dim objConnection As OleDbConnection, objCommand As New OleDbCommand

        objConnection = New OleDbConnection
        objConnection.ConnectionString = DBConStr
        objConnection.Open()

        objCommand.Connection = objConnection
        ' The ID is concatenated as an integer, and only the name goes through a parameter.
        objCommand.CommandText = "UPDATE Classes SET ClassName = ?" & _
                                " WHERE ClassID = " & ClassID
        objCommand.Parameters.AddWithValue("@ClassName", ClassName)
        objCommand.ExecuteNonQuery()

        objCommand.Dispose()
        objConnection.Close()
        objConnection.Dispose()
    End Sub

    Public Sub DeleteClass(ByVal ClassID As Integer)
        Dim objConnection As OleDbConnection, objCommand As New OleDbCommand
        Dim objItem As ListViewItem

        objConnection = New OleDbConnection

        ' The ID passed in is what gets deleted, but the list item removed is the selected one, so
        ' callers must pass the selected item's ID, as mnuDelete_Click does.
        If lvwClasses.SelectedItems.Count = 1 Then
            objItem = lvwClasses.SelectedItems(0)
            objConnection.ConnectionString = DBConStr
            objConnection.Open()

            objCommand.Connection = objConnection
            ' Document links are removed before the class row, so no DocClasses row is left
            ' pointing at a missing class.
            objCommand.CommandText = "DELETE FROM DocClasses WHERE ClassID = " & ClassID
            objCommand.ExecuteNonQuery()

            objCommand.CommandText = "DELETE FROM Classes WHERE ClassID = " & ClassID
            objCommand.ExecuteNonQuery()
            objConnection.Close()

            objItem.Remove()
        End If

        objCommand.Dispose()
        objConnection.Dispose()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Dim objItem As ListViewItem

        If lvwClasses.SelectedItems.Count = 1 Then
            objItem = lvwClasses.SelectedItems(0)
            ' No is the default button, so pressing Enter does not delete.
            If MessageBox.Show("Deleting this class will remove the class from all documents associated with it." & _
                               ControlChars.NewLine & ControlChars.NewLine & _
                               "Are you sure you want to delete this class?", "Delete class", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                DeleteClass(CInt(Val(objItem.Tag)))
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
