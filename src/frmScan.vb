' Adds pages to an open document by scanning from a TWAIN device or by loading an image file, and
' places them at a chosen position relative to the document's selected page. When the dialog
' loads, it checks for devices and for the resource folder, and it works out which page number the
' first new page will get. Each acquired or loaded image is reduced to 1 bit per pixel, its border
' is removed, and it is saved as a Group 4 TIFF in a temp folder. The image table rows and the
' owning document form's thumbnails are then renumbered so the new row and thumbnail can be
' inserted at the target page. When acquisition finishes or a file is attached, the document form
' is told to recount and show the first new page, and the dialog closes.
Namespace BrateNo
Public Class frmScan
    ''' <summary>
    ''' Rows of the document's pages, with Filename, Path, Page, Status, ImageTypeID and New
    ''' columns; row order is kept in step with the 1-based Page value.
    ''' </summary>
    Friend ImageTable As DataTable
    Friend SelectedPage As Integer = 0
    Friend ScanLocation As ScanLocationEnum
    Friend DocForm As frmDocument

    Private iPage As Integer = 0
    ''' <summary>
    ''' Target 1-based page number of the image being inserted right now, recomputed for each page
    ''' from SelectedPage and iPage.
    ''' </summary>
    Private iDocPage As Integer
    ''' <summary>
    ''' Set once the selected page has been removed in Replace mode, so later pages in the same
    ''' session do not delete another page.
    ''' </summary>
    Private bSelectedPageDeleted As Boolean = False
    ''' <summary>
    ''' 1-based page number of the first page this dialog adds; it is used afterwards to select and
    ''' display that page.
    ''' </summary>
    Private iFirstScannedPage As Integer
    Private dCustomScanWidth As Decimal
    Private dCustomScanHeight As Decimal
    ''' <summary>
    ''' Number of scanned pages actually kept; blank pages are skipped and do not count.
    ''' </summary>
    Private iScanCount As Integer = 0
    ''' <summary>
    ''' Remembers whether the ADF checkbox was usable before SetStatus disabled the controls.
    ''' </summary>
    Private bADFWasEnabled As Boolean = False

    Friend Enum ScanLocationEnum
        InsertBefore
        InsertAfter
        InsertFirst
        InsertLast
        Replace
    End Enum

    Private Sub frmScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SelectedDevice As Atalasoft.Twain.Device
        Dim sResourcePath As String

        'fill in combo box with devices
        If asTwain.Devices.Count = 0 Then
            MessageBox.Show("No supported imaging devices found.  Scanning has been disabled.", "No Imaging Devices", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            btnChange.Enabled = False
            btnScan.Enabled = False
            btnAdvanced.Enabled = False
            gbSize.Enabled = False
            gbType.Enabled = False
            gbADF.Enabled = False
        Else
            SelectedDevice = asTwain.Devices.Default
            If SelectedDevice IsNot Nothing Then
                lblDeviceName.Text = SelectedDevice.Identity.ProductName
                GetDeviceCaps()
            End If

            SelectedDevice = Nothing
        End If

        sResourcePath = GetOption("resource_path")
        ' Saved pages go under this folder, so loading from a file is also disabled here.
        If Not System.IO.Directory.Exists(sResourcePath) Then
            MessageBox.Show("Resource path does not exist.  Scanning has been disabled", "Resource path not found", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            btnChange.Enabled = False
            btnFromFile.Enabled = False
            btnScan.Enabled = False
            btnAdvanced.Enabled = False
            gbSize.Enabled = False
            gbType.Enabled = False
            gbADF.Enabled = False
        End If

        'figure out where to start caching scanned images
        Select Case ScanLocation
            Case ScanLocationEnum.InsertBefore
                iFirstScannedPage = SelectedPage
            Case ScanLocationEnum.InsertAfter
                iFirstScannedPage = SelectedPage + 1
            Case ScanLocationEnum.InsertFirst
                iFirstScannedPage = 1
            Case ScanLocationEnum.InsertLast
                iFirstScannedPage = DocForm.iTotalImages + 1
            Case ScanLocationEnum.Replace
                iFirstScannedPage = SelectedPage
        End Select

        LoadCustomScanSize()

    End Sub

    ''' <summary>
    ''' Briefly opens the default device to ask what it supports, then closes it so btnScan can open
    ''' it again later.
    ''' </summary>
    Public Sub GetDeviceCaps()
        Dim SelectedDevice As Atalasoft.Twain.Device

        SelectedDevice = asTwain.Devices.Default
        If SelectedDevice.CanOpen Then
            SelectedDevice.Open()

            ' Custom sizes need settable scan frames, so the custom option is only offered when
            ' that capability is reported.
            If SelectedDevice.QueryCapability(Atalasoft.Twain.DeviceCapability.ICAP_FRAMES, True) Then
                radCustom.Enabled = True
                btnCustomSize.Enabled = True
            Else
                radCustom.Enabled = False
                btnCustomSize.Enabled = False
            End If

            ' When the device has an automatic feeder, the feeder is turned on by default.
            If SelectedDevice.QueryCapability(Atalasoft.Twain.DeviceCapability.CAP_AUTOFEED, True) Then
                chkEnableADF.Enabled = True
                chkEnableADF.Checked = True
            Else
                chkEnableADF.Enabled = False
                chkEnableADF.Checked = False
            End If

            SelectedDevice.Close()
        Else
            MessageBox.Show("The scanning device is in use by another application.", "Scanner in use", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number of each saved option, so an empty or non-numeric value gives 0
    ''' and the previous size is kept. Saved values "8.5" and "11" would label the option "Custom:
    ''' 8.5 x 11".
    ''' </summary>
    Public Sub LoadCustomScanSize()
        'load last custom scan size
        Dim sCustomScanWidth As String
        Dim sCustomScanHeight As String

        sCustomScanWidth = GetOption("cust_scan_x")
        If Val(sCustomScanWidth) > 0 Then
            dCustomScanWidth = Val(sCustomScanWidth)
        End If

        sCustomScanHeight = GetOption("cust_scan_y")
        If Val(sCustomScanHeight) > 0 Then
            dCustomScanHeight = Val(sCustomScanHeight)
        End If

        If dCustomScanWidth > 0 And dCustomScanHeight > 0 Then
            radCustom.Text = "Custom: " & dCustomScanWidth & " x " & dCustomScanHeight
        Else
            radCustom.Text = "Custom Size"
        End If
    End Sub

    Private Sub btnAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced.Click
        asTwain.Acquire()
    End Sub

    Private Sub asTwain_AcquireFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles asTwain.AcquireFinished
        'closes the device when finished acquiring any images
        asTwain.Devices.Default.Close()

        'Refresh page data from the data adapter
        If iScanCount > 0 Then
            ' Thumbnail indexes are 0-based while pages are 1-based.
            DocForm.tvThumbs.Items(iFirstScannedPage - 1).Selected = True
            DocForm.CountImages()
            DocForm.LoadImage(iFirstScannedPage, True)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once for each page the device delivers. Every page kept here adds one row and one
    ''' thumbnail, and later pages are placed after it.
    ''' </summary>
    Private Sub asTwain_ImageAcquired(ByVal sender As Object, ByVal e As Atalasoft.Twain.AcquireEventArgs) Handles asTwain.ImageAcquired
        Dim AtalaPg As Atalasoft.Imaging.AtalaImage = Atalasoft.Imaging.AtalaImage.FromBitmap(e.Image)
        Dim drImage As DataRow
        Dim sSaveFilename As String
        Dim tvThumb As Atalasoft.Imaging.WinControls.Thumbnail
        Dim dtc As Atalasoft.Imaging.ImageProcessing.Document.DynamicThresholdCommand
        Dim ScanInsertLocation As ScanLocationEnum
        Dim iOffset As Integer

        ' Group 4 compression in SaveImage only holds black and white, so colour and grey pages
        ' are thresholded to 1 bit first.
        If AtalaPg.PixelFormat <> Atalasoft.Imaging.PixelFormat.Pixel1bppIndexed Then
            dtc = New Atalasoft.Imaging.ImageProcessing.Document.DynamicThresholdCommand()
            AtalaPg = dtc.Apply(AtalaPg).Image
        End If
        AtalaPg = RemoveImageBorder(AtalaPg)

        'to remove a scanned blank image
        If IsBlankImage(AtalaPg) Then
            'this image is blank. Not required .. so skip it 
            AtalaPg.Dispose()
            Return
        End If

        iPage = iPage + 1

        'determine where at what page to start adding scanned items
        Select Case ScanLocation
            Case ScanLocationEnum.InsertBefore
                iDocPage = SelectedPage - 1 + iPage
                iOffset = 2
            Case ScanLocationEnum.InsertAfter
                iDocPage = SelectedPage + iPage
                iOffset = 2
            Case ScanLocationEnum.InsertFirst
                iDocPage = iPage
                iOffset = 2
            Case ScanLocationEnum.InsertLast
                iDocPage = SelectedPage + iPage
                iOffset = 2
            Case ScanLocationEnum.Replace
                ' Replace removes the selected page only once, before the first new page takes its
                ' number.
                If Not bSelectedPageDeleted Then DeleteSelectedPage()
                iDocPage = SelectedPage - 1 + iPage
                iOffset = 2
        End Select

        'save image and update data table and image necessary
        Dim imgPage As System.Drawing.Image = AtalaPg.ToBitmap
        sSaveFilename = SaveImage(imgPage)
        imgPage.Dispose()
        AtalaPg.Dispose()
        e.Image.Dispose()

        'shift all subsequent scanned pages down
        For Each drImage In ImageTable.Rows
            If Val(drImage("Page")) >= iDocPage Then
                ' In Replace mode the first new page takes the deleted page's number, so the
                ' remaining pages keep their numbers.
                If ScanLocation = ScanLocationEnum.Replace And iDocPage = SelectedPage Then
                    'don't increase the page if we're replacing that page
                Else
                    drImage("Page") = Val(drImage("Page")) + 1
                    ' Marks the existing row as changed so its new page number can be recognised
                    ' as modified.
                    drImage("Status") = "changed"

                    DocForm.tvThumbs.Items(drImage("Page") - iOffset).Text = "Page " & Val(drImage("Page"))
                End If
            End If
        Next

        drImage = ImageTable.NewRow
        drImage("Filename") = IO.Path.GetFileName(sSaveFilename)
        drImage("Path") = IO.Path.GetDirectoryName(sSaveFilename)
        drImage("Page") = iDocPage
        ' A new row is marked with both a "new" status and a New flag.
        drImage("Status") = "new"
        drImage("ImageTypeID") = 1
        drImage("New") = True
        ImageTable.Rows.InsertAt(drImage, iDocPage - 1) 'order rows based on page number

        'shift all rows below down
        tvThumb = DocForm.tvThumbs.Items.Insert(iDocPage - 1, sSaveFilename, 0, "Page " & iDocPage)
        tvThumb.Tag = sSaveFilename

        iScanCount = iScanCount + 1
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        'scanner window should not be visible
        Dim SelectedDevice As Atalasoft.Twain.Device
        SelectedDevice = asTwain.Devices.Default

        ' Nothing happens when there is no default device or when it cannot be opened.
        If SelectedDevice IsNot Nothing AndAlso SelectedDevice.CanOpen Then
            ' Controls are locked while the device works, because the acquire below blocks the
            ' form.
            SetStatus(False)
            SelectedDevice.Open()

            'modal dialog --true to pause program until scan is done
            SelectedDevice.ModalAcquire = True
            SelectedDevice.HideInterface = True
            SelectedDevice.DisplayProgressIndicator = False

            ' The auto-detect option requests a US Legal frame and leaves border detection
            ' untouched, while Letter and Legal turn it off.
            If radAutoDetectSize.Checked Then
                SelectedDevice.FrameSize = Atalasoft.Twain.StaticFrameSizeType.USLegal
            ElseIf radLetter.Checked Then
                SelectedDevice.FrameSize = Atalasoft.Twain.StaticFrameSizeType.USLetter
                SelectedDevice.AutomaticBorderDetection = False
            ElseIf radLegal.Checked Then
                SelectedDevice.FrameSize = Atalasoft.Twain.StaticFrameSizeType.USLegal
                SelectedDevice.AutomaticBorderDetection = False
            ElseIf radCustom.Checked Then
                ' A custom frame is given in inches, from the top-left corner, using the size
                ' loaded by LoadCustomScanSize.
                SelectedDevice.Units = Atalasoft.Twain.UnitType.Inches
                SelectedDevice.Frame = New System.Drawing.RectangleF(0, 0, dCustomScanWidth, dCustomScanHeight)
            End If

            SelectedDevice.DuplexEnabled = radDuplexDouble.Checked
            SelectedDevice.DocumentFeeder.Enabled = chkEnableADF.Checked

            ' Fanfold is used when back sides are flipped; otherwise Book is used.
            If chkFlipBacks.Checked Then
                SelectedDevice.FlipRotation = Atalasoft.Twain.FlipRotationMode.Fanfold
            Else
                SelectedDevice.FlipRotation = Atalasoft.Twain.FlipRotationMode.Book
            End If

            SelectedDevice.Acquire()
            SetStatus(True)
        End If
    End Sub

    Public Function GetTempFilename() As String
        Dim sTmpFilename As String

        ' A new GUID gives each saved page its own file name in the shared temp folder.
        sTmpFilename = Guid.NewGuid.ToString & ".tif"
        Return sTmpFilename
    End Function

    ''' <summary>
    ''' Replaces the image passed in when both palette entries need to be switched.
    ''' </summary>
    Public Sub FixPalette(ByRef Image As Atalasoft.Imaging.AtalaImage)
        'this is an easy way around weird palette stuff from scanners
        Dim c0 As Drawing.Color
        Dim c1 As Drawing.Color
        Dim ic As Atalasoft.Imaging.ImageProcessing.Channels.InvertCommand

        If Image.PixelFormat = Atalasoft.Imaging.PixelFormat.Pixel1bppIndexed Then
            c0 = Image.Palette.GetEntry(0)
            c1 = Image.Palette.GetEntry(1)

            ' When entry 0 has the smaller ARGB value, the two entries are swapped and the pixel
            ' bits are inverted. The page looks the same afterwards, but the palette order is
            ' consistent.
            If c0.ToArgb < c1.ToArgb Then
                Image.Palette.SetEntry(0, c1)
                Image.Palette.SetEntry(1, c0)
                ic = New Atalasoft.Imaging.ImageProcessing.Channels.InvertCommand
                ic.Apply(Image)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scales the image so its longer side is 200 pixels and keeps the aspect ratio. For example,
    ''' 1700 x 2200 becomes about 155 x 200.
    ''' </summary>
    Public Function GetThumb(ByVal img As Drawing.Image) As Drawing.Image
        Dim dblX As Double
        Dim dblY As Double
        Dim dblRatio As Double
        Dim imgThumb As Drawing.Image

        If img.Width > img.Height Then
            'landscape
            dblRatio = img.Height / img.Width
            dblX = 200
            dblY = 200 * dblRatio
        Else
            'portrait
            dblRatio = img.Width / img.Height
            dblX = 200 * dblRatio
            dblY = 200
        End If

        imgThumb = img.GetThumbnailImage(dblX, dblY, Nothing, Nothing)

        Return imgThumb
    End Function

    Private Sub radDuplexSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDuplexSingle.CheckedChanged
        ' Flipping back sides only applies to double-sided scans, so the checkbox is disabled for
        ' single-sided scanning.
        chkFlipBacks.Enabled = Not radDuplexSingle.Checked
    End Sub

    Private Sub radDuplexDouble_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDuplexDouble.CheckedChanged
        chkFlipBacks.Enabled = radDuplexDouble.Checked
    End Sub

    ''' <summary>
    ''' After a new source is chosen, the label and the capability-dependent controls are refreshed
    ''' for that device.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        'this method brings up the select source dialog
        'it then goes and gets caps for the selected device
        asTwain.ShowSelectSource()
        lblDeviceName.Text = asTwain.Devices.Default.Identity.ProductName
        GetDeviceCaps()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the image as a Group 4 TIFF to &lt;resource path&gt;\Images\Temp\&lt;guid&gt;.tif and
    ''' returns the full path. Callers split that path into the Filename and Path columns.
    ''' </summary>
    Public Function SaveImage(ByRef img As System.Drawing.Image) As String
        Dim strm1 As IO.FileStream
        Dim Encoder As New Atalasoft.Imaging.Codec.TiffEncoder
        Dim atImage As New Atalasoft.Imaging.AtalaImage
        Dim sResourcePath As String
        Dim sSaveFilename As String

        sResourcePath = GetOption("resource_path")
        ' When no resource path is set, the application's startup folder is used instead.
        If sResourcePath = "" Then sResourcePath = Application.StartupPath
        sResourcePath = sResourcePath & "\Images"

        sSaveFilename = sResourcePath & "\Temp\" & GetTempFilename()
        strm1 = New IO.FileStream(sSaveFilename, IO.FileMode.Create)

        ' The Finally block closes the file even if conversion or encoding throws.
        Try
            atImage = Atalasoft.Imaging.AtalaImage.FromBitmap(img)

            ' Expects a 1-bit image; both callers threshold the image before it gets here.
            FixPalette(atImage)

            Encoder.Compression = Atalasoft.Imaging.Codec.TiffCompression.Group4Fax
            Encoder.Save(strm1, atImage, Nothing)
        Finally
            strm1.Close()
            strm1.Dispose()
        End Try
        Encoder = Nothing
        atImage.Dispose()

        Return sSaveFilename
    End Function

    Public Sub SetStatus(ByVal Enabled As Boolean)
        'sets the enabled state of dialog controls while scanning occurs
        gbDevice.Enabled = Enabled
        gbSize.Enabled = Enabled
        gbType.Enabled = Enabled
        btnScan.Enabled = Enabled
        btnAdvanced.Enabled = Enabled
        btnCancel.Enabled = Enabled
        btnFromFile.Enabled = Enabled
        ' The ADF state is recorded only when locking, so unlocking restores the checkbox only if
        ' it was usable before.
        If Not Enabled Then bADFWasEnabled = chkEnableADF.Enabled
        chkEnableADF.Enabled = Enabled And bADFWasEnabled

        picProgress.Visible = Not Enabled

        ' Lets the locked controls and the progress picture repaint before the blocking acquire
        ' starts.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Finds the first row whose Page equals SelectedPage, marks it deleted, clears its page number
    ''' and removes its thumbnail.
    ''' </summary>
    Public Sub DeleteSelectedPage()
        Dim drImage As DataRow

        For Each drImage In ImageTable.Rows
            ' Appending "" turns a null Page into an empty string, which Val reads as 0, so the
            ' check does not throw on a null page.
            If Val(drImage("Page") & "") = SelectedPage Then
                drImage("Status") = "deleted"
                ' With an empty Page, Val returns 0, so this row is never renumbered by the shift
                ' loops.
                drImage("Page") = ""
                DocForm.tvThumbs.Items.Remove(DocForm.tvThumbs.Items(SelectedPage - 1))
                bSelectedPageDeleted = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' A stored size is reloaded only when the size dialog returns OK.
    ''' </summary>
    Private Sub btnCustomSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomSize.Click
        Dim ScanCustomForm As frmScanCustomSize

        ScanCustomForm = New frmScanCustomSize
        If ScanCustomForm.ShowDialog(Me) = DialogResult.OK Then
            LoadCustomScanSize()
        End If
    End Sub

    Private Sub radCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged
        Dim bCustomScanOK As Boolean = False
        Dim ScanCustomForm As frmScanCustomSize

        If radCustom.Checked Then
            ' Selecting Custom without a positive stored width and height prompts for a size
            ' straight away.
            If dCustomScanWidth <= 0 Or dCustomScanHeight <= 0 Then
                ScanCustomForm = New frmScanCustomSize
                If ScanCustomForm.ShowDialog(Me) = DialogResult.OK Then
                    LoadCustomScanSize()

                    If dCustomScanWidth > 0 And dCustomScanHeight > 0 Then bCustomScanOK = True
                End If
            Else
                bCustomScanOK = True
            End If

            ' If no valid size was entered, the selection returns to auto-detect. Unchecking
            ' Custom runs this handler again, but it then does nothing.
            If Not bCustomScanOK Then
                radCustom.Checked = False
                radAutoDetectSize.Checked = True
            End If
        End If
    End Sub

    Private Sub btnFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromFile.Click
        ' Only one file is attached, and the dialog then refreshes the document and closes, the
        ' same way as after scanning.
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AttachImage(dlgOpenFile.FileName)
            DocForm.tvThumbs.Items(iFirstScannedPage - 1).Selected = True
            DocForm.CountImages()
            DocForm.LoadImage(iFirstScannedPage, True)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Places one image file using the same numbering and shifting steps as asTwain_ImageAcquired,
    ''' but without the blank-page check.
    ''' </summary>
    Public Sub AttachImage(ByVal Filename As String)
        Dim ScanInsertLocation As ScanLocationEnum
        Dim iOffset As Integer
        Dim AtalaPg As Atalasoft.Imaging.AtalaImage
        Dim drImage As DataRow
        Dim sSaveFilename As String

        iPage = iPage + 1

        'determine where at what page to start adding scanned items
        Select Case ScanLocation
            Case ScanLocationEnum.InsertBefore
                iDocPage = SelectedPage - 1 + iPage
                iOffset = 2
            Case ScanLocationEnum.InsertAfter
                iDocPage = SelectedPage + iPage
                iOffset = 2
            Case ScanLocationEnum.InsertFirst
                iDocPage = iPage
                iOffset = 2
            Case ScanLocationEnum.InsertLast
                iDocPage = SelectedPage + iPage
                iOffset = 2
            Case ScanLocationEnum.Replace
                If Not bSelectedPageDeleted Then DeleteSelectedPage()
                iDocPage = SelectedPage - 1 + iPage
                iOffset = 2
        End Select

        'like the ACquiredImage event, images are reduced to 1 bit per pixel because Group 4 fax only holds black-and-white images
        'clean up the image and save it to a temporary file
        AtalaPg = New Atalasoft.Imaging.AtalaImage(Filename)
        ' Files are thresholded to 1 bit like scans, because SaveImage compresses with Group 4.
        If AtalaPg.PixelFormat <> Atalasoft.Imaging.PixelFormat.Pixel1bppIndexed Then
            Dim dtc As New Atalasoft.Imaging.ImageProcessing.Document.DynamicThresholdCommand()
            AtalaPg = dtc.Apply(AtalaPg).Image
        End If
        AtalaPg = RemoveImageBorder(AtalaPg)
        sSaveFilename = SaveImage(AtalaPg.ToBitmap)

        'shift all subsequent scanned pages down
        For Each drImage In ImageTable.Rows
            ' The renumbering follows the same rules as the scanning path: in Replace mode the
            ' first new page keeps the numbers of the following pages; otherwise every page from
            ' the target onward moves down one.
            If Val(drImage("Page")) >= iDocPage Then
                If ScanLocation = ScanLocationEnum.Replace And iDocPage = SelectedPage Then
                    'don't increase the page if we're replacing that page
                Else
                    drImage("Page") = Val(drImage("Page")) + 1
                    drImage("Status") = "changed"

                    DocForm.tvThumbs.Items(drImage("Page") - iOffset).Text = "Page " & Val(drImage("Page"))
                End If
            End If
        Next

        drImage = ImageTable.NewRow
        drImage("Filename") = IO.Path.GetFileName(sSaveFilename)
        drImage("Path") = IO.Path.GetDirectoryName(sSaveFilename)
        drImage("Page") = iDocPage
        drImage("Status") = "new"
        drImage("ImageTypeID") = 1
        drImage("New") = True
        ImageTable.Rows.InsertAt(drImage, iDocPage - 1) 'order rows based on page number

        'shift all rows below down
        DocForm.tvThumbs.Items.Insert(iDocPage - 1, sSaveFilename, 0, "Page " & iDocPage)

        AtalaPg.Dispose()
    End Sub

End Class
End Namespace
