' Handles page editing in the document viewer and entry of assessor numbers. Pages are rows in
' dtImages with a 1-based Page column, shown as thumbnails in tvThumbs at index Page - 1. Moving,
' deleting and saving pages update the table and the thumbnails together, and a deleted row stays
' in the table with Status "deleted" and an empty Page. Image commands change the viewer's image,
' record an undo step and pass the page to SaveTempImage, which points the row at a TIFF copy in a
' Temp folder and rebuilds its thumbnail. Assessor numbers are split into a prefix and a trailing
' run of digits, expanded over a range and added to lvwAssessors without duplicates.
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging.ImageProcessing
Imports Atalasoft.Imaging.ImageProcessing.Document
Imports Atalasoft.Annotate
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace BrateNo
    Partial Public Class frmDocument
        Inherits System.Windows.Forms.Form

        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
        ' CONTEXT MENU-TAGGED
        ' The following code represents what happens when a user right clicks on a thumbnail
        ' Includes inserting before/after a given image, replacing, and setting an image type
        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
        Private Sub cmThumbs_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmThumbs.Opening
            ' Set the enabled property of all the context menu items based on the selection and the user's rights
            If tvThumbs.SelectedItems.Count = 1 And IsUnlocked = True Then
                ' All five actions need exactly one thumbnail selected and an unlocked document.
                ' The rights checks below run afterwards, so they can only switch Delete and
                ' Replace off again, never back on.
                tbbThumbInsertBefore.Enabled = True
                tbbThumbInsertAfter.Enabled = True
                tbbThumbReplace.Enabled = True
                tbbThumbDelete.Enabled = True
                tbbThumbSetType.Enabled = True
            Else
                tbbThumbInsertBefore.Enabled = False
                tbbThumbInsertAfter.Enabled = False
                tbbThumbReplace.Enabled = False
                tbbThumbDelete.Enabled = False
                tbbThumbSetType.Enabled = False
            End If

            ' When txtDateValidated holds any text, deleting also needs the separate
            ' validated-images right. VB's Or and And evaluate every operand, so HasRights is
            ' called for both rights whatever the date box holds.
            If (CurrentUser.HasRights("doc_delete_images") = False) Or (txtDateValidated.Text <> "" And CurrentUser.HasRights("doc_delete_val_images") = False) Then
                tbbThumbDelete.Enabled = False
            End If

            ' Replace follows the same rule, using the replace rights.
            If (CurrentUser.HasRights("doc_replace_images") = False) Or (txtDateValidated.Text <> "" And CurrentUser.HasRights("doc_replace_val_images") = False) Then
                tbbThumbReplace.Enabled = False
            End If
        End Sub

        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
#Region "Move Image"
        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
        Private Sub btnMoveImageUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveImageUp.Click
            MoveImageUp()
        End Sub
        Private Sub btnMoveImageDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveImageDown.Click
            MoveImageDown()
        End Sub
        ''' <summary>
        ''' Swaps the selected page with the one above by renumbering the upper row, replacing the
        ''' selected row with a copy, and rebuilding the two thumbnails. For example, with page 3
        ''' selected iSource is 3: the old page 2 becomes page 3, a copy of page 3 is numbered 2,
        ''' and the selection ends on index 1.
        ''' </summary>
        Public Sub MoveImageUp()
            If tvThumbs.SelectedItems.Count = 1 Then
                ' Set necessary params
                Dim iSource As Integer = tvThumbs.SelectedIndices(0) + 1
                ' Make sure it's not the very first
                If iSource > 1 Then
                    ' Make a new datarow & copy the values to it
                    Dim drUp As DataRow
                    Dim drDown As DataRow
                    Dim drClone As DataRow
                    For Each r As DataRow In dtImages.Rows
                        ' Rows with an empty or zero Page, such as those DeleteImage has marked
                        ' deleted, are skipped so they are never taken for a real page.
                        If Val(r("Page")) > 0 Then
                            ' Make sure we grab the right images
                            If Val(r("Page")) = iSource - 1 Then
                                drUp = r
                            ElseIf Val(r("Page")) = iSource Then
                                drDown = r
                            End If
                        End If
                    Next
                    ' Only the listed columns are carried into the copy. A column added to
                    ' dtImages must also be copied here and in MoveImageDown, or the moved page
                    ' will lack it.
                    drUp("Page") = iSource
                    drUp("Status") = "changed"
                    drClone = dtImages.NewRow
                    drClone("Path") = drDown("Path")
                    drClone("Filename") = drDown("Filename")
                    drClone("Page") = iSource - 1
                    drClone("Status") = "changed"
                    drClone("New") = drDown("New")
                    drClone("ImageTypeID") = drDown("ImageTypeID")
                    drClone("OldFilename") = drDown("OldFilename")
                    drClone("OldPath") = drDown("OldPath")
                    ' Now make all the changes to the thumbview
                    tvThumbs.SuspendLayout()
                    ' The order of these steps matters. The selected item is relabelled first,
                    ' then the item above is removed so the selected item slides into its slot,
                    ' and the upper image is re-inserted one place lower. For page 3 that means
                    ' relabel index 2, remove index 1, then insert at index 2.
                    tvThumbs.Items(iSource - 1).Text = "Page " & iSource - 1
                    tvThumbs.Items.Remove(tvThumbs.Items(iSource - 2))
                    tvThumbs.Items.Insert(iSource - 1, drUp("Path") & "\" & drUp("Filename"), 0, "Page " & iSource)
                    tvThumbs.Items(iSource - 2).Tag = drDown("Path") & "\" & drDown("Filename")
                    tvThumbs.Items(iSource - 1).Tag = drUp("Path") & "\" & drUp("Filename")
                    ' Remove the row from the datatable, and insert the clone 1 above
                    drDown.Delete()
                    dtImages.Rows.InsertAt(drClone, iSource - 2)
                    tvThumbs.SelectedItems.Clear()
                    tvThumbs.Items(iSource - 2).Selected = True
                    tvThumbs.EnsureVisible(iSource - 2)
                    tvThumbs.ResumeLayout()
                    ' Update the current image
                    iCurrentImage = iCurrentImage - 1
                    UpdateCurrentImage()
                End If
            End If
        End Sub
        ''' <summary>
        ''' Mirrors MoveImageUp for the page below: the next row takes the selected page number, and
        ''' a copy of the selected row takes the next one. For example, with page 2 of 4 selected
        ''' iSource is 2: the old page 3 becomes 2, the copy becomes 3, and the selection ends on
        ''' index 2. The last page can't move down because iSource must be below the item count.
        ''' </summary>
        Public Sub MoveImageDown()
            If tvThumbs.SelectedItems.Count = 1 Then
                ' Set necessary params
                Dim iSource As Integer = tvThumbs.SelectedIndices(0) + 1
                ' Make sure it's not the very last
                If iSource < tvThumbs.Items.Count Then
                    ' Make a new datarow & copy the values to it
                    Dim drUp As DataRow
                    Dim drDown As DataRow
                    Dim drClone As DataRow
                    For Each r As DataRow In dtImages.Rows
                        If Val(r("Page")) > 0 Then
                            ' Make sure we grab the right images
                            If Val(r("Page")) = iSource + 1 Then
                                drDown = r
                            ElseIf Val(r("Page")) = iSource Then
                                drUp = r
                            End If
                        End If
                    Next
                    drDown("Page") = iSource
                    drDown("Status") = "changed"
                    drClone = dtImages.NewRow
                    drClone("Path") = drUp("Path")
                    drClone("Filename") = drUp("Filename")
                    drClone("Page") = iSource + 1
                    drClone("Status") = "changed"
                    drClone("New") = drUp("New")
                    drClone("ImageTypeID") = drUp("ImageTypeID")
                    drClone("OldFilename") = drUp("OldFilename")
                    drClone("OldPath") = drUp("OldPath")
                    ' Now make all the changes to the listbox
                    tvThumbs.Items(iSource).Text = "Page " & iSource
                    tvThumbs.Items.Remove(tvThumbs.Items(iSource - 1))
                    tvThumbs.Items.Insert(iSource, drUp("Path") & "\" & drUp("Filename"), 0, "Page " & iSource + 1)
                    tvThumbs.Items(iSource).Tag = drUp("Path") & "\" & drUp("Filename")
                    tvThumbs.Items(iSource - 1).Tag = drDown("Path") & "\" & drDown("Filename")
                    ' Remove the row from the datatable, and insert the clone 1 below
                    drUp.Delete()
                    ' The copy goes to Rows position iSource, the 0-based slot for page iSource +
                    ' 1.
                    dtImages.Rows.InsertAt(drClone, iSource)
                    tvThumbs.SelectedItems.Clear()
                    tvThumbs.Items(iSource).Selected = True
                    tvThumbs.EnsureVisible(iSource)
                    ' Update the current image
                    iCurrentImage = iCurrentImage + 1
                    UpdateCurrentImage()
                End If
            End If
        End Sub
        Public Sub MoveImage(ByVal src As Integer, ByVal dest As Integer)

        End Sub
#End Region

        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
#Region "Image Commands"
        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
        Public Sub UpdateThumb(ByVal Page As Integer, ByVal Filename As String)
            ' Refreshes thumbnail Page - 1 from the given file, not from the row's own path; the
            ' row scan only confirms that a row holds that page. Concatenating an empty string
            ' turns a DBNull Page into an empty string, which Val reads as 0. The Using block
            ' disposes the bitmap after the update call.
            For Each r As DataRow In dtImages.Rows
                If Val(r("Page") & "") = Page Then
                    Using bmp As New Bitmap(Filename)
                        tvThumbs.Items.Update(tvThumbs.Items(Page - 1), AtalaImage.FromBitmap(bmp))
                    End Using
                End If
            Next
        End Sub
        ''' <summary>
        ''' Rotates the whole document in the viewer by a right angle. With no image it leaves
        ''' before any undo step is recorded; otherwise the undo step is recorded ahead of the
        ''' change. An angle other than 90, 180 or 270 rotates nothing but still leaves that undo
        ''' entry. The temp copy is written only while the document is unlocked.
        ''' </summary>
        Public Sub RotateImage(ByVal Angle As Integer)
            If imgMain.Image Is Nothing Then
                Debug.WriteLine("Got nothing, exiting...")
                Exit Sub
            Else
                imgMain.Undos.Add("Rotate Image")
            End If
            Select Case Angle
                Case 90
                    imgMain.RotateDocument(DocumentRotation.Clockwise)
                Case 180
                    imgMain.RotateDocument(DocumentRotation.UpsideDown)
                Case 270
                    imgMain.RotateDocument(DocumentRotation.CounterClockwise)
            End Select
            If IsUnlocked Then
                SaveTempImage(iCurrentImage)
            End If
        End Sub

        ''' <summary>
        ''' The bit-depth check comes before the undo entry. A colour or greyscale image is refused
        ''' with a message and leaves no undo step; only images with a ColorDepth of 1 get through.
        ''' </summary>
        Public Sub AutoDeskewImage()
            ' We need to add this to the undo buffer, then save it as a new image in temp...
            Dim AutoDeskewComm As New AutoDeskewCommand
            If imgMain.Image.ColorDepth > 1 Then
                MessageBox.Show("Auto Deskew can only be used on black and white images.", "Auto Deskew Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            imgMain.Undos.Add("Auto-deskew Image")
            ' After the command runs, SaveTempImage writes the viewer's image out for page
            ' iCurrentImage and rebuilds its thumbnail.
            imgMain.ApplyCommand(AutoDeskewComm)
            SaveTempImage(iCurrentImage)
        End Sub

        ''' <summary>
        ''' Follows the same flow as AutoDeskewImage: refuse images deeper than 1 bit, record an
        ''' undo step, apply the command, then save to the temp copy.
        ''' </summary>
        Public Sub DespeckleImage()
            ' We need to add this to the undo buffer, then save it as a new image in temp...
            Dim DespeckleComm As New DocumentDespeckleCommand
            If imgMain.Image.ColorDepth > 1 Then
                MessageBox.Show("Despeckle command can only be used on black and white images.", "Despeckle Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            imgMain.Undos.Add("Despeckle Image")
            imgMain.ApplyCommand(DespeckleComm)
            SaveTempImage(iCurrentImage)
        End Sub

        Public Sub RemoveImageBorders()
            ' We need to add this to the undo buffer, then save it as a new image in temp...
            Dim BordersComm As New BorderRemovalCommand
            ' AllEdges makes the command work on every side of the page rather than on a chosen
            ' subset.
            BordersComm.Edges = BorderRemovalEdges.AllEdges
            If imgMain.Image.ColorDepth > 1 Then
                MessageBox.Show("Remove Page Borders command can only be used on black and white images.", "Remove Page Borders", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            imgMain.Undos.Add("Remove Page Borders")
            imgMain.ApplyCommand(BordersComm)
            SaveTempImage(iCurrentImage)
        End Sub

        ''' <summary>
        ''' Writes one page to an RLE-compressed TIFF in the Images\Temp folder under the resource
        ''' path and points that page's row at it. The resource_path option falls back to the
        ''' program's startup folder when empty. On the first save, the row's Path and Filename are
        ''' kept in OldPath and OldFilename and the row gets a new GUID-named file; later saves find
        ''' OldFilename set and overwrite that same temp file. With UseCurrent the viewer's image is
        ''' written and the thumbnail rebuilt; otherwise the image is reloaded from the row's
        ''' current file and disposed after.
        ''' </summary>
        Public Sub SaveTempImage(ByVal Page As Integer, Optional ByVal UseCurrent As Boolean = True)
            Dim Tiff As New TiffEncoder
            ' Get the resource path first
            Dim resPath As String = GetOption("resource_path")
            If resPath = "" Then resPath = Application.StartupPath()
            resPath = resPath & "\Images"
            ' Check to see if a temp directory exists
            If IO.Directory.Exists(resPath & "\Temp") = False Then
                IO.Directory.CreateDirectory(resPath & "\Temp")
            End If
            ' Loop through the rows till we find the page
            For Each r As DataRow In dtImages.Rows
                If Val(r("Page") & "") = Page Then
                    Dim strTempFile As String
                    Dim strTempPath As String
                    Dim oldPath As String
                    ' Check to see if the file is new
                    If r("OldFilename") & "" = "" Then
                        Dim tempGuid As Guid = System.Guid.NewGuid
                        strTempFile = tempGuid.ToString & ".tif"
                        strTempPath = resPath & "\Temp\" & strTempFile
                        oldPath = r("Path") & "\" & r("Filename")
                        r("OldFilename") = r("Filename")
                        r("OldPath") = r("Path")
                        ' Change the info to the temp directory
                        r("Filename") = strTempFile
                        r("Path") = resPath & "\Temp"
                    Else
                        ' Here the row already names its temp file, so oldPath and strTempPath are
                        ' the same file and the write replaces it.
                        strTempFile = r("Filename")
                        strTempPath = r("Path") & "\" & strTempFile
                        oldPath = r("Path") & "\" & r("Filename")
                    End If
                    ' Save the image out to the temp directory...
                    Dim NewImage As AtalaImage
                    If UseCurrent Then
                        NewImage = imgMain.Image
                    Else
                        ' The image is read from the file the row pointed at before this save: the
                        ' first file on the first save, the temp copy after that.
                        NewImage = New AtalaImage(oldPath)
                    End If
                    ' FileMode.Create replaces any existing file at this path.
                    Dim fs As New IO.FileStream(strTempPath, IO.FileMode.Create)
                    Tiff.Compression = TiffCompression.Rle
                    Tiff.Save(fs, NewImage, Nothing)
                    fs.Close()
                    fs.Dispose()
                    If UseCurrent = False Then NewImage.Dispose()
                    If UseCurrent Then
                        ' The thumbnail is removed and re-inserted at the same index so it is
                        ' built from the new temp file, then it is selected again.
                        tvThumbs.Items.Remove(tvThumbs.Items(Page - 1))
                        Dim tvTemp As Atalasoft.Imaging.WinControls.Thumbnail = tvThumbs.Items.Insert(Page - 1, strTempPath, 0, "Page " & Page)
                        tvTemp.Tag = strTempPath
                        tvThumbs.Items(Page - 1).Selected = True
                    End If
                    ' Also set the status of the row to be changed
                    r("Status") = "changed"
                    ' Only the first row with this page is saved. If no row matches, nothing is
                    ' written beyond creating the Temp folder.
                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' Marks the page's row deleted with an empty Page, shifts every later page down by one,
        ''' and drops its thumbnail. Later thumbnails are relabelled before the removal, while their
        ''' indices still equal old page minus one. For example, deleting page 2 of 4 renumbers
        ''' pages 3 and 4 to 2 and 3, relabels items 2 and 3, then removes item 1; the row itself
        ''' stays in the table.
        ''' </summary>
        Public Sub DeleteImage(ByVal Page As Integer)
            Dim iPage As Integer
            For Each dr As DataRow In dtImages.Rows
                If Val(dr("Page")) = Page Then
                    dr("Status") = "deleted"
                    dr("Page") = ""
                ElseIf Val(dr("Page")) > Page Then
                    iPage = Val(dr("Page"))
                    dr("Page") = iPage - 1
                    dr("Status") = "changed"
                    tvThumbs.Items(iPage - 1).Text = "Page " & iPage - 1
                End If
            Next
            tvThumbs.Items.Remove(tvThumbs.Items(Page - 1))
            ' Set the current page etc
            CountImages()
            If Page <= iTotalImages Then
                LoadImage(Page, True)
                tvThumbs.Items(Page - 1).Selected = True
            Else
                If iTotalImages > 0 Then
                    LoadImage(iTotalImages, True)
                    tvThumbs.Items(iTotalImages - 1).Selected = True
                Else
                    imgMain.Images.Clear()
                    imgMain.Annotations.Layers(0).Items.Clear()
                End If
            End If

        End Sub

        ''' <summary>
        ''' Builds one ImageInfo per row not marked deleted, in table order, and gives the list to
        ''' the print dialog. The dialog also receives this form, the selected page (0 unless
        ''' exactly one thumbnail is selected) and the state of the annotations toolbar button.
        ''' Index counts only the kept rows, starting at 1, while PageNumber is the row's own Page.
        ''' </summary>
        Public Sub PrintPage()
            Dim frmPrint As New frmPrintImage
            Dim currPage As Integer = 0

            Dim itmCounter As Integer = 0
            Dim iTypeID As Integer
            Dim info As ImageInfo

            Dim showAnnotations = tbbShowAnnotations.Down
            ' Work out the current selected page
            If tvThumbs.SelectedItems.Count = 1 Then currPage = tvThumbs.SelectedIndices(0) + 1
            ' Loop through the datatable
            For Each row In dtImages.Rows
                If row("Status") <> "deleted" Then
                    itmCounter = itmCounter + 1
                    iTypeID = Val(row("ImageTypeID") & "")
                    info = New ImageInfo
                    info.ImagePath = row("Path") & "\" & row("Filename")
                    info.IsPrivate = IsPrivateType(iTypeID)
                    ' A type counts as extra only when it isn't private and its ID is above 1. For
                    ' example, ID 3 that isn't private is extra, while ID 1, or an empty ID read
                    ' as 0, is never extra.
                    info.IsExtra = (info.IsPrivate = False) And iTypeID > 1
                    info.PageNumber = Val(row("Page") & "")
                    info.Index = itmCounter
                    frmPrint._Images.Add(info)
                End If
            Next
            frmPrint.DocForm = Me
            frmPrint.SelectedPage = currPage
            frmPrint.ShowAnnotations = showAnnotations
            frmPrint.ShowDialog(Me)
        End Sub
        ''' <summary>
        ''' Counts the rows not marked deleted into the shared iTotalImages, which DeleteImage uses
        ''' to pick the page to show; an empty table gives 0.
        ''' </summary>
        Public Sub CountImages()
            Dim iCounter As Integer
            For Each d As DataRow In dtImages.Rows
                If d("Status") <> "deleted" Then
                    iCounter = iCounter + 1
                End If
            Next
            iTotalImages = iCounter
        End Sub
        ''' <summary>
        ''' Deletes by iCurrentImage rather than reading the selection, so it depends on that field
        ''' matching the selected thumbnail, as the move methods keep it.
        ''' </summary>
        Private Sub tbbThumbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbbThumbDelete.Click
            DeleteImage(iCurrentImage)
        End Sub
#End Region

        ''' <summary>
        ''' Formats the value column by each row's FieldType, compared without regard to case. Text
        ''' and unknown types keep the grid's own display text, and bool shows the value's string
        ''' form with DBNull as empty. Curr and date use Visual Basic's named Currency and Short
        ''' Date formats, which follow the current culture.
        ''' </summary>
        Private Sub gvFields_CustomColumnDisplayText(ByVal sender As Object, ByVal e As CustomColumnDisplayTextEventArgs) Handles gvFields.CustomColumnDisplayText
            If e.Column.Name = "gcolFieldValue" Then
                Dim ftype As String = gvFields.GetRowCellValue(e.RowHandle, "FieldType")

                Select Case ftype.ToLower
                    Case "text"
                    Case "bool"
                        e.DisplayText = e.Value & ""
                    Case "curr"
                        e.DisplayText = Format(e.Value & "", "Currency")
                    Case "date"
                        e.DisplayText = Format(e.Value & "", "Short Date")
                End Select
            End If
        End Sub

        ''' <summary>
        ''' Gives each row's value cell its own editor, looked up by the name ri followed by the
        ''' row's FieldID, so FieldID 7 uses the repository item named ri7. That item must already
        ''' be in gcFields' repository under that name.
        ''' </summary>
        Private Sub gvFields_CustomRowCellEdit(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles gvFields.CustomRowCellEdit
            If e.Column.Name = "gcolFieldValue" Then
                Dim sEditName As String = "ri" & gvFields.GetRowCellValue(e.RowHandle, "FieldID")
                e.RepositoryItem = gcFields.RepositoryItems(sEditName)
            End If
        End Sub

        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
        ' You're no longer hard-coding the variable part of the Assessors
        '*****************************************************************************************************************************************
        '*****************************************************************************************************************************************
#Region "Assessor Add/Edit - Range Set"
        ''' <summary>
        ''' Adds either one assessor number or a range taken from the From and To boxes. A range
        ''' needs the same prefix on both ends and a strictly larger To number; otherwise nothing is
        ''' added, yet both boxes are still cleared. Without the padding option, the width of From's
        ''' digits is kept, so AB007 to AB010 adds AB007, AB008, AB009 and AB010. A failed
        ''' validation on From only beeps and leaves the boxes as they are.
        ''' </summary>
        Public Sub ProcessAssessorNumbers()
            If txtAssessorFrom.DoValidate = False Then
                Beep()
            Else
                Dim iPaddingLength As Integer
                Dim MultiNo As String
                Dim FirstNo As String
                Dim strPrefix As String
                Dim LastNo As String

                ' BeginUpdate stops the list repainting for each added item until EndUpdate below.
                lvwAssessors.BeginUpdate()

                FirstNo = txtAssessorFrom.Text
                LastNo = txtAssessorTo.Text

                If LastNo = "" Then
                    MultiNo = FirstNo
                    AddAssessorNumber(MultiNo)
                Else
                    If GetPrefix(FirstNo) = GetPrefix(LastNo) Then
                        If Val(GetNumber(LastNo)) > Val(GetNumber(FirstNo)) Then
                            strPrefix = GetPrefix(FirstNo)
                            If GetOption("assessor_pad") = "yes" Then
                                ' The option's length counts the prefix too, as in AddAssessorNumber.
                                iPaddingLength = Val(GetOption("assessor_pad_length")) - strPrefix.Length
                            Else
                                iPaddingLength = GetNumber(FirstNo).Length
                            End If
                            Dim intFirst As Integer = Val(GetNumber(FirstNo))
                            Dim intLast As Integer = Val(GetNumber(LastNo))
                            For i As Integer = intFirst To intLast
                                ' Padding applies to the number, then the prefix goes in front. With From "0098"
                                ' and To "0101" the prefix is empty and the length is 4, giving
                                ' "0098", "0099", "0100" and "0101".
                                MultiNo = strPrefix & i.ToString.PadLeft(iPaddingLength, "0")
                                AddAssessorNumber(MultiNo)
                            Next
                        End If
                    End If
                End If

                txtAssessorFrom.Text = ""
                txtAssessorTo.Text = ""

                ' Focus returns to From so the next entry can be typed at once.
                txtAssessorFrom.Select()

                ShowAssessorCount()

                lvwAssessors.EndUpdate()
            End If

        End Sub

        ''' <summary>
        ''' Adds one number to the list, using the text as both key and caption, and ignores blank
        ''' input and keys already present. With padding on, zeros go in front of the whole text,
        ''' prefix included, up to the configured length: 12 with a length of 6 becomes 000012, and
        ''' text already that long is unchanged. Both the raw and the padded forms are checked, so
        ''' neither can be added twice.
        ''' </summary>
        Public Sub AddAssessorNumber(ByVal Number As String)
            Dim iPaddingLength As Integer
            If Number.Trim = "" Then
                Exit Sub
            Else
                If lvwAssessors.Items.ContainsKey(Number) Then
                    Exit Sub
                Else
                    If GetOption("assessor_pad") = "yes" Then
                        iPaddingLength = Val(GetOption("assessor_pad_length"))
                        If lvwAssessors.Items.ContainsKey(Number.PadLeft(iPaddingLength, "0")) Then Exit Sub
                        lvwAssessors.Items.Add(Number.PadLeft(iPaddingLength, "0"), Number.PadLeft(iPaddingLength, "0"), 0)
                    Else
                        lvwAssessors.Items.Add(Number, Number, 0)
                    End If
                End If

            End If
        End Sub

        ''' <summary>
        ''' Returns the text in front of the trailing run of digits, so AB-0123 gives AB-. Text with
        ''' no trailing digits, or made only of digits, gives an empty prefix. LastIndexOf lands on
        ''' the trailing run because that run is itself the last place the digits occur.
        ''' </summary>
        Public Function GetPrefix(ByVal Source As String) As String
            Dim Number As String = ""
            Dim Prefix As String = ""

            Number = GetNumber(Source)
            If Number <> "" And Len(Number) < Len(Source) Then
                Dim pos As Integer = Source.LastIndexOf(Number)
                Prefix = Source.Substring(0, pos)
            End If

            Return Prefix

        End Function

        ''' <summary>
        ''' Returns the run of digits at the very end, as text so that leading zeros survive.
        ''' AB-0123 gives 0123, and A12B gives an empty string because it doesn't end in a digit.
        ''' </summary>
        Public Function GetNumber(ByVal Source As String) As String
            Dim expr As New Regex("[0-9]+$")
            Dim strTemp As String = ""
            If expr.IsMatch(Source) Then
                strTemp = expr.Match(Source).Value
            End If

            Return strTemp

        End Function

        ''' <summary>
        ''' Pressing Enter in either assessor box runs the same add as the button.
        ''' </summary>
        Private Sub txtAssessorFrom_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtAssessorFrom.KeyDown
            If e.KeyCode = Keys.Enter Then
                ProcessAssessorNumbers()
            End If
        End Sub

        Private Sub txtAssessorTo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtAssessorTo.KeyDown
            If e.KeyCode = Keys.Enter Then
                ProcessAssessorNumbers()
            End If
        End Sub

        Private Sub btnAddAssessor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAssessor.Click
            ProcessAssessorNumbers()
        End Sub
#End Region

        ''' <summary>
        ''' Opening the assessor tab puts the cursor in the From box.
        ''' </summary>
        Private Sub tabSections_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tabSections.Click
            If tabSections.SelectedTabPage Is tabAssessors Then
                txtAssessorFrom.Select()
            End If
        End Sub

        Private Sub lvwAssessors_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwAssessors.KeyDown
            ' The Delete key removes the selected assessors from the list.
            If e.KeyCode = Keys.Delete Then
                DeleteSelectedAssessors()
            End If
        End Sub

    End Class
End Namespace
