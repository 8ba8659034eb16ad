' Lists documents kept in subfolders of the "DeletedDocs" resource folder and restores the checked
' ones through the importer. LoadDeletedDocs reads each folder's XML files into the list view,
' storing the folder path in each item's Tag and graying items whose number GetDocIDFromDocNumber
' resolves to a nonzero ID. On restore, DoRestore passes each checked Tag to RestoreDocument,
' which imports the folder, then calls ReassignEventLogEntries, then deletes the folder. The
' folder must still exist when ReassignEventLogEntries runs, because it reads the XML again.
Imports System.IO

Namespace BrateNo
Public Class frmRestoreDeletedDocs

    Private Sub frmRestoreDeletedDocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDeletedDocs()
    End Sub

    Sub LoadDeletedDocs()
        Dim ctx As New ServerDataDC
        Dim resourceFolder As String = GetOption("resource_path") & "\DeletedDocs\"
        Dim folderPath As String
        Dim file As System.IO.FileInfo
        Dim instDate As Date
        Dim docNumber As String = String.Empty
        Dim instType As String = String.Empty
        Dim dept As String = String.Empty
        Dim deptID As Integer
        Dim fPath As String = ""
        Dim folderTemp As String
        Dim folderArray As String()
        Dim tempDate As String
        Dim lvItem As ListViewItem

        ' Creating the folder when it is missing lets the scan below run on an empty directory
        ' instead of throwing.
        If Not System.IO.Directory.Exists(resourceFolder) Then System.IO.Directory.CreateDirectory(resourceFolder)

        Dim theFolders = From d In System.IO.Directory.GetDirectories(resourceFolder)

        ' Each subfolder is one deleted document, and each XML file in it adds one list row.
        For Each folderTemp In theFolders
            Dim FileName() As String = IO.Directory.GetFiles(folderTemp, "*.xml")
            For Each fPath In FileName
                file = New FileInfo(fPath)
                docNumber = file.Name.Replace(".xml", "")
                ' The folder's own name: under Mono the listed path has a "/" after the folder asked for.
                folderPath = Path.GetFileName(folderTemp)
                folderArray = folderPath.Split(New Char() {" "c})
                instDate = Nothing
                ' Folder names need at least four space-separated parts, the second being a
                ' six-digit time; otherwise instDate stays Nothing and the row shows
                ' Date.MinValue.
                If folderArray.Count >= 4 AndAlso folderArray(1).Length = 6 Then
                    ' For example "143005" becomes "1430:05" and then "14:30:05", so Date.Parse
                    ' sees the date part followed by a colon-separated time.
                    tempDate = folderArray(0) & " " & folderArray(1).Insert(4, ":").Insert(2, ":")
                    instDate = Date.Parse(tempDate)
                End If
                Dim instXML As XElement = XElement.Load(fPath)
                instType = instXML.Attribute("Type")
                dept = instXML.Attribute("Department")

                lvItem = lvwDeletedDocs.Items.Add(docNumber)
                lvItem.SubItems.Add(instType)
                lvItem.SubItems.Add(dept)
                lvItem.SubItems.Add(instDate.ToString)
                ' RestoreDocument later receives this full folder path as its source for both data
                ' and images.
                lvItem.Tag = folderTemp

                Dim theDept = From d In ctx.Departments Where d.DeptName = dept
                ' A department name not found in Departments gives deptID 0, which is then passed
                ' on to the lookup.
                If theDept.Any Then deptID = theDept.First.DeptID Else deptID = 0

                ' Gray marks items that ItemChecked refuses to check.
                If GetDocIDFromDocNumber(docNumber, deptID) <> 0 Then lvItem.ForeColor = Color.Gray

            Next
        Next

    End Sub

    Function RestoreDocument(ByVal folder As String) As Boolean
        Dim importer As New Import.Importer
        Dim result As Boolean = False
        Dim ex As Exception

        ' Any exception from the import, the log update or the delete is caught and reported only
        ' as False, so DoRestore shows its generic error.
        Try
            With importer
                .ConnectionString = DBConStr
                ' Left empty, each document goes back to the department named in its file, the one
                ' the list shows.
                .DepartmentName = ""
                .ImportImages = True
                .SourceDataPath = folder
                .SourceImagePath = folder
                .UserID = CurrentUser.UserID
            End With
            importer.Import()

            ReassignEventLogEntries(folder)
            ' Deleting comes last, so a failed import or log update leaves the folder in place to
            ' be tried again.
            IO.Directory.Delete(folder, True)
            result = True
        Catch ex
            result = False
        End Try

        Return result
    End Function

    Sub ReassignEventLogEntries(ByVal folder As String)
        Dim docNumber As String
        Dim docID As Integer
        Dim dept As String = ""
        Dim year As Integer

        Dim ctx As New ServerDataDC
        Dim resourceFolder As String = GetOption("resource_path") & "\DeletedDocs\"
        Dim f As New System.IO.DirectoryInfo(folder)
        Dim fi As FileInfo

        ' Stripping the resource prefix leaves the folder's own name, split the same way as in
        ' LoadDeletedDocs.
        Dim folderPath As String = folder.Replace(resourceFolder, "")
        Dim folderArray As String() = folderPath.Split(New Char() {" "c})
        ' A name with other than exactly four parts leaves year at 0.
        If folderArray.Count = 4 Then year = folderArray(3)

        ' Only the first XML file's name is used as the document number, and its department.
        For Each fi In f.GetFiles("*.xml")
            docNumber = fi.Name.Replace(".xml", "")
            dept = XElement.Load(fi.FullName).Attribute("Department")
            Exit For
        Next

        ' Uses the department named in the file, as the importer does, so it finds the newly imported row.
        Dim theDoc = From d In ctx.Documents Where d.DocNumber = docNumber And d.Department.DeptName = dept
        ' When no document matches, nothing is changed and no exception is raised.
        If theDoc.Any Then
            docID = theDoc.First.DocID

            Dim theLogs = From log In ctx.EventLogs Where log.ItemID = year And log.ItemType = EventLogItemType.Document

            For Each log As EventLog In theLogs
                log.ItemID = docID
            Next
            ' All updated log rows are written in one SubmitChanges call.
            ctx.SubmitChanges()
        End If
    End Sub

    Sub DoRestore()
        ' The count is taken before restoring, so the summary compares successes with the number
        ' originally checked.
        Dim checkedCount As Integer = lvwDeletedDocs.CheckedItems.Count
        Dim iCount As Integer = 0

        btnRestore.Enabled = False
        btnCancel.Enabled = False
        lvwDeletedDocs.Enabled = False
        Cursor = Cursors.WaitCursor

        For Each item As ListViewItem In lvwDeletedDocs.CheckedItems
            If RestoreDocument(item.Tag) Then
                iCount += 1
            Else
                MessageBox.Show("Error restoring document.  Please try again", "Restore Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next
        ' A failed item shows its own error box and is then skipped, so "Restored 2 of 3" means
        ' one failure.
        MessageBox.Show("Restored " & iCount & " of " & checkedCount & " documents", "Restore Documents", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Cursor = Cursors.Default
        ' The restore button and list stay disabled afterwards, so the form can only be closed.
        btnCancel.Text = "Close"
        btnCancel.Enabled = True
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        DoRestore()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lvwDeletedDocs_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwDeletedDocs.ItemChecked
        ' Unchecking a gray item at once raises ItemChecked again with Checked False, which just
        ' updates the button.
        If e.Item.ForeColor = Color.Gray Then e.Item.Checked = False
        If e.Item.Checked Then
            For Each lvItem As ListViewItem In lvwDeletedDocs.CheckedItems
                ' Only one row per document number and department can be checked, so the newest
                ' check clears any earlier duplicate.
                If lvItem.Index <> e.Item.Index And _
                            lvItem.Text = e.Item.Text And _
                            lvItem.SubItems(2).Text = e.Item.SubItems(2).Text Then
                    lvItem.Checked = False
                End If
            Next
        End If

        ' Restore is enabled only while at least one item is checked.
        If lvwDeletedDocs.CheckedItems.Count > 0 Then
            btnRestore.Enabled = True
        Else
            btnRestore.Enabled = False
        End If
    End Sub
End Class
End Namespace
