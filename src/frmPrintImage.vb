' Prints pages from a document's image list: the user picks all pages, the current page or a typed
' range, and private or extra images are dropped unless their checkboxes allow them. DoPrint
' gathers the chosen image paths and passes them to PrintPages. PrintPages opens each path in a
' throwaway AnnotateViewer, can burn in annotations, rescales the resolution for custom zoom and
' clones the result into the array handed to the Atalasoft ImagePrintDocument. While a job runs,
' BeginPrint, AfterPrintPage and QueryPageSettings share a page counter so even pages can get
' mirrored margins. _Images, SelectedPage and ShowAnnotations are read but never filled here, and
' control values are restored on load and saved per workstation once DoPrint has pages to send.
Namespace BrateNo
Public Class frmPrintImage

    ''' <summary>
    ''' Layouts applied by SetFormExpandedMode: Basic hides the scaling caption, Extended shows it
    ''' on a taller form, and Full also widens the form, which is used while a page area is being
    ''' chosen.
    ''' </summary>
    Friend Enum FormMode
        Basic
        Extended
        Full
    End Enum

    ''' <summary>
    ''' When True, each page is opened with its annotations and Burn merges them into the pixels
    ''' before printing or previewing.
    ''' </summary>
    Friend ShowAnnotations As Boolean
    Friend DocForm As frmDocument

    ''' <summary>
    ''' DoPrint matches this against ImageInfo.Index, while LoadRangeImage matches it against
    ''' ImageInfo.PageNumber.
    ''' </summary>
    Friend SelectedPage As Integer

    ''' <summary>
    ''' Declared WithEvents so the BeginPrint, AfterPrintPage and QueryPageSettings handlers below
    ''' can track pages and set per-page margins.
    ''' </summary>
    Private WithEvents ImagePrinter As New Atalasoft.Imaging.WinControls.ImagePrintDocument

    ''' <summary>
    ''' 1-based number of the page about to print, reset in BeginPrint and advanced after each page;
    ''' its parity drives margin mirroring.
    ''' </summary>
    Private iCurrentPageIndex As Integer

    Private Sub frmPrintImage_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        SetFormExpandedMode(FormMode.Basic)
        LoadPrinters()
        cboAlignOddPages.Text = "Top"
        cboAlignEvenPages.Text = "Top"
        LoadFormSettings()

        ' This runs after LoadFormSettings, so a saved checked state for chkIncludePrivate is
        ' forced back off for users without img_view_private.
        chkIncludePrivate.Enabled = CurrentUser.HasRights("img_view_private")
        If Not chkIncludePrivate.Enabled Then
            chkIncludePrivate.Checked = False
        End If
    End Sub

    Public Sub LoadPrinters()
        For Each s As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboPrinters.Items.Add(s)
        Next
        ' Setting Text to a listed printer name selects that entry, which raises
        ' cboPrinters_SelectedIndexChanged and fills paper sizes and margin minimums.
        cboPrinters.Text = dlgPrint.PrinterSettings.PrinterName
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        DoPrint(False)
    End Sub

    ''' <summary>
    ''' With no matching pages, a warning is shown and the form stays open so the user can change
    ''' the selection; SystemDialog only decides in PrintPages whether dlgPrint is shown first.
    ''' </summary>
    Public Sub DoPrint(SystemDialog As Boolean)
        'we need all the image portions to print, so we have to find all the 
        'pages we wish to print (by their database path), and then retrieve those pages.
        Dim Pages As New Microsoft.VisualBasic.Collection
        Dim ii As ImageInfo
        If radAllPages.Checked Then
            For Each ii In _Images
                If ShouldIncludeImage(ii) Then
                    Pages.Add(ii.ImagePath)
                End If
            Next
        ElseIf radCurrentPage.Checked Then
            For Each ii In _Images
                ' Only the first image whose Index equals SelectedPage is taken, so Pages holds at
                ' most one path in this mode.
                If ii.Index = SelectedPage AndAlso ShouldIncludeImage(ii) Then
                    Pages.Add(ii.ImagePath)
                    Exit For
                End If
            Next
        ElseIf radPageRange.Checked Then
            ' The range text becomes sorted unique numbers, e.g. "3,1-2" gives 1, 2, 3, and each
            ' image whose Index is in that list is kept.
            Dim pageNums As List(Of Integer) = InterperatePrintRange(Me.txtFromPage.Text)
            For Each ii In _Images
                If pageNums.Contains(ii.Index) AndAlso ShouldIncludeImage(ii) Then
                    Pages.Add(ii.ImagePath)
                End If
            Next
        End If

        ' Settings are saved and the form closed even when the user cancels dlgPrint inside
        ' PrintPages.
        If Pages.Count > 0 Then
            PrintPages(Pages, SystemDialog)
            SaveFormSettings()
            Me.Close()
        Else
            MessageBox.Show("No pages selected to print.", "Nothing to Print", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' True only when both filters pass: a private image needs chkIncludePrivate, an extra image
    ''' needs chkIncludeExtra, and a private extra image needs both boxes checked.
    ''' </summary>
    Private Function ShouldIncludeImage(ii As ImageInfo)
        If (chkIncludePrivate.Checked Or Not ii.IsPrivate) And (chkIncludeExtra.Checked Or Not ii.IsExtra) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds one AtalaImage per path, in the order of Pages, then configures ImagePrinter from the
    ''' form's printer, paper, scale and copy settings and prints.
    ''' </summary>
    Public Sub PrintPages(Pages As Microsoft.VisualBasic.Collection, SystemDialog As Boolean)
        Dim ifvImageViewer As New Atalasoft.Annotate.UI.AnnotateViewer
        Dim i As Integer = 0
        Dim Images(Pages.Count - 1) As Atalasoft.Imaging.AtalaImage
        Dim Margins As Printing.Margins = New Printing.Margins
        Dim ZoomPercentage As Decimal = 1
        ImagePrinter.PrinterSettings.PrinterName = cboPrinters.Text
        ' Paper is matched by display name; if no name matches, the printer's default paper stays
        ' in place.
        For Each ps As System.Drawing.Printing.PaperSize In ImagePrinter.PrinterSettings.PaperSizes
            If ps.PaperName = cboPaperSize.Text Then
                ImagePrinter.DefaultPageSettings.PaperSize = ps
                Exit For
            End If
        Next
        ' Margins start at the printable area, in hundredths of an inch: e.g. paper width 850 with
        ' printable right edge 825 gives a right margin of 25. QueryPageSettings replaces them per
        ' page with the user's values.
        With ImagePrinter.DefaultPageSettings.PrintableArea
            Margins.Left = .Left
            Margins.Top = .Top
            Margins.Right = ImagePrinter.DefaultPageSettings.PaperSize.Width - .Right
            Margins.Bottom = ImagePrinter.DefaultPageSettings.PaperSize.Height - .Bottom
        End With
        ImagePrinter.DefaultPageSettings.Margins = Margins

        'now set our values to the default settings as defined by the user on this form
        If radFitToPage.Checked Then
            Me.ImagePrinter.ScaleMode = Atalasoft.Imaging.WinControls.PrintScaleMode.FitToMargins
        ElseIf radOriginal.Checked Then
            Me.ImagePrinter.ScaleMode = Atalasoft.Imaging.WinControls.PrintScaleMode.None
        ElseIf radCustomZoom.Checked Then
            Me.ImagePrinter.ScaleMode = Atalasoft.Imaging.WinControls.PrintScaleMode.None
            ' Val stops at the "%" that txtCustomSize_LostFocus appends, so "150%" gives 150 and a
            ' factor of 100/150 ≈ 0.667, applied below to the resolution.
            ZoomPercentage = 100 / Val(txtCustomSize.Text)
        End If

        ' In this mode Pages held exactly one path, so the cropped selection fills the single
        ' slot; zoom is not applied, and chkPageArea forces Fit to Page anyway.
        If radCurrentPage.Checked And chkPageArea.Checked Then
            Images(0) = GetPageArea()
        Else
            For Each page As String In Pages
                If ShowAnnotations = True Then
                    ifvImageViewer.Open(page, 0, True)
                    ifvImageViewer.Burn()
                Else
                    ifvImageViewer.Open(page, 0, False)
                End If

                ' With ScaleMode None, lowering DPI enlarges the print: at 150%, 300 dpi becomes
                ' 200 dpi, so the same pixels cover 1.5 times the paper.
                ifvImageViewer.Image.Resolution = New Atalasoft.Imaging.Dpi(ifvImageViewer.Image.Resolution.X * CType(ZoomPercentage, Double), ifvImageViewer.Image.Resolution.Y * CType(ZoomPercentage, Double), ifvImageViewer.Image.Resolution.Units)

                'clone removes the explicit reference to the original image object
                'this results in the viewer's image being clonned, which then prevents the next loop iteration
                'from affecting the image already stored in the images array.
                Images(i) = ifvImageViewer.Image.Clone()
                i = i + 1
            Next
        End If
        ' Disposed only after the loop, once every page has been cloned into the array.
        ifvImageViewer.Dispose()

        'Copies
        ImagePrinter.PrinterSettings.Copies = Convert.ToInt16(numCopies.Value)

        'set our array of images to be printed
        ImagePrinter.Images = Images

        'document name must be set so that when we push to print queue the queue is named properly
        ImagePrinter.DocumentName = "Document Pro Image"

        'print dialog to allow user to change printer options
        If SystemDialog Then
            dlgPrint.Document = ImagePrinter
            ' Printing starts only if the user confirms; the dialog edits ImagePrinter's printer
            ' settings, since it is assigned as the dialog's document.
            If dlgPrint.ShowDialog(Me) = DialogResult.OK Then
                ImagePrinter.Print()
            End If
        Else
            'if user wishes to print without options simply call printdocument
            ImagePrinter.Print()
        End If
    End Sub


    Private Sub radPageRange_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radPageRange.CheckedChanged
        ' The range box is usable only in range mode, and page area stays tied to current-page
        ' mode.
        Me.txtFromPage.Enabled = radPageRange.Checked
        chkPageArea.Enabled = radCurrentPage.Checked
        If txtFromPage.Enabled Then
            txtFromPage.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub txtFromPage_Leave(sender As System.Object, e As System.EventArgs) Handles txtFromPage.Leave
        ' Rewrites the typed range in normalized form, e.g. "5-7,1,3,3" becomes "1, 3, 5-7"; text
        ' with no valid pages becomes empty.
        txtFromPage.Text = GetPageRangeDisplayString(InterperatePrintRange(txtFromPage.Text))
    End Sub

    Private Sub ImagePrinter_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles ImagePrinter.BeginPrint
        ' Starts at 1 so the first page counts as odd and keeps the unmirrored margins.
        iCurrentPageIndex = 1
    End Sub

    Private Sub ImagePrinter_AfterPrintPage(sender As Object, e As Atalasoft.Imaging.WinControls.PrintImageEventArgs) Handles ImagePrinter.AfterPrintPage
        iCurrentPageIndex = iCurrentPageIndex + 1
    End Sub

    Private Sub ImagePrinter_QueryPageSettings(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles ImagePrinter.QueryPageSettings
        'handles the Mirror Top/Bottom and Mirror Left/Right options
        'rather than rely on the atalasoft code to set the print margins on every page 
        'we will check if we need to mirror the margins and set them to whatever the user chose
        'if we do not need to mirror then this code will accomplish nothing as all pages will use the same margin.
        Dim bEvenPage As Boolean = (iCurrentPageIndex Mod 2) = 0
        ' The numeric boxes hold inches; values are multiplied by 100 below because Margins uses
        ' hundredths of an inch.
        Dim newTopMargin As Decimal = Me.numTopMargin.Value
        Dim newBottomMargin As Decimal = Me.numBottomMargin.Value
        Dim newLeftMargin As Decimal = Me.numLeftMargin.Value
        Dim newRightMargin As Decimal = Me.numRightMargin.Value

        ' Example: top 0.5 and bottom 1.0 with Mirror Top/Bottom give page 2 a top margin of 100
        ' and a bottom of 50, while page 1 keeps 50 and 100.
        If bEvenPage Then
            If Me.chkMirrorTopBottom.Checked Then
                newTopMargin = Me.numBottomMargin.Value
                newBottomMargin = Me.numTopMargin.Value
            End If

            If Me.chkMirrorLeftRight.Checked Then
                newLeftMargin = Me.numRightMargin.Value
                newRightMargin = Me.numLeftMargin.Value
            End If
        End If

        'set values 
        e.PageSettings.Margins.Top = Convert.ToInt32(newTopMargin * 100)
        e.PageSettings.Margins.Bottom = Convert.ToInt32(newBottomMargin * 100)
        e.PageSettings.Margins.Left = Convert.ToInt32(newLeftMargin * 100)
        e.PageSettings.Margins.Right = Convert.ToInt32(newRightMargin * 100)


    End Sub

    Public Sub AlignImagesDummyContainer()
    End Sub

    ''' <summary>
    ''' Paper sizes are refilled, then the margin minimums are raised to the printer's unprintable
    ''' edges so the user cannot ask for margins the printer cannot print.
    ''' </summary>
    Private Sub cboPrinters_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPrinters.SelectedIndexChanged
        LoadPaperSizes()
        'set the printdoc to the selected printer
        ImagePrinter.PrinterSettings.PrinterName = cboPrinters.Text
        Dim setting As Printing.PageSettings = ImagePrinter.PrinterSettings.DefaultPageSettings
        numTopMargin.Minimum = setting.PrintableArea.Top / 100.0F
        ' E.g. paper height 1100 with printable bottom 1075 gives a minimum bottom margin of 0.25
        ' inches.
        numBottomMargin.Minimum = (setting.PaperSize.Height - setting.PrintableArea.Bottom) / 100.0F
        numLeftMargin.Minimum = setting.PrintableArea.Left / 100.0F
        numRightMargin.Minimum = (setting.PaperSize.Width - setting.PrintableArea.Right) / 100.0F
        setting = Nothing
    End Sub

    ''' <summary>
    ''' Reads sizes through a new PrinterSettings for the named printer, so the list does not depend
    ''' on ImagePrinter having been switched yet.
    ''' </summary>
    Public Sub LoadPaperSizes()
        Dim ps As System.Drawing.Printing.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        cboPaperSize.BeginUpdate()
        cboPaperSize.Items.Clear()
        ps.PrinterName = cboPrinters.Text
        For Each paper As System.Drawing.Printing.PaperSize In ps.PaperSizes
            cboPaperSize.Items.Add(paper.PaperName)
        Next
        ' Selecting the default paper raises cboPaperSize_SelectedIndexChanged, which returns
        ' without change while no preview image is loaded.
        cboPaperSize.Text = ps.DefaultPageSettings.PaperSize.PaperName
        cboPaperSize.EndUpdate()
    End Sub

    ''' <summary>
    ''' Sizes are fixed pixel values: Basic is 542×429, Extended 542×615, and Full 897×615;
    ''' pnlContainer is kept 30 pixels narrower and 95 pixels shorter than the form.
    ''' </summary>
    Private Sub SetFormExpandedMode(ByVal mode As FormMode)
        'set the form to the expanded mode
        Select Case mode
            Case FormMode.Basic
                linkAdvanced.Visible = True
                capScaleImages.Visible = False
                pnlContainer.Height = 334
                Me.Height = 429
                pnlContainer.Width = 512
                Me.Width = 542
            Case FormMode.Extended
                linkAdvanced.Visible = False
                capScaleImages.Visible = True
                pnlContainer.Height = 520
                Me.Height = 615
                pnlContainer.Width = 512
                Me.Width = 542
            Case FormMode.Full

                linkAdvanced.Visible = False
                capScaleImages.Visible = True
                pnlContainer.Height = 520
                Me.Height = 615
                pnlContainer.Width = 867
                Me.Width = 897
        End Select
    End Sub

    Private Sub linkAdvanced_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkAdvanced.LinkClicked
        SetFormExpandedMode(FormMode.Extended)
    End Sub

    ''' <summary>
    ''' Registers the same controls as LoadFormSettings; a control added to one list belongs in the
    ''' other too so saved state can be restored.
    ''' </summary>
    Public Sub SaveFormSettings()
        Dim css As New ControlStateSerialization
        css.AddControl(cboPrinters)
        css.AddControl(radAllPages)
        css.AddControl(radCurrentPage)
        css.AddControl(radPageRange)
        css.AddControl(chkIncludeExtra)
        css.AddControl(chkIncludePrivate)
        css.AddControl(radOriginal)
        css.AddControl(radFitToPage)
        css.AddControl(radCustomZoom)
        css.AddControl(txtCustomSize)
        css.AddControl(numTopMargin)
        css.AddControl(numBottomMargin)
        css.AddControl(numLeftMargin)
        css.AddControl(numRightMargin)
        css.AddControl(chkMirrorTopBottom)
        css.AddControl(chkMirrorLeftRight)

        ' Stored per workstation, so each machine keeps its own printer and margin choices.
        SetOptionByWorkstation("image_print_state", css.GetState)
    End Sub

    Public Sub LoadFormSettings()
        Dim css As New ControlStateSerialization
        css.AddControl(cboPrinters)
        css.AddControl(radAllPages)
        css.AddControl(radCurrentPage)
        css.AddControl(radPageRange)
        css.AddControl(chkIncludeExtra)
        css.AddControl(chkIncludePrivate)
        css.AddControl(radOriginal)
        css.AddControl(radFitToPage)
        css.AddControl(radCustomZoom)
        css.AddControl(txtCustomSize)
        css.AddControl(numTopMargin)
        css.AddControl(numBottomMargin)
        css.AddControl(numLeftMargin)
        css.AddControl(numRightMargin)
        css.AddControl(chkMirrorTopBottom)
        css.AddControl(chkMirrorLeftRight)


        Dim state As String = GetOptionByWorkstation("image_print_state")
        ' With no saved state, the designer defaults and the values set earlier in
        ' frmPrintImage_Load stay.
        If state <> "" Then
            css.SetState(state)
        End If
    End Sub

    Private Sub radCustomZoom_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radCustomZoom.CheckedChanged
        txtCustomSize.Enabled = radCustomZoom.Checked
    End Sub

    ''' <summary>
    ''' Clamps the zoom to 10–400 percent; non-numeric text gives Val 0 and becomes 10%.
    ''' </summary>
    Private Sub txtCustomSize_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCustomSize.LostFocus
        Dim value As Integer = Val(txtCustomSize.Text)
        If value < 10 Then
            value = 10
        ElseIf value > 400 Then
            value = 400
        End If
        Me.txtCustomSize.Text = value & "%"
    End Sub

    Private Sub txtCustomSize_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCustomSize.TextChanged

    End Sub

    ''' <summary>
    ''' Any change of page mode clears chkPageArea, which through its handler re-enables the zoom
    ''' options and returns to Extended layout when it was checked.
    ''' </summary>
    Private Sub radAllPages_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radAllPages.CheckedChanged
        chkPageArea.Enabled = radCurrentPage.Checked
        chkPageArea.Checked = False
    End Sub

    Private Sub radCurrentPage_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radCurrentPage.CheckedChanged
        chkPageArea.Enabled = radCurrentPage.Checked
        chkPageArea.Checked = False
    End Sub

    Private Sub chkPageArea_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPageArea.CheckedChanged
        ' Page area requires Fit to Page, since the cropped selection has no meaningful native
        ' size; zoom options are locked until it is cleared.
        If chkPageArea.Checked Then
            ' The preview is loaded once and reused while imgPrintArea keeps its image.
            If imgPrintArea.Image Is Nothing Then
                LoadRangeImage()
            End If
            radFitToPage.Checked = True
            radCustomZoom.Enabled = False
            radOriginal.Enabled = False
            SetFormExpandedMode(FormMode.Full)
        Else
            radCustomZoom.Enabled = True
            radOriginal.Enabled = True
            SetFormExpandedMode(FormMode.Extended)
        End If
    End Sub

    ''' <summary>
    ''' Rectangle selection drawn on the preview; its bounds, in image pixels, define the crop
    ''' GetPageArea returns.
    ''' </summary>
    Private WithEvents rs As New Atalasoft.Imaging.WinControls.RectangleSelection

    ''' <summary>
    ''' The document's page list that every page choice and range check reads; InterperatePrintRange
    ''' uses its count as the highest page number.
    ''' </summary>
    Friend _Images As New List(Of ImageInfo)

    ''' <summary>
    ''' Shows the current page in imgPrintArea with a selection tool whose aspect matches the chosen
    ''' paper, so the crop prints without distortion.
    ''' </summary>
    Public Sub LoadRangeImage()
        Dim image As String
        Dim ifvImageViewer As New Atalasoft.Annotate.UI.AnnotateViewer
        For Each page As ImageInfo In _Images
            If page.PageNumber = SelectedPage Then
                image = page.ImagePath
                Exit For
            End If
        Next

        rs.Active = True
        rs.Parent = imgPrintArea
        imgPrintArea.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ReductionOnly
        imgPrintArea.AutoZoom = Atalasoft.Imaging.WinControls.AutoZoomMode.BestFit
        imgPrintArea.Centered = True
        imgPrintArea.Selection = rs
        imgPrintArea.MouseTool = Atalasoft.Imaging.WinControls.MouseToolType.Selection
        If ShowAnnotations = True Then
            ifvImageViewer.Open(image, 0, True)
            ifvImageViewer.Burn()
        Else
            ifvImageViewer.Open(image, 0, False)
        End If
        ' Cloned so disposing the viewer below leaves the preview's image intact.
        imgPrintArea.Image = ifvImageViewer.Image.Clone
        SetRangeSelectionAspect()
        ifvImageViewer.Dispose()
    End Sub


    ''' <summary>
    ''' Copies the selected rectangle into a new 24-bit image of the selection's size on a white
    ''' background; with an empty selection the whole preview image is returned.
    ''' </summary>
    Public Function GetPageArea() As Atalasoft.Imaging.AtalaImage
        Dim SourceImage As Atalasoft.Imaging.AtalaImage = Me.imgPrintArea.Image
        Dim g As Graphics
        If rs.Bounds.Width > 0 And rs.Bounds.Height > 0 Then
            Dim newImage As New Atalasoft.Imaging.AtalaImage(rs.Bounds.Width, rs.Bounds.Height, Atalasoft.Imaging.PixelFormat.Pixel24bppBgr, Color.White)
            g = newImage.GetGraphics
            Dim sourceBitmap As Bitmap = SourceImage.ToBitmap
            ' The source rectangle is in pixels of the preview image and maps one to one onto the
            ' new image.
            g.DrawImage(sourceBitmap, New RectangleF(0, 0, newImage.Width, newImage.Height), New RectangleF(rs.Bounds.Left, rs.Bounds.Top, rs.Bounds.Width, rs.Bounds.Height), GraphicsUnit.Pixel)
            sourceBitmap.Dispose()
            g.Dispose()
            Return newImage
        Else
            Return SourceImage
        End If
    End Function

    Private Sub cboPaperSize_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPaperSize.SelectedIndexChanged
        SetRangeSelectionAspect()
    End Sub

    ''' <summary>
    ''' Locks the selection to the paper's width-to-height ratio and resizes its height to match,
    ''' keeping its position and width.
    ''' </summary>
    Public Sub SetRangeSelectionAspect()
        If imgPrintArea.Image IsNot Nothing Then
            For Each ps As System.Drawing.Printing.PaperSize In ImagePrinter.PrinterSettings.PaperSizes
                If ps.PaperName = cboPaperSize.Text Then
                    rs.AspectRatio = ps.Width / ps.Height
                    ' E.g. 850×1100 paper with width 400 gives height 400 × 1100 / 850 ≈ 517.6,
                    ' rounded to 518 by the Integer conversion.
                    rs.Bounds = New Rectangle(rs.Bounds.X, rs.Bounds.Y, rs.Bounds.Width, rs.Bounds.Width * (ps.Height / ps.Width))
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub btnMore_Click(sender As System.Object, e As System.EventArgs) Handles btnMore.Click
        ' Same path as btnPrint, but PrintPages shows dlgPrint before printing.
        DoPrint(True)
    End Sub

    ''' <summary>
    ''' Example with 8 pages: "1,3,5-12" gives 1, 3, 5, 6, 7, 8; out-of-range singles and duplicates
    ''' are dropped and the result is sorted ascending.
    ''' </summary>
    Private Function InterperatePrintRange(ByVal range As String) As List(Of Integer)
        'reads a page range from a string and normalizes it, removing illegal or out of bounds page numbers

        'sample usage: "1,3,5-12"
        Const BETWEEN As String = "-"
        Dim singlePageNum As Integer
        Dim pageCount As Integer = _Images.Count
        Dim delimIndex As Integer
        Dim beginningPageNum As String
        Dim endingPageNum As String
        Dim PageList As New List(Of Integer)
        For Each NumBlock As String In range.Split(",")
            If NumBlock.Contains(BETWEEN) Then
                'grab the beginning of the range, and end
                delimIndex = NumBlock.IndexOf(BETWEEN)
                beginningPageNum = Nothing
                endingPageNum = Nothing
                ' A leading dash leaves the start empty; Val treats it as 0, which is then raised
                ' to 1, so "-4" means pages 1 to 4.
                If delimIndex > 0 Then
                    beginningPageNum = NumBlock.Substring(0, delimIndex)
                End If
                If delimIndex < NumBlock.Length - 1 Then
                    endingPageNum = NumBlock.Substring(delimIndex + 1)
                End If

                'normalize
                If Val(beginningPageNum) < 1 Then
                    beginningPageNum = 1
                End If
                ' Only the end is capped; a start past pageCount leaves start above end, so that
                ' block adds nothing.
                If Val(endingPageNum) > pageCount Then
                    endingPageNum = pageCount
                End If

                'interperate values
                If Val(beginningPageNum) <= Val(endingPageNum) Then
                    For PageNum As Integer = CInt(Val(beginningPageNum)) To CInt(Val(endingPageNum))
                        If PageList.Contains(PageNum) = False Then
                            PageList.Add(PageNum)
                        End If
                    Next
                End If
            Else
                'interperate values
                singlePageNum = CInt(Val(NumBlock))
                ' Val ignores leading spaces, so " 3" from a "1, 3" display string is read back as
                ' 3.
                If singlePageNum > 0 And singlePageNum <= pageCount And PageList.Contains(singlePageNum) = False Then
                    PageList.Add(singlePageNum)
                End If
            End If
        Next
        PageList.Sort()
        Return PageList
    End Function

    ''' <summary>
    ''' Turns a sorted list into compact text, e.g. 1, 3, 5, 6, 7 gives "1, 3, 5-7"; an empty list
    ''' returns Nothing.
    ''' </summary>
    Public Function GetPageRangeDisplayString(ByVal pages As List(Of Integer)) As String
        Dim PrevPage As Integer = -1
        Dim SequenceValue As Boolean = False
        For Each page As Integer In pages
            ' A page one more than the last extends a run; the closing "-n" is written only when
            ' the run breaks or the list ends.
            If page = PrevPage + 1 Then
                SequenceValue = True
            Else
                If SequenceValue Then
                    GetPageRangeDisplayString += "-" & PrevPage
                    SequenceValue = False
                    GetPageRangeDisplayString += ", " & page
                Else
                    GetPageRangeDisplayString += ", " & page
                End If
            End If
            PrevPage = page
        Next
        If SequenceValue Then
            GetPageRangeDisplayString += "-" & PrevPage
        End If
        ' Every entry is written with a leading ", ", so the first one is trimmed here.
        If GetPageRangeDisplayString IsNot Nothing AndAlso GetPageRangeDisplayString.StartsWith(", ") Then
            GetPageRangeDisplayString = GetPageRangeDisplayString.Substring(2)
        End If
    End Function
End Class
End Namespace
