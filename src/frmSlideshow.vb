' Runs a full-screen slideshow over a list of image files, advancing on a timer and letting the
' user step through pages and rotate or deskew the current file in place. The caller fills Images,
' and the Shown event then calls StartSlideshow, which loads page 1 and starts playback. A polling
' timer compares Now with dtNextPage, which ResetTimer sets from the chosen interval, and fills a
' progress bar until that deadline passes. Rewritten files are collected in colChanged and handed
' to an owning frmBatchScan on close, and the interval choice is saved per workstation.
Imports Atalasoft.Imaging
Imports System.IO

Namespace BrateNo
Public Class frmSlideshow

    ''' <summary>
    ''' File paths addressed by 1-based page number, so pages run from 1 to Count; it must hold at
    ''' least one path before the form is shown, because StartSlideshow loads page 1.
    ''' </summary>
    Public Images As Collection

    ''' <summary>
    ''' Set only when the file exists, so a missing file leaves the slideshow on the page shown
    ''' before it.
    ''' </summary>
    Dim iCurrentPage As Integer
    ''' <summary>
    ''' Key into colIntervals, kept within 1 to colIntervals.Count by the interval buttons.
    ''' </summary>
    Dim iIntervalIndex As Integer
    ''' <summary>
    ''' Deadline at which the timer moves to the next page; the wait bar measures progress toward
    ''' it.
    ''' </summary>
    Dim dtNextPage As DateTime

    Dim bPlaying As Boolean = False
    ''' <summary>
    ''' Paths of files overwritten by Rotate or Deskew, keyed by the path itself so each is listed
    ''' once.
    ''' </summary>
    Dim colChanged As New Collection

    Private Structure SlideInterval
        Public Seconds As Integer
        Public Name As String
    End Structure

    ''' <summary>
    ''' Keys 1 to 5 run from the shortest to the longest delay, so stepping the index by one moves
    ''' one speed up or down.
    ''' </summary>
    Dim colIntervals As New Dictionary(Of Integer, SlideInterval)

#Region "Form code"
    Private Sub frmSlideshow_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.PageUp
                LoadPrevPage()
                Application.DoEvents()
            Case Keys.PageDown
                LoadNextPage()
            Case Keys.Space
                TogglePlay()
        End Select
    End Sub

    Private Sub frmSlideshow_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        gradWaiting.Width = 1
        gradWaiting.Visible = False

        'Set up intervals
        Dim i As SlideInterval

        ' The structure is a value type, so Add stores a copy and resetting i before each entry
        ' leaves the earlier entries unchanged.
        i = Nothing
        i.Seconds = 1
        i.Name = "Fastest"
        colIntervals.Add(1, i)

        i = Nothing
        i.Seconds = 2
        i.Name = "Fast"
        colIntervals.Add(2, i)

        i = Nothing
        i.Seconds = 3
        i.Name = "Medium"
        colIntervals.Add(3, i)

        i = Nothing
        i.Seconds = 4
        i.Name = "Slow"
        colIntervals.Add(4, i)

        i = Nothing
        i.Seconds = 5
        i.Name = "Slowest"
        colIntervals.Add(5, i)

        ' Without the right the buttons are disabled, but the interval stored for this workstation
        ' still applies.
        If Not CurrentUser.HasRights("slideshow_interval") Then
            btnDecreaseInterval.Enabled = False
            btnIncreaseInterval.Enabled = False
        End If

        ' Val returns 0 for a missing or non-numeric option, and that falls back to 3, which is
        ' Medium.
        iIntervalIndex = CInt(Val(GetOptionByWorkstation("slideshow_interval")))
        If iIntervalIndex = 0 Then
            iIntervalIndex = 3
        End If

        ShowInterval()

    End Sub

    Private Sub frmSlideshow_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Me.DoubleClick
        Me.Close()
    End Sub

    Public Sub StartSlideshow()
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.WindowState = FormWindowState.Maximized

        LoadImage(1)
        TogglePlay()
    End Sub

    Private Sub frmSlideshow_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        StartSlideshow()

    End Sub
#End Region

#Region "Page and play control"
    Public Sub LoadImage(Page As Integer)
        Dim sFile As String = CStr(Images.Item(Page))
        Dim FS As FileStream

        If File.Exists(sFile) Then

            ' The stream is closed as soon as the image is built, before Rotate or Deskew later
            ' write to the same path.
            FS = New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.Read)
            imgMain.Image = New AtalaImage(FS)
            FS.Close()

            txtPage.Text = "Page " & Page & " of " & Images.Count
            iCurrentPage = Page
        End If
    End Sub

    Private Sub tmrMain_Tick(sender As System.Object, e As System.EventArgs) Handles tmrMain.Tick
        If dtNextPage <= Now Then
            ' The timer is stopped while the page loads, and the new deadline is taken after the
            ' load, so the next page gets the full interval.
            tmrMain.Enabled = False
            LoadNextPage()
            Me.dtNextPage = Now.AddSeconds(colIntervals(iIntervalIndex).Seconds)
            tmrMain.Enabled = True
        Else
            UpdateWaitBar()
        End If
    End Sub

    Public Sub UpdateWaitBar()
        Dim d As Decimal
        Dim iSecs As Integer

        iSecs = colIntervals(iIntervalIndex).Seconds
        ' Fraction of the interval already elapsed; with 3 seconds and 1200 ms left, (3000 - 1200)
        ' / 3000 = 0.6, so on a 1000-pixel-wide form the bar is 600 pixels.
        d = CDec((iSecs * 1000 - (dtNextPage - Now()).TotalMilliseconds) / (iSecs * 1000))

        gradWaiting.Width = Convert.ToInt32(Me.Width * d)
    End Sub

    Public Sub LoadNextPage()
        Dim iNext As Integer

        iNext = iCurrentPage + 1

        ' Wraps around, so with 4 images page 4 is followed by page 1.
        If iNext > Images.Count Then
            iNext = 1
        End If

        LoadImage(iNext)
    End Sub

    Public Sub LoadPrevPage()
        Dim iNext As Integer

        iNext = iCurrentPage - 1

        ' Wraps the other way, so with 4 images page 1 goes back to page 4.
        If iNext <= 0 Then
            iNext = Images.Count
        End If

        LoadImage(iNext)
    End Sub
#End Region

#Region "Manipulation"
    Public Sub Rotate(Angle As Integer)
        Dim Command As New Atalasoft.Imaging.ImageProcessing.Transforms.RotateCommand
        Dim Image As AtalaImage

        ' The result is always written as Group 3 fax TIFF over the original path, whatever format
        ' the file had.
        Dim Encoder As New Atalasoft.Imaging.Codec.TiffEncoder(Atalasoft.Imaging.Codec.TiffCompression.Group3FaxEncoding)

        Dim sFile As String

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Command.Angle = Angle
        sFile = CStr(Images.Item(iCurrentPage))
        ' Image.FromFile keeps the file locked until the bitmap is disposed, so the disposal has
        ' to come before the Save below overwrites that path.
        Dim bmp As Bitmap = CType(System.Drawing.Image.FromFile(sFile), Bitmap)
        Image = Atalasoft.Imaging.AtalaImage.FromBitmap(bmp)
        bmp.Dispose()
        Application.DoEvents()
        Image = Command.Apply(Image).Image

        ' Palette order is normalised before saving so every rewritten 1-bit file is stored the
        ' same way.
        FixPalette(Image)

        Image.Save(sFile, Encoder, Nothing)
        MarkAsChanged(sFile)

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub Deskew()
        Dim Command As New Atalasoft.Imaging.ImageProcessing.Document.AutoDeskewCommand
        Dim Image As AtalaImage

        Dim Encoder As New Atalasoft.Imaging.Codec.TiffEncoder(Atalasoft.Imaging.Codec.TiffCompression.Group3FaxEncoding)

        Dim sFile As String

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        sFile = CStr(Images.Item(iCurrentPage))
        Dim bmp As Bitmap = CType(System.Drawing.Image.FromFile(sFile), Bitmap)
        Image = Atalasoft.Imaging.AtalaImage.FromBitmap(bmp)
        bmp.Dispose()
        Application.DoEvents()
        Image = Command.Apply(Image).Image

        FixPalette(Image)

        Image.Save(sFile, Encoder, Nothing)
        MarkAsChanged(sFile)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only 1-bit indexed images are touched; entry 0 must end up with the higher ARGB value.
    ''' </summary>
    Public Sub FixPalette(ByRef Image As AtalaImage)
        If Image.PixelFormat = PixelFormat.Pixel1bppIndexed Then

            Dim c1 As Color = Image.Palette.GetEntry(0)
            Dim c2 As Color = Image.Palette.GetEntry(1)

            ' ToArgb is signed, so black is -16777216 and white is -1; a palette with black at 0
            ' and white at 1 gets swapped to white at 0, and InvertCommand is then applied to the
            ' image.
            If c1.ToArgb < c2.ToArgb Then
                Image.Palette.SetEntry(0, c2)
                Image.Palette.SetEntry(1, c1)

                Dim i As New Atalasoft.Imaging.ImageProcessing.Channels.InvertCommand
                i.Apply(Image)
            End If
        End If
    End Sub
#End Region

#Region "Playback and interval"
    Private Sub btnPlayPause_Click(sender As System.Object, e As System.EventArgs) Handles btnPlayPause.Click
        TogglePlay()
    End Sub

    Public Sub TogglePlay()
        If bPlaying Then
            tmrMain.Enabled = False
            gradWaiting.Visible = False

            btnPlayPause.Image = Me.picPlay.Image
            bPlaying = False
        Else
            ' A fresh deadline means a full interval passes before the first automatic advance,
            ' with the bar starting empty.
            ResetTimer()
            tmrMain.Enabled = True
            gradWaiting.Width = 0
            gradWaiting.Visible = True

            btnPlayPause.Image = Me.picPause.Image
            bPlaying = True
        End If
    End Sub

    Public Sub ShowInterval()
        Dim sInt As String

        sInt = colIntervals(iIntervalIndex).Name

        txtInterval.Text = sInt
    End Sub

    Private Sub btnDecreaseInterval_Click(sender As System.Object, e As System.EventArgs) Handles btnDecreaseInterval.Click
        ' Clamped at 1, the fastest setting.
        If iIntervalIndex > 1 Then
            iIntervalIndex -= 1
        End If

        ShowInterval()

        ' The countdown restarts even when paused; the bar is hidden then, so only its width
        ' changes.
        ResetTimer()
        UpdateWaitBar()
    End Sub

    Private Sub btnIncreaseInterval_Click(sender As System.Object, e As System.EventArgs) Handles btnIncreaseInterval.Click
        ' Clamped at the number of defined intervals, the slowest setting.
        If iIntervalIndex < colIntervals.Count Then
            iIntervalIndex += 1
        End If

        ShowInterval()

        ResetTimer()
        UpdateWaitBar()
    End Sub
#End Region

    Private Sub picClose_Click(sender As System.Object, e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

    Private Sub frmSlideshow_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The displayed image is released before the owner is told which files changed.
        imgMain.Image = Nothing
        Application.DoEvents()

        If Not Me.Owner Is Nothing Then
            ' The owner is recognised by its form Name, and only that form receives the changed
            ' list.
            If Me.Owner.Name = "frmBatchScan" Then
                Dim f As frmBatchScan = CType(CObj(Me.Owner), frmBatchScan)
                f.UpdateImages(colChanged)
            End If
        End If

        ' Saved as the index, which the Load handler reads back through Val.
        SetOptionByWorkstation("slideshow_interval", CStr(iIntervalIndex))
    End Sub

    Private Sub picMain_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Manual navigation restarts the countdown so the newly shown page stays up for a full
    ''' interval.
    ''' </summary>
    Private Sub btnPrevPage_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnPrevPage.MouseDown
        LoadPrevPage()
        ResetTimer()
        UpdateWaitBar()
    End Sub

    Private Sub btnNextPage_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btnNextPage.MouseDown
        LoadNextPage()
        ResetTimer()
        UpdateWaitBar()
    End Sub

    Public Sub MarkAsChanged(Filename As String)
        ' Collection keys are compared without regard to case, so paths differing only in case
        ' count as one entry.
        If Not colChanged.Contains(Filename) Then
            colChanged.Add(Filename, Filename)
        End If
    End Sub

    Private Sub btnRotateRight_Click(sender As System.Object, e As System.EventArgs) Handles btnRotateRight.Click
        ' The countdown is restarted only while playing, so a slow edit does not use up the
        ' current page's time.
        If bPlaying Then
            ResetTimer()
            UpdateWaitBar()
        End If

        Rotate(90)
        ' Reloaded from disk so the saved result is what appears on screen.
        LoadImage(iCurrentPage)
    End Sub

    Private Sub btnRotateLeft_Click(sender As System.Object, e As System.EventArgs) Handles btnRotateLeft.Click
        If bPlaying Then
            ResetTimer()
            UpdateWaitBar()
        End If

        ' 360 - 90 = 270 degrees, the same as a quarter turn the other way.
        Rotate(360 - 90)
        LoadImage(iCurrentPage)
    End Sub

    Private Sub btnDeskew_Click(sender As System.Object, e As System.EventArgs) Handles btnDeskew.Click
        If bPlaying Then
            ResetTimer()
            UpdateWaitBar()
        End If

        Deskew()
        LoadImage(iCurrentPage)
    End Sub

    Private Sub btnRescan_Click(sender As System.Object, e As System.EventArgs) Handles btnRescan.Click
        ' Playback is paused rather than restarted, so it stays stopped after the rescan.
        If bPlaying Then
            TogglePlay()
        End If

        Rescan()
        LoadImage(iCurrentPage)
    End Sub

    Public Sub ResetTimer()
        Me.dtNextPage = Now.AddSeconds(colIntervals(iIntervalIndex).Seconds)
    End Sub

    Public Sub Rescan()

    End Sub
End Class
End Namespace
