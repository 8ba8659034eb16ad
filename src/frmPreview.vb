' Shows an ActiveReports document in the arView viewer and adds export, email and criteria buttons
' to the viewer's own toolbar. There are two ways in. The indicator constructor hides the viewer
' behind a ProcessIndicatorControl until that control raises FinishedProcess; processFinsihed then
' runs the stored report and reveals the viewer. The criteria-only constructor leaves the caller
' to supply a report through DoPreview. Toolbar clicks are routed by the numeric Id given to each
' button in Load, so arView_ToolClick and frmPreview_Load must agree on those numbers.
Imports System.ComponentModel
Imports System.Net.Mail
Imports DataDynamics
Imports DataDynamics.ActiveReports.Export.Pdf
Imports System.IO
Imports DataDynamics.ActiveReports.Export.Rtf
Imports DataDynamics.ActiveReports.Export.Xls
Imports DataDynamics.ActiveReports.Export.Tiff
Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' Preview window whose toolbar actions all read arView.Document, so they act on whatever document
''' the viewer currently holds.
''' </summary>
Public Class frmPreview

#Region " Declarations "

    ' hold a reference to the form that will allow criteria changing.
    Private _criteriaForm As Form

    ' used to create a new instance of the _criteriaForm if it is closed.
    Private _criteriaType As Type

    ' used to raise progress events and determine when to show report
    Dim _report As ActiveReports.ActiveReport
    ''' <summary>
    ''' Not read anywhere in this class.
    ''' </summary>
    Dim _progressable As IProgressable
    ''' <summary>
    ''' Kept so processFinsihed can hide the indicator once the report has been shown.
    ''' </summary>
    Dim _indicator As ProcessIndicatorControl

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

    Private Sub frmPreview_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' MainForm is cast to frmMain here, so this handler expects the application's main form to
        ' be a frmMain.
        Dim Main As frmMain = CType(MainForm, frmMain)
        If Not (Main.fStart Is Nothing) Then
            Main.SetToolbarMode(frmMain.ToolbarSection.StartPage, frmMain.ToolbarMode.NotSpecified)
        End If
    End Sub

    Private Sub frmPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One Button variable is reused: each New gives a fresh tool, and the previous one stays
        ' in the toolbar's Tools collection.
        Dim tbButton As ActiveReports.Toolbar.Button
        Dim tbSeparator As New ActiveReports.Toolbar.Separator

        'Adding new images to viewerAR toolbar  
        arView.Toolbar.Images.Images.Add("pdf", imlTools.Images("pdf"))
        ' The keys added here are looked up again with IndexOfKey below, so a key that is missing
        ' from imlTools gives a button with no matching image index.
        arView.Toolbar.Images.Images.Add("word", imlTools.Images("word"))
        arView.Toolbar.Images.Images.Add("excel", imlTools.Images("excel"))
        arView.Toolbar.Images.Images.Add("criteria", imlTools.Images("criteria"))
        arView.Toolbar.Images.Images.Add("email", imlTools.Images("email"))
        arView.Toolbar.Images.Images.Add("tif", imlTools.Images("tif"))

        'creating a separator that the toolbar needs so it looks pretty
        arView.Toolbar.Tools.Add(tbSeparator)

        'Add new tool to the toolbar below 
        '-- Export To PDF --
        tbButton = New ActiveReports.Toolbar.Button
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.PushButton
        tbButton.ToolTip = "Export to PDF..."
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("pdf")
        ' Ids 9001 to 9006 are the values matched in arView_ToolClick; changing one here needs the
        ' same change there.
        tbButton.Id = 9001
        If Not CurrentUser.HasRights("rep_export_reports") Then
            tbButton.Enabled = False
        End If
        arView.Toolbar.Tools.Add(tbButton)

        '-- Export To Word --
        tbButton = New ActiveReports.Toolbar.Button
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.PushButton
        tbButton.ToolTip = "Export to Word..."
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("word")
        tbButton.Id = 9002
        If Not CurrentUser.HasRights("rep_export_reports") Then
            tbButton.Enabled = False
        End If
        arView.Toolbar.Tools.Add(tbButton)

        '-- Export To Excel --
        tbButton = New ActiveReports.Toolbar.Button
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.PushButton
        tbButton.ToolTip = "Export to Excel..."
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("excel")
        tbButton.Id = 9003
        If Not CurrentUser.HasRights("rep_export_reports") Then
            tbButton.Enabled = False
        End If
        arView.Toolbar.Tools.Add(tbButton)

        '-- Export to TIF --
        tbButton = New ActiveReports.Toolbar.Button
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.PushButton
        tbButton.ToolTip = "Export to TIF..."
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("tif")
        tbButton.Id = 9006
        If Not CurrentUser.HasRights("rep_export_reports") Then
            tbButton.Enabled = False
        End If
        arView.Toolbar.Tools.Add(tbButton)

        '-- Email --
        tbButton = New ActiveReports.Toolbar.Button
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.PushButton
        tbButton.ToolTip = "Email..."
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("email")
        tbButton.Id = 9005
        ' Email is checked against its own right, separate from the three export buttons.
        If Not CurrentUser.HasRights("rep_email_reports") Then
            tbButton.Enabled = False
        End If
        arView.Toolbar.Tools.Add(tbButton)


        '-- Open Criteria --
        tbButton = New ActiveReports.Toolbar.Button
        ' TwoState makes this a toggle-style button, unlike the push buttons above.
        tbButton.ButtonStyle = ActiveReports.Toolbar.ButtonStyle.TwoState
        tbButton.ToolTip = "Show Criteria..."
        tbButton.Caption = tbButton.ToolTip
        tbButton.ImageIndex = arView.Toolbar.Images.Images.IndexOfKey("criteria")
        tbButton.Id = 9004
        arView.Toolbar.Tools.Add(tbButton)

        ' Only a form built with the parameterless constructor reaches Load with no criteria form,
        ' so only there is the criteria button disabled.
        If _criteriaForm Is Nothing Then
            tbButton.Enabled = False
        End If

    End Sub

#Region " Methods "

    ''' <summary>
    ''' Sets up the deferred path: the report is stored but not run until the indicator reports that
    ''' its work has finished.
    ''' </summary>
    Public Sub New(ByVal indicator As ProcessIndicatorControl, ByVal report As ActiveReports.ActiveReport, ByVal criteriaForm As Form)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        _report = report

        ' set the indicator.
        _indicator = indicator

        _criteriaForm = criteriaForm
        _criteriaType = _criteriaForm.GetType()

        ' The handler is attached before the indicator is shown, so a finish event raised by the
        ' indicator's work reaches processFinsihed.
        AddHandler indicator.FinishedProcess, AddressOf processFinsihed

        Me.Controls.Add(indicator)

        Me.Text = _indicator.Title

        ' Centres the indicator using the form's size at construction time, before it is shown; a
        ' later resize does not move it.
        indicator.Top = (Me.Height / 2) - (indicator.Height / 2)
        indicator.Left = (Me.Width / 2) - (indicator.Width / 2)

        ' The viewer stays hidden until processFinsihed succeeds.
        arView.Visible = False
        indicator.Show()

    End Sub

    Public Sub New(ByVal criteriaForm As Form)
        ' Uses the parameterless constructor for designer setup; the criteria form is stored
        ' afterwards, so Load sees it and enables the criteria button.
        MyClass.New()

        _criteriaForm = criteriaForm
        _criteriaType = _criteriaForm.GetType()

    End Sub

    ''' <summary>
    ''' Runs on the indicator's FinishedProcess event. If Run or binding throws, the error is logged
    ''' with the window title and a toast is shown. The viewer then stays hidden and the indicator
    ''' stays visible.
    ''' </summary>
    Protected Sub processFinsihed(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        Try

            _report.Run()
            arView.Document = _report.Document
            arView.Visible = True
            _indicator.Visible = False

        Catch ex As Exception
            LogEvent("Report Error", "Unable to run report " & Me.Text)
            ShowToast("Unable to run report.  Please try again.", 4000)
        End Try

    End Sub

    ''' <summary>
    ''' The viewer is bound to Report.Document before Run is called, the reverse of the order used
    ''' in processFinsihed.
    ''' </summary>
    Public Sub DoPreview(ByVal Report As ActiveReports.ActiveReport)
        arView.Document = Report.Document
        Report.Run()
    End Sub

    Private Sub arView_ToolClick(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) Handles arView.ToolClick

        Select Case e.Tool.Id
            Case 9001
                'Export To PDF
                ExportPDF()
            Case 9002
                'Export To RTF
                ExportWord()
            Case 9003
                'Export To XLS
                ExportExcel()
            Case 9004
                ' show criteria
                If Not _criteriaForm Is Nothing Then

                    ' A closed criteria form has been disposed and cannot be shown again. A new
                    ' one is built from the saved type, which needs a public parameterless
                    ' constructor.
                    If _criteriaForm.IsDisposed Then
                        ' recreate the form if it has been disposed.
                        _criteriaForm = CType(Activator.CreateInstance(_criteriaType), Form)
                    Else
                        ' otherwise set the visible property to false to reset all controls.
                        _criteriaForm.Visible = False
                    End If

                    ' Passing MainForm makes the criteria form owned by the main window rather
                    ' than by this preview.
                    _criteriaForm.Show(MainForm)

                End If
            Case 9005
                ' email, but save first btw
                SendPDFAsEmail()
            Case 9006
                ' export to tif
                ExportTiff()
        End Select

    End Sub

    Public Sub ExportPDF()
        Dim pdfExport As New PdfExport
        Dim dlgSave As New SaveFileDialog
        dlgSave.Filter = "Adobe Reader Files (*.pdf)|*.pdf"
        dlgSave.Title = "Export Report"

        ' Cancelling the dialog does nothing; every export method below follows the same pattern.
        If dlgSave.ShowDialog = DialogResult.OK Then
            Dim strPath As String = dlgSave.FileName
            pdfExport.Options.Application = "ZENRATOR Document Pro"
            pdfExport.Options.Author = My.User.Name
            pdfExport.Options.Subject = ""
            pdfExport.Options.Title = ""
            Try
                ' Export failures are logged with the target path and shown as a toast but not
                ' rethrown, so the preview stays open.
                pdfExport.Export(arView.Document, strPath)
            Catch ex As Exception

                LogEvent("Export Error", "Unable to export report to " & strPath)
                ShowToast("Unable to export report.  Please try again.", 4000)

            End Try
        End If

    End Sub

    Public Sub ExportWord()
        Dim dlgSave As New SaveFileDialog
        Dim rtfExport As New RtfExport

        dlgSave.Filter = "Microsoft Word Document (*.doc)|*.doc"
        dlgSave.Title = "Export Report"

        If dlgSave.ShowDialog = DialogResult.OK Then
            Dim strPath As String = dlgSave.FileName

            Try
                ' RtfExport writes RTF content; only the dialog filter gives the file a .doc name.
                rtfExport.Export(arView.Document, strPath)
            Catch ex As Exception

                LogEvent("Export Error", "Unable to export report to " & strPath)
                ShowToast("Unable to export report.  Please try again.", 4000)

            End Try
        End If
    End Sub

    Public Sub ExportExcel()
        Dim dlgSave As New SaveFileDialog
        Dim xlsExport As New XlsExport

        dlgSave.Filter = "Microsoft Excel Worksheet (*.xls)|*.xls"
        dlgSave.Title = "Export Report"

        If dlgSave.ShowDialog = DialogResult.OK Then
            Dim strPath As String = dlgSave.FileName
            ' Forces the older binary Excel format to match the .xls filter.
            xlsExport.FileFormat = FileFormat.Xls97
            xlsExport.AutoRowHeight = True
            Try
                xlsExport.Export(arView.Document, strPath)
            Catch ex As Exception
                LogEvent("Export Error", "Unable to export report to " & strPath)
                ShowToast("Unable to export report.  Please try again.", 4000)
            End Try
        End If
    End Sub

    Public Sub SendAsEmail()

    End Sub

    ''' <summary>
    ''' Builds the PDF in memory instead of on disk and hands it to frmEmailImage as an attachment
    ''' named after the window title.
    ''' </summary>
    Public Sub SendPDFAsEmail()
        Dim pdfExport As New PdfExport
        Dim message As New MailMessage

        pdfExport.Options.Application = "ZENRATOR Document Pro"
        pdfExport.Options.Author = My.User.Name
        pdfExport.Options.Subject = ""
        pdfExport.Options.Title = ""

        Dim Export As New MemoryStream
        pdfExport.Export(arView.Document, Export)

        ' make sure to go to the beginning of the stream.
        Export.Position = 0
        message.Attachments.Add(New Attachment(Export, Me.Text & ".pdf", "application/pdf"))

        Dim email As New frmEmailImage
        email.Message = message
        ' text cannot be split when pure text.
        email.SupportsSplitting = False
        ' The dialog is modal, so the message and stream are released only after the user has
        ' finished with it.
        email.ShowDialog()
        email.Dispose()
        message.Dispose()

        Export.Close()

        Export.Dispose()

    End Sub

    ''' <summary>
    ''' Writes one TIFF file per page. Progress is shown in a frmProgress window, and a failed page
    ''' is logged and skipped without stopping the loop.
    ''' </summary>
    Public Sub ExportTiff()

        Dim dlgSave As New SaveFileDialog
        Dim report As ActiveReports.Document.Document

        Dim tiffExport As New TiffExport
        Dim numPages As Integer = 0
        report = New ActiveReports.Document.Document
        report = arView.Document

        dlgSave.Filter = "Tif Files (*.tif)|*.tif"
        dlgSave.Title = "Export Report"
        Dim rptPath, rptName As String
        If dlgSave.ShowDialog = DialogResult.OK Then
            rptPath = dlgSave.FileName
            ' The extension check ignores case. For C:\out\Report.TIF, basePath becomes
            ' C:\out\Report and rptName becomes Report. Without the extension, basePath keeps the
            ' full name and rptName stays Nothing, so the progress text has no report name.
            If rptPath.EndsWith(".tif", StringComparison.OrdinalIgnoreCase) Then
                rptPath = rptPath.Substring(0, rptPath.Length - 4)
                rptName = rptPath.Substring(rptPath.LastIndexOf("\") + 1, rptPath.Length - (rptPath.LastIndexOf("\") + 1))
            End If
            Dim basePath As String = rptPath
            Dim prg As New frmProgress
            prg.Show()
            prg.pbMain.Value = 0
            ' A document with no pages skips the loop but still shows the completion message.
            For Each pg As DataDynamics.ActiveReports.Document.Page In report.Pages
                numPages += 1
                ' The division gives a Double that is stored as an integer percentage, e.g. page 1
                ' of 3 gives 33.33 and the bar shows 33.
                prg.pbMain.Value = numPages / report.Pages.Count * 100
                ' Page 3 of base C:\out\Report is written to C:\out\Report-Page_3.tif.
                rptPath = basePath & "-Page_" & numPages & ".tif"
                prg.Text = prg.pbMain.Value.ToString & " % of " & rptName & " Exported"
                Try
                    ' numPages is passed as the page range, so each call writes only the current
                    ' page.
                    tiffExport.Export(arView.Document, rptPath, numPages)
                Catch ex As Exception
                    modMain.LogEvent("Export Error", "Unable to export report to " & rptPath)
                    modMain.ShowToast("Unable to export report.  Please try again.", 4000)
                End Try
                ' Lets the progress form repaint between pages, since the loop runs on the UI
                ' thread.
                Application.DoEvents()
            Next
            prg.Close()
            ' Shown after the loop even if some pages failed to export.
            MessageBox.Show("Export complete.", "Tiff Export")
        End If
    End Sub


#End Region

End Class
End Namespace
