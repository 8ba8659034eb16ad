' Shows a list of pending database commands held in colCommands, which must be filled before the
' form loads, and applies them when OK is clicked. DoUpdate steps through every version number
' from the lowest to the highest found in the commands. For each version it runs that version's
' commands inside one transaction, records the version in the Options table and commits. Commands
' flagged NoTransaction run through DoNoTransUpdate instead. The first failure stops all later
' versions, and versions already committed stay applied.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmDBUpdate
    Friend colCommands As Collection

    Private Sub frmDBUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadTaskItems()
    End Sub

    ''' <summary>
    ''' Each list item keeps its command in Tag, so DoUpdate reads the commands back from the list
    ''' in the order they were added here.
    ''' </summary>
    Sub LoadTaskItems()
        Dim dc As DatabaseVersion.DataCommand
        lvwCommands.BeginUpdate()
        For Each dc In colCommands
            Dim objItem As New ListViewItem
            objItem.Text = dc.Description
            objItem.Tag = dc
            objItem.ImageKey = "db"
            lvwCommands.Items.Add(objItem)
        Next
        lvwCommands.EndUpdate()
    End Sub

    Function DoUpdate() As Boolean
        Dim oleCon As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sCommand As String
        Dim bOK As Boolean = True
        Dim minVer As Integer
        Dim maxVer As Integer
        Dim dc As DatabaseVersion.DataCommand
        Dim lvwItem As ListViewItem
        Dim CommandTransaction As OleDbTransaction
        Dim i As Integer

        ' A value of 0 marks minVer and maxVer as not yet set. For versions 3, 5 and 4 this gives
        ' 3 and 5, so the loop below runs 3, 4 and 5. A version with no commands still gets its
        ' db_ver update committed.
        For Each dc In colCommands
            If dc.Version < minVer Or minVer = 0 Then minVer = dc.Version
            If dc.Version > maxVer Or maxVer = 0 Then maxVer = dc.Version
        Next

        oleCon.ConnectionString = DBConStr
        oleCon.Open()
        For i = minVer To maxVer
            CommandTransaction = oleCon.BeginTransaction()
            cmd.Connection = oleCon

            cmd.Transaction = CommandTransaction
            cmd.CommandTimeout = 300
            ' The loop walks the list items rather than colCommands so each item's icon can change
            ' as its command runs.
            For Each lvwItem In lvwCommands.Items
                dc = lvwItem.Tag
                If dc.Version = i Then
                    lvwItem.ImageKey = "play"
                    ' DoEvents lets the new icon repaint while the update runs synchronously on
                    ' the UI thread.
                    Call Application.DoEvents()
                    If dc.NoTransaction Then
                        ' The command runs on its own connection, outside the current version's
                        ' transaction.
                        If DoNoTransUpdate(dc) Then
                            lvwItem.ImageKey = "ok"
                            Call Application.DoEvents()
                        Else
                            lvwItem.ImageKey = "error"
                            Call Application.DoEvents()
                            bOK = False
                            Exit For
                        End If
                    Else
                        sCommand = dc.SQL
                        Try
                            cmd.CommandText = sCommand
                            cmd.ExecuteNonQuery()
                            lvwItem.ImageKey = "ok"
                            Call Application.DoEvents()
                        Catch ex As Exception
                            lvwItem.ImageKey = "error"
                            Call Application.DoEvents()
                            Debug.WriteLine(ex.Message)
                            bOK = False
                            ' Rolling back undoes only this version's earlier commands, because
                            ' each earlier version has already been committed.
                            CommandTransaction.Rollback()
                            Exit For
                        End Try

                    End If
                End If
            Next
            If bOK Then
                ' The version number is written in the same transaction as that version's
                ' commands, so both commit together.
                sCommand = "UPDATE Options SET OptionValue = " & i & " WHERE OptionKey = 'db_ver'"
                Try
                    cmd.CommandText = sCommand
                    cmd.ExecuteNonQuery()
                    CommandTransaction.Commit()
                Catch ex As Exception
                    Debug.WriteLine(ex.Message)
                    bOK = False
                    CommandTransaction.Rollback()
                    Exit For
                End Try
            Else
                Exit For
            End If
        Next
        cmd.Dispose()
        oleCon.Close()
        oleCon.Dispose()
        DoUpdate = bOK
    End Function

    ''' <summary>
    ''' Any exception from executing the SQL is turned into a False result instead of being raised.
    ''' </summary>
    Function DoNoTransUpdate(ByVal dc As DatabaseVersion.DataCommand) As Boolean
        Dim oleCon As New OleDbConnection
        Dim cmd As New OleDbCommand

        DoNoTransUpdate = True

        oleCon.ConnectionString = DBConStr
        oleCon.Open()
        cmd.Connection = oleCon
        cmd.CommandText = dc.SQL

        Try
            cmd.ExecuteNonQuery()
            DoNoTransUpdate = True
        Catch ex As Exception
            DoNoTransUpdate = False
        End Try

        cmd.Dispose()
        oleCon.Close()
        oleCon.Dispose()


    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnOK.Enabled = False
        btnCancel.Enabled = False
        If DoUpdate() Then
            Me.Close()
        Else
            ' DialogResult None keeps the form open after the failure. Cancel, relabelled Close,
            ' becomes the only way to leave.
            Me.DialogResult = Windows.Forms.DialogResult.None
            btnOK.Enabled = False
            btnCancel.Text = "Close"
            btnCancel.Enabled = True
            MessageBox.Show("Database update failed.  Please contact ZENRATOR Support", "Document Pro Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
