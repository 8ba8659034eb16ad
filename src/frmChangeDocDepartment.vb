' Moves a document's page images and records from its current department to the one picked in the
' combo box. On load, the combo box is filled with every department except the document's current
' one. OK closes the document and checks each image file with CanWrite before anything is moved.
' UpdateDept then copies each image into the folder for the new department, updates the database
' rows and deletes the old files, and the document is reopened whatever the result.
Namespace BrateNo
Public Class frmChangeDocDepartment
    Private _DocID As Integer

    Public Sub New(ByVal docID As Integer)
        InitializeComponent()
        Me._DocID = docID
    End Sub

    Private Sub frmChangeDocDepartment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDepts()
    End Sub

    Function UpdateDept() As Boolean
        Try
            Dim resourcePath As String = GetOption("resource_path") & "\Images\"
            Dim departmentID As Integer = GetSelectedDeptID()

            Dim db As New ServerDataDC

            Dim images = From i In db.Images _
                         Where i.DocID = _DocID _
                         Order By i.PageNumber

            Dim replacedFiles As New List(Of String)
            For Each image In images
                Dim filename As String = resourcePath & image.RelativePath & "\" & image.Filename

                ' Replace swaps every occurrence of the current department name in the path; e.g.
                ' "Sales\2020" with current "Sales" and new "Admin" gives "Admin\2020". If the
                ' name isn't in the path, nothing changes and the check below skips the file.
                Dim newRelativePath As String = image.RelativePath.Replace(txtCurrentDept.Text, cboNewDept.Text)

                Dim newFilename As String = resourcePath & newRelativePath & "\" & image.Filename

                Debug.WriteLine(filename & " will be moved to " & newFilename)

                If newFilename <> filename Then
                    Dim di As IO.DirectoryInfo = New IO.FileInfo(newFilename).Directory
                    If Not IO.Directory.Exists(di.FullName) Then
                        IO.Directory.CreateDirectory(di.FullName)
                    End If

                    'Copy over any duplicate filename (i.e.: when having the same documents in both departments)
                    IO.File.Copy(filename, newFilename, True)

                    ' The new path is held in the tracked entity only and is written to the
                    ' database by SubmitChanges below.
                    image.RelativePath = newRelativePath
                    'Original image is deleted once the changes are saved
                    replacedFiles.Add(filename)
                End If

            Next

            Dim docs = From d In db.Documents _
                       Where d.DocID = _DocID

            If docs.Any Then
                ' departmentID is -1 when no department's name matches the combo box text.
                docs.First.DepartmentID = departmentID
            End If

            'Update related receipt items if possible
            Dim ri = From r In db.ReceiptItems _
                     Where r.DocID = _DocID

            ' Every matching receipt item gets the new department.
            For Each receiptItem In ri
                receiptItem.DepartmentID = departmentID
            Next

            ' One submit writes the image paths, the document's department and the receipt items
            ' together. The old files are deleted only after it returns, so an exception here
            ' leaves both the old and new copies on disk.
            db.SubmitChanges()

            For Each oldFile In replacedFiles
                IO.File.Delete(oldFile)
            Next

            LogEvent("Department Changed", "Department was changed from " & txtCurrentDept.Text & " to " & cboNewDept.Text & ".", EventLogItemType.Document, _DocID)
            Return True
        Catch ex As Exception
            ' Any exception goes to the caller, so UpdateDept returns only True.
            Throw ex
        End Try
    End Function

    Private Sub LoadDepts()
        Dim db As New ServerDataDC
        ' If no document matches, doc is Nothing, every department is added to the combo box and
        ' the current-department text box is left unchanged.
        Dim doc = (From d In db.Documents Where d.DocID = _DocID).FirstOrDefault

        For Each dept In From d In db.Departments Order By d.DeptName
            If doc IsNot Nothing AndAlso dept.DeptID = doc.DepartmentID Then
                txtCurrentDept.Text = dept.DeptName
            Else
                cboNewDept.Items.Add(dept.DeptName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks up a department by its displayed name and returns the first match's ID.
    ''' </summary>
    Private Function GetSelectedDeptID() As Integer
        Dim db As New ServerDataDC
        Dim dept = From d In db.Departments _
                   Where d.DeptName = cboNewDept.Text

        If dept.Any Then
            Return dept.First.DeptID
        Else
            Return -1
        End If
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim saveDisplayMode As DocOpenSource = DocOpenSource.Grid
        ' The document is closed before its files are moved and is reopened at the end whether the
        ' change succeeded or not.
        CloseDocument(_DocID)

        If CanMoveImages() Then
            If UpdateDept() Then
                Me.Close()
            Else
                MessageBox.Show("Unable to change department.", "Error changing department", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Unable to move images to new department folder.", "Change Department", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        OpenDocument(_DocID, saveDisplayMode)
    End Sub

    Function CanMoveImages() As Boolean
        Dim canMove As Boolean = True
        Dim resourcePath As String = GetOption("resource_path") & "\Images\"
        Dim db As New ServerDataDC
        Dim images = From i In db.Images _
                     Where i.DocID = _DocID _
                     Order By i.PageNumber

        ' The loop stops at the first image that CanWrite rejects, so one unwritable file blocks
        ' the whole move.
        For Each image In images
            Dim filename As String = resourcePath & image.RelativePath & "\" & image.Filename
            If Not CanWrite(filename) Then
                canMove = False
                Exit For
            End If
        Next

        Return canMove
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cboNewDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewDept.SelectedIndexChanged
        ' OK is enabled once a department is selected; nothing here disables it again.
        If cboNewDept.SelectedIndex >= 0 Then
            btnOK.Enabled = True
        End If
    End Sub
End Class
End Namespace
