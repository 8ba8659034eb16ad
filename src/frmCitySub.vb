' Edits a two-level tree of cities and their subdivisions loaded from the Cities and Subdivisions
' tables, and holds every change in the tree until OK is pressed. Each node's Tag carries its
' database ID. Nodes added in the form have no Tag, so Val gives 0 and marks them as new. Renames
' are checked for case-insensitive duplicates and confirmed when documents in Legals use the item,
' while deletions of stored items wait in colDelete. SaveCitiesAndSubs then inserts or updates
' every node in tree order, writes new IDs back into Tags, and runs the queued deletes last.
Namespace BrateNo
Public Class frmCitySub
    ''' <summary>
    ''' Removed nodes that already had a database ID, held until SaveCitiesAndSubs issues their
    ''' DELETE statements and clears the collection; nodes never saved are not queued.
    ''' </summary>
    Private colDelete As New Collection
    ''' <summary>
    ''' Numbers default captions such as "New City 1" and "New City 2" for this form instance only;
    ''' it is never written to the database as an ID.
    ''' </summary>
    Private iNewCityID As Integer = 1
    ''' <summary>
    ''' Numbers default subdivision captions the same way, independently of the city counter.
    ''' </summary>
    Private iNewSubdivID As Integer = 1

    Private Sub frmCitySub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCitySubs()
    End Sub
    ''' <summary>
    ''' Cities are loaded first as root nodes keyed "C" plus CityID, so that each subdivision can
    ''' then find its parent by that key. Both readers share one command and connection, so the
    ''' first reader is closed before the second query runs.
    ''' </summary>
    Sub LoadCitySubs()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim rs As OleDb.OleDbDataReader
        Dim NewNode As TreeNode, CityNode As TreeNode

        tvCitySubs.Nodes.Clear()

        sSQL = "SELECT * FROM Cities ORDER BY CityName"
        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = sSQL
        rs = cm.ExecuteReader

        tvCitySubs.BeginUpdate()
        Do Until rs.Read = False
            ' Appending "" turns a null CityName into an empty label rather than failing the
            ' string conversion.
            NewNode = tvCitySubs.Nodes.Add("C" & rs("CityID"), rs("CityName") & "")
            NewNode.ImageKey = "city"
            NewNode.SelectedImageKey = "city"
            NewNode.Tag = rs("CityID")
        Loop
        rs.Close()
        sSQL = "SELECT * FROM Subdivisions ORDER BY SubdivisionName"
        cm.CommandText = sSQL
        rs = cm.ExecuteReader

        Try
            Do Until rs.Read = False
                ' A subdivision with CityID 7 is attached under the root node keyed "C7".
                CityNode = tvCitySubs.Nodes("C" & rs("CityID"))
                NewNode = CityNode.Nodes.Add("S" & rs("SubdivisionID"), rs("SubdivisionName") & "")
                NewNode.ImageKey = "subdiv"
                NewNode.SelectedImageKey = "subdiv"
                NewNode.Tag = rs("SubdivisionID")
            Loop
        Catch ex As Exception
        End Try
        ' Pairs with BeginUpdate so the tree repaints once after all nodes are added.
        tvCitySubs.EndUpdate()

        rs.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub
    ''' <summary>
    ''' The new node has no Tag, so SaveCitiesAndSubs treats it as an insert; selecting it and
    ''' calling BeginEdit lets the user type the real name, which AfterLabelEdit then checks.
    ''' </summary>
    Sub AddCity()
        Dim node As New TreeNode
        node.Text = "New City " & iNewCityID
        node.ImageKey = "city"
        node.SelectedImageKey = "city"
        tvCitySubs.Nodes.Add(node)
        iNewCityID += 1
        tvCitySubs.SelectedNode = node
        node.BeginEdit()
    End Sub
    ''' <summary>
    ''' When a subdivision (level 1) is selected, its parent city receives the new node, so new
    ''' subdivisions always sit at level 1; with nothing selected, nothing is added.
    ''' </summary>
    Sub AddSubdiv()
        Dim node As New TreeNode, nodeCity As TreeNode

        If Not (tvCitySubs.SelectedNode Is Nothing) Then
            nodeCity = tvCitySubs.SelectedNode

            If nodeCity.Level = 1 Then
                nodeCity = nodeCity.Parent
            End If

            node.Text = "New Subdivision " & iNewSubdivID
            node.ImageKey = "subdiv"
            node.SelectedImageKey = "subdiv"
            nodeCity.Nodes.Add(node)
            iNewSubdivID += 1
            tvCitySubs.SelectedNode = node
            node.BeginEdit()
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' DoEvents lets the wait cursor appear before the save blocks the form.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ' On failure the form stays open with its edits; nodes saved before the error already hold
        ' their new IDs in Tag, so a second OK updates them instead of inserting them again.
        Try
            SaveCitiesAndSubs()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Sorry, Document Pro was unable to save your changes to the cities and subdivisions.", "Unable to save changes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogEvent(ex.Message, ex.ToString)
        End Try
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub btnAddCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCity.Click
        AddCity()
    End Sub

    Private Sub btnAddSubdiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSubdiv.Click
        AddSubdiv()
    End Sub

    Private Sub tvCitySubs_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvCitySubs.AfterLabelEdit
        Dim iItemID As Integer, nodeView As TreeNode, MsgRes As MsgBoxResult
        ' A cancelled or unchanged edit passes a Nothing label, which Visual Basic treats as equal
        ' to "", so the edit is cancelled and the old text kept.
        If e.Label = "" Then
            e.CancelEdit = True
        Else
            ' Cities are compared against all root nodes, but subdivisions only against siblings
            ' in the same city, so two cities may each hold an "Elm"; ToUpper makes "Elm" and
            ' "ELM" clash.
            If e.Node.Level = 0 Then
                For Each tmpNode As TreeNode In tvCitySubs.Nodes
                    If Not (tmpNode Is e.Node) Then
                        If e.Label.ToUpper = tmpNode.Text.ToUpper Then
                            MessageBox.Show("A city with that name already exists.", "City Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.CancelEdit = True
                            Exit Sub
                        End If
                    End If
                Next
            Else
                For Each tmpNode As TreeNode In e.Node.Parent.Nodes
                    If Not (tmpNode Is e.Node) Then
                        If e.Label.ToUpper = tmpNode.Text.ToUpper Then
                            MessageBox.Show("A subdivision with that name already exists in this city.", "City Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.CancelEdit = True
                            Exit Sub
                        End If
                    End If
                Next
            End If
            nodeView = e.Node
            ' Only stored nodes (Tag above 0) are looked up in Legals; new nodes are renamed
            ' without asking, and for stored ones the dialog defaults to No, which reverts the
            ' label.
            If Val(nodeView.Tag) > 0 Then
                iItemID = Val(nodeView.Tag)
                If nodeView.Level = 0 Then
                    If CityUsed(iItemID) = True Then
                        MsgRes = MessageBox.Show("This city is referenced by existing documents.  This change will be reflected on all of those documents." & Environment.NewLine & Environment.NewLine & "Would you like to continue with these changes?", "City referenced by existing documents", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                        If MsgRes = MsgBoxResult.No Then
                            e.CancelEdit = True
                        End If
                    End If
                Else
                    If SubdivUsed(iItemID) = True Then
                        MsgRes = MessageBox.Show("This subdivision is referenced by existing documents.  This change will be reflected on all of those documents." & Environment.NewLine & Environment.NewLine & "Would you like to continue with these changes?", "Subdivision referenced by existing documents", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                        If MsgRes = MsgBoxResult.No Then
                            e.CancelEdit = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts Legals rows with this CityID; any count above zero means at least one document
    ''' references the city. An empty scalar becomes "" and Val gives 0, so the result is then
    ''' False.
    ''' </summary>
    Function CityUsed(ByVal CityID As Integer) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim sSQL As String
        CityUsed = False
        sSQL = "SELECT Count(DocID) AS DocCount FROM Legals WHERE CityID = " & CityID
        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = sSQL
        If Val(cm.ExecuteScalar & "") > 0 Then
            CityUsed = True
        End If
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Same check as CityUsed, run against the SubdivisionID column of Legals.
    ''' </summary>
    Function SubdivUsed(ByVal SubdivID As Integer) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim sSQL As String
        SubdivUsed = False
        sSQL = "SELECT Count(DocID) AS DocCount FROM Legals WHERE SubdivisionID = " & SubdivID
        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = sSQL
        If Val(cm.ExecuteScalar & "") > 0 Then
            SubdivUsed = True
        End If
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Function
    ''' <summary>
    ''' Each city is written before its subdivisions because a new subdivision's INSERT needs the
    ''' parent CityID, which for a new city is only known after its own INSERT and read-back.
    ''' Deletes run after all inserts and updates. The connection is released in Finally, and any
    ''' exception propagates to btnOK_Click.
    ''' </summary>
    Sub SaveCitiesAndSubs()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim sSQL As String, sTempName As String, SubSQL(4) As String
        Dim iCityID As Integer, iSubdivID As Integer
        Dim nodeCity As TreeNode, nodeSubdiv As TreeNode, nodeDel As TreeNode

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        Try

        For Each nodeCity In tvCitySubs.Nodes
            ' An empty Tag gives 0 here, which selects the INSERT branch.
            iCityID = Val(nodeCity.Tag)
            sTempName = nodeCity.Text

            If iCityID = 0 Then
                sSQL = "INSERT INTO Cities ([CityName]) VALUES ('" & SQLSafe(sTempName, False) & "')"
                cm.CommandText = sSQL
                cm.ExecuteNonQuery()
                ' The new ID is read back by name, so this depends on the case-insensitive
                ' uniqueness enforced in AfterLabelEdit; two cities with the same name, such as one
                ' queued for deletion, return the highest ID, which is the row just inserted.
                sSQL = "SELECT MAX(CityID) FROM Cities WHERE CityName = '" & SQLSafe(sTempName, False) & "'"
                cm.CommandText = sSQL
                iCityID = Val(cm.ExecuteScalar & "")
                nodeCity.Tag = iCityID
            Else
                ' Every stored city is updated on each save, whether or not it was renamed.
                sSQL = "UPDATE Cities SET [CityName] = '" & SQLSafe(sTempName, False) & "' WHERE CityID = " & iCityID
                cm.CommandText = sSQL
                cm.ExecuteNonQuery()
            End If
            For Each nodeSubdiv In nodeCity.Nodes
                iSubdivID = Val(nodeSubdiv.Tag)
                sTempName = nodeSubdiv.Text
                If iSubdivID = 0 Then
                    ' The pieces are joined with no separator; for iCityID 7 and a name SQLSafe
                    ' returns as Elm, the text reads INSERT INTO Subdivisions ([CityID],
                    ' [SubdivisionName]) VALUES (7, 'Elm').
                    SubSQL(0) = "INSERT INTO Subdivisions ([CityID], [SubdivisionName]) VALUES ("
                    SubSQL(1) = iCityID
                    SubSQL(2) = ", '"
                    SubSQL(3) = SQLSafe(sTempName, False)
                    SubSQL(4) = "')"
                    sSQL = Join(SubSQL, "")
                    cm.CommandText = sSQL
                    cm.ExecuteNonQuery()
                    ' The read-back filters on both CityID and name because subdivision names are
                    ' unique only within a city; MAX picks the row just inserted.
                    SubSQL(0) = "SELECT MAX(SubdivisionID) FROM Subdivisions WHERE CityID = "
                    SubSQL(1) = iCityID
                    SubSQL(2) = " AND SubdivisionName ='"
                    SubSQL(3) = SQLSafe(sTempName, False)
                    SubSQL(4) = "'"
                    sSQL = Join(SubSQL, "")
                    cm.CommandText = sSQL
                    iSubdivID = Val(cm.ExecuteScalar & "")
                    nodeSubdiv.Tag = iSubdivID
                Else
                    sSQL = "UPDATE Subdivisions SET [SubdivisionName] = '" & SQLSafe(sTempName, False) & "' WHERE SubdivisionID = " & iSubdivID
                    cm.CommandText = sSQL
                    cm.ExecuteNonQuery()
                End If
            Next
        Next
        ' The ImageKey set when the node was created or loaded decides which table the queued node
        ' is deleted from.
        For Each nodeDel In colDelete
            If nodeDel.ImageKey.ToString = "city" Then
                sSQL = "DELETE FROM Cities WHERE CityID = " & Val(nodeDel.Tag)
                cm.CommandText = sSQL
                cm.ExecuteNonQuery()
            ElseIf nodeDel.ImageKey = "subdiv" Then
                sSQL = "DELETE FROM Subdivisions WHERE SubdivisionID = " & Val(nodeDel.Tag)
                cm.CommandText = sSQL
                cm.ExecuteNonQuery()
            End If
        Next
        ' Reached only after every delete has succeeded, so if an exception occurs the queue is
        ' kept for the next attempt.
        colDelete.Clear()
        Finally
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteItem()
    End Sub
    ''' <summary>
    ''' A city referenced by documents, or one still holding subdivisions, is refused, so no
    ''' subdivision is left without its city. Unsaved nodes are removed from the tree without being
    ''' queued.
    ''' </summary>
    Sub DeleteItem()
        Dim iItemID As Integer, nodeView As TreeNode
        If Not (tvCitySubs.SelectedNode Is Nothing) Then
            nodeView = tvCitySubs.SelectedNode
            iItemID = Val(nodeView.Tag)
            If nodeView.Level = 0 Then
                If iItemID > 0 And CityUsed(iItemID) = True Then
                    MessageBox.Show("This city is referenced by existing documents and cannot be deleted.", "Cannot Delete City", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf nodeView.Nodes.Count > 0 Then
                    MessageBox.Show("This city contains subdivisions.  Please remove them before deleting this city.", "Cannot Delete City", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If iItemID > 0 Then
                        colDelete.Add(nodeView)
                    End If
                    nodeView.Remove()
                End If
            Else
                If iItemID > 0 And SubdivUsed(iItemID) = True Then
                    MessageBox.Show("This subdivision is referenced by existing documents and cannot be deleted.", "Cannot Delete Subdivision", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If iItemID > 0 Then
                        colDelete.Add(nodeView)
                    End If
                    nodeView.Remove()
                End If
            End If
        End If
        ' Returns focus to the tree after the button click so the selection stays visible.
        tvCitySubs.Focus()
    End Sub
    ''' <summary>
    ''' Resolves the selected node to its city (the parent when a subdivision is selected) and
    ''' returns that city's SubdivisionIDs as stored in the database. Unsaved subdivisions in the
    ''' tree are not included. With nothing selected, iCityID stays 0.
    ''' </summary>
    Function GetMergeList() As Collection
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim colReturn As New Collection
        Dim rs As OleDb.OleDbDataReader
        Dim sSQL As String, iCityID As Integer
        Dim nodeTemp As TreeNode

        If Not (tvCitySubs.SelectedNode Is Nothing) Then
            nodeTemp = tvCitySubs.SelectedNode
            If nodeTemp.Level = 1 Then
                nodeTemp = nodeTemp.Parent
            End If
            ' A city without a Tag converts to 0 here.
            iCityID = nodeTemp.Tag
        End If
        sSQL = "SELECT * FROM Subdivisions WHERE CityID = " & iCityID
        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = SQLSafe(sSQL, False)
        rs = cm.ExecuteReader
        Do While rs.Read
            colReturn.Add(rs("SubdivisionID"))
        Loop
        rs.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
        Return colReturn
    End Function
    ''' <summary>
    ''' Uses the same city resolution as GetMergeList, without a query; the result is 0 when nothing
    ''' is selected or the selected city is unsaved.
    ''' </summary>
    Function GetMergeCity() As Integer
        Dim nodeTemp As TreeNode, iCityID As Integer
        If Not (tvCitySubs.SelectedNode Is Nothing) Then
            nodeTemp = tvCitySubs.SelectedNode
            If nodeTemp.Level = 1 Then
                nodeTemp = nodeTemp.Parent
            End If
            iCityID = nodeTemp.Tag
        End If
        Return iCityID
    End Function

    ''' <summary>
    ''' Hands the selected city's ID to the merge dialog through its bCitySubs and iCitySubs fields
    ''' before showing it modally.
    ''' </summary>
    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim iCity As Integer = GetMergeCity()
        Dim mergeUtil As New frmMergeSubdivisions
        mergeUtil.bCitySubs = True
        mergeUtil.iCitySubs = iCity
        ' LoadCitySubs rebuilds the tree from the database, so unsaved additions, renames and
        ' deletions are lost; colDelete is cleared to match the rebuilt tree.
        If mergeUtil.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            colDelete.Clear()
            LoadCitySubs()
        End If
    End Sub
End Class
End Namespace
