Imports System.Data.OleDb
Imports System.IO

Namespace BrateNo
''' <summary>
''' Batch scanning: a stack of pages is scanned into the temp folder (blank pages dropped), the
''' pages are assigned to existing documents by document number, reviewed in the slideshow, and
''' then filed as the last pages of their documents. Each list item's Tag is the page's ScanData.
''' </summary>
Public Class frmBatchScan

    Private Sub frmBatchScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If asTwain.Devices.Count = 0 Then
            tsbScan.Enabled = False
        End If
        UpdateStatus()
    End Sub

    Private Sub frmBatchScan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lvwPages.Items.Count > 0 Then
            If MessageBox.Show("The scanned pages that have not been saved to documents will be lost.  Close anyway?", "Batch Scan", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            For Each itm As ListViewItem In lvwPages.Items
                DeleteFile(CType(itm.Tag, ScanData).TempFilename)
            Next
        End If
    End Sub

#Region "Scanning"

    Private Sub tsbScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbScan.Click
        Dim dev As Atalasoft.Twain.Device = asTwain.Devices.Default
        If dev Is Nothing Then Exit Sub

        If Not dev.CanOpen Then
            MessageBox.Show("The scanning device is in use by another application.", "Scanner in use", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        dev.Open()
        Try
            Dim dlg As New frmBatchScanDialog
            dlg.dev = dev
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                dev.ModalAcquire = True
                dev.HideInterface = True
                dev.DisplayProgressIndicator = False
                Me.Cursor = Cursors.WaitCursor
                dev.Acquire()
            End If
        Finally
            dev.Close()
            Me.Cursor = Cursors.Default
        End Try
        UpdateStatus()
    End Sub

    Private Sub asTwain_ImageAcquired(ByVal sender As Object, ByVal e As Atalasoft.Twain.AcquireEventArgs) Handles asTwain.ImageAcquired
        Dim page As Atalasoft.Imaging.AtalaImage = Atalasoft.Imaging.AtalaImage.FromBitmap(e.Image)

        ' Stored pages are Group 4 TIFF, which holds black and white only.
        If page.PixelFormat <> Atalasoft.Imaging.PixelFormat.Pixel1bppIndexed Then
            page = New Atalasoft.Imaging.ImageProcessing.Document.DynamicThresholdCommand().Apply(page).Image
        End If
        page = RemoveImageBorder(page)

        If IsBlankImage(page) Then
            page.Dispose()
            Exit Sub
        End If

        Dim sd As New ScanData
        sd.GUID = Guid.NewGuid.ToString
        sd.TempFilename = Path.Combine(TempFolder(), sd.GUID & ".tif")

        Dim encoder As New Atalasoft.Imaging.Codec.TiffEncoder
        encoder.Compression = Atalasoft.Imaging.Codec.TiffCompression.Group4Fax
        page.Save(sd.TempFilename, encoder, Nothing)
        page.Dispose()

        AddPage(sd)
    End Sub

    Private Function TempFolder() As String
        Dim root As String = GetOption("resource_path")
        If root = "" Then root = Application.StartupPath
        Dim folder As String = root & "\Images\Temp"
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Private Sub AddPage(ByVal sd As ScanData)
        Dim itm As New ListViewItem
        itm.Tag = sd
        imlThumbs.Images.Add(sd.GUID, MakeThumbnail(sd.TempFilename))
        itm.ImageKey = sd.GUID
        lvwPages.Items.Add(itm)
        RenumberPages()
    End Sub

    ''' <summary>
    ''' Reads the file through a stream, so it is not left locked for the slideshow's edits.
    ''' </summary>
    Private Function MakeThumbnail(ByVal filename As String) As System.Drawing.Bitmap
        Dim size As System.Drawing.Size = imlThumbs.ImageSize
        Dim thumb As New System.Drawing.Bitmap(size.Width, size.Height)

        Using fs As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using src As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Dim scale As Double = Math.Min(size.Width / src.Width, size.Height / src.Height)
                Dim w As Integer = Math.Max(1, CInt(src.Width * scale))
                Dim h As Integer = Math.Max(1, CInt(src.Height * scale))
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(thumb)
                    g.Clear(System.Drawing.Color.White)
                    g.DrawImage(src, (size.Width - w) \ 2, (size.Height - h) \ 2, w, h)
                End Using
            End Using
        End Using

        Return thumb
    End Function

    Private Sub RenumberPages()
        Dim n As Integer = 0
        For Each itm As ListViewItem In lvwPages.Items
            Dim sd As ScanData = CType(itm.Tag, ScanData)
            n += 1
            sd.Page = n
            If sd.DocID > 0 Then
                itm.Text = "Page " & n & " - Doc " & sd.DocNumber
            Else
                itm.Text = "Page " & n
            End If
        Next
    End Sub

    Private Sub UpdateStatus()
        Dim assigned As Integer = 0
        For Each itm As ListViewItem In lvwPages.Items
            If CType(itm.Tag, ScanData).DocID > 0 Then assigned += 1
        Next
        lblStatus.Text = lvwPages.Items.Count & " page(s) scanned, " & assigned & " assigned to documents"
        tsbSave.Enabled = (assigned > 0)
        tsbReview.Enabled = (lvwPages.Items.Count > 0)
    End Sub

#End Region

#Region "Assigning and reviewing"

    Private Sub tsbAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAssign.Click
        If lvwPages.SelectedItems.Count = 0 Then
            MessageBox.Show("Select the pages to assign first.", "Batch Scan", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frm As New frmBatchScanAssignDoc
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            For Each itm As ListViewItem In lvwPages.SelectedItems
                Dim sd As ScanData = CType(itm.Tag, ScanData)
                sd.DocID = frm.iDocID
                sd.DocNumber = frm.txtDocNumber.Text
            Next
            RenumberPages()
            UpdateStatus()
        End If
    End Sub

    Private Sub tsbReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbReview.Click
        Dim files As New Collection
        Dim source As IEnumerable = lvwPages.SelectedItems
        If lvwPages.SelectedItems.Count = 0 Then source = lvwPages.Items

        For Each itm As ListViewItem In source
            files.Add(CType(itm.Tag, ScanData).TempFilename)
        Next
        If files.Count = 0 Then Exit Sub

        Dim frm As New frmSlideshow
        frm.Images = files
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Called by the slideshow when it closes, with the files it rotated or straightened.
    ''' </summary>
    Public Sub UpdateImages(ByVal colChanged As Collection)
        For Each changed As Object In colChanged
            For Each itm As ListViewItem In lvwPages.Items
                Dim sd As ScanData = CType(itm.Tag, ScanData)
                If String.Equals(sd.TempFilename, CStr(changed), StringComparison.OrdinalIgnoreCase) Then
                    imlThumbs.Images.RemoveByKey(sd.GUID)
                    imlThumbs.Images.Add(sd.GUID, MakeThumbnail(sd.TempFilename))
                    itm.ImageKey = sd.GUID
                End If
            Next
        Next
        lvwPages.Refresh()
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        For Each itm As ListViewItem In lvwPages.SelectedItems
            Dim sd As ScanData = CType(itm.Tag, ScanData)
            itm.Remove()
            imlThumbs.Images.RemoveByKey(sd.GUID)
            DeleteFile(sd.TempFilename)
        Next
        RenumberPages()
        UpdateStatus()
    End Sub

    Private Sub lvwPages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwPages.KeyDown
        If e.KeyCode = Keys.Delete Then tsbDelete.PerformClick()
    End Sub

#End Region

#Region "Saving"

    ''' <summary>
    ''' Files each assigned page after the last page of its document, under the department and
    ''' record date folders the document form files pages in, named DocNumber-0001.tif and so on.
    ''' Unassigned pages stay in the batch.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim saved As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each itm As ListViewItem In lvwPages.Items
                Dim sd As ScanData = CType(itm.Tag, ScanData)
                If sd.DocID > 0 Then
                    FilePage(sd)
                    saved += 1
                End If
            Next

            For i As Integer = lvwPages.Items.Count - 1 To 0 Step -1
                Dim sd As ScanData = CType(lvwPages.Items(i).Tag, ScanData)
                If sd.DocID > 0 Then
                    lvwPages.Items.RemoveAt(i)
                    imlThumbs.Images.RemoveByKey(sd.GUID)
                    DeleteFile(sd.TempFilename)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Unable to save the scanned pages: " & ex.Message, "Batch Scan", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        RenumberPages()
        UpdateStatus()
        If saved > 0 Then
            MessageBox.Show(saved & " page(s) saved to their documents.", "Batch Scan", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub FilePage(ByVal sd As ScanData)
        Dim cmd As New OleDbCommand("SELECT Documents.DocNumber, Documents.RecordDateTime, Departments.DeptName FROM Documents LEFT JOIN Departments ON Documents.DepartmentID = Departments.DeptID WHERE Documents.DocID = ?", conMain)
        cmd.Parameters.AddWithValue("@DocID", sd.DocID)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        Dim docNumber As String = sd.DocNumber
        Dim recordDate As Date = Today
        Dim deptName As String = ""
        If dr.Read Then
            docNumber = dr("DocNumber") & ""
            If Not IsDBNull(dr("RecordDateTime")) Then recordDate = CDate(dr("RecordDateTime"))
            deptName = dr("DeptName") & ""
        End If
        dr.Close()
        If deptName = "" Then deptName = "Unknown"

        cmd.CommandText = "SELECT MAX(PageNumber) FROM Images WHERE DocID = ?"
        Dim pageNumber As Integer = CInt(Val(cmd.ExecuteScalar & "")) + 1
        cmd.Dispose()

        Dim root As String = GetOption("resource_path")
        If root = "" Then root = Application.StartupPath
        root = root & "\Images"
        Dim relativePath As String = deptName & "\" & recordDate.Year & "\" & Format(recordDate, "MMM") & "\" & recordDate.Day.ToString.PadLeft(2, "0"c)
        Directory.CreateDirectory(root & "\" & relativePath)

        Dim filename As String = docNumber & "-" & pageNumber.ToString.PadLeft(4, "0"c) & ".tif"
        File.Copy(sd.TempFilename, root & "\" & relativePath & "\" & filename, True)

        Dim ins As New OleDbCommand("INSERT INTO Images (DocID, RelativePath, Filename, PageNumber, ImageTypeID) VALUES (?, ?, ?, ?, ?)", conMain)
        ins.Parameters.AddWithValue("@DocID", sd.DocID)
        ins.Parameters.AddWithValue("@RelativePath", relativePath)
        ins.Parameters.AddWithValue("@Filename", filename)
        ins.Parameters.AddWithValue("@PageNumber", pageNumber)
        ins.Parameters.AddWithValue("@ImageTypeID", 1)
        ins.ExecuteNonQuery()
        ins.Dispose()
    End Sub

    Private Shared Sub DeleteFile(ByVal filename As String)
        Try
            If File.Exists(filename) Then File.Delete(filename)
        Catch ex As IOException
        End Try
    End Sub

#End Region

End Class
End Namespace
