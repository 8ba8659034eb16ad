Imports MarriageLicenseModule
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace BrateNo
''' <summary>
''' Edits the marriage report definitions: the name, the layout file of the licence layouts, and
''' the printer each report uses on this workstation.
''' </summary>
Public Class frmMarriageReportDefinition

    Private _items As List(Of MarriageReportItem)
    Private _printers As New Dictionary(Of MarriageReportItem, String)
    Private _shown As MarriageReportItem

    Private Sub frmMarriageReportDefinition_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        cboPrinter.Items.Add("(default printer)")
        For Each printerName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboPrinter.Items.Add(printerName)
        Next
        _items = MarriageDataFactory.GetReportItems()
        For Each item As MarriageReportItem In _items
            _printers(item) = PrinterSetting(item)
            lstReports.Items.Add(item)
        Next
        If lstReports.Items.Count > 0 Then lstReports.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Custom reports keep their printer on the definition; the others in the workstation option
    ''' their report type names.
    ''' </summary>
    Private Shared Function PrinterSetting(ByVal item As MarriageReportItem) As String
        If item.TypeOfReport = ReportType.Marriage_Custom Then Return item.PrinterDefintionByWorkstation(GetMachineName())
        Return GetOptionByWorkstation(PrinterOptionKeys.Keys(item.TypeOfReport))
    End Function

    Private Shared Function HasLayoutFile(ByVal item As MarriageReportItem) As Boolean
        Return item.TypeOfReport <> ReportType.Marriage_Application AndAlso item.TypeOfReport <> ReportType.Marriage_Errors
    End Function

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstReports.SelectedIndexChanged
        KeepEdits()
        _shown = TryCast(lstReports.SelectedItem, MarriageReportItem)
        If _shown Is Nothing Then Return
        txtName.Text = _shown.Name
        txtDesignFile.Text = _shown.DesignFile
        txtDesignFile.Enabled = HasLayoutFile(_shown)
        btnBrowse.Enabled = HasLayoutFile(_shown)
        Dim printer As New PrinterDefinition
        printer.SetValue(_printers(_shown))
        cboPrinter.SelectedIndex = Math.Max(cboPrinter.Items.IndexOf(printer.PrinterName & ""), 0)
    End Sub

    Private Sub KeepEdits()
        If _shown Is Nothing Then Return
        _shown.Name = txtName.Text.Trim
        _shown.DesignFile = txtDesignFile.Text.Trim
        Dim printer As New PrinterDefinition
        printer.PrinterName = If(cboPrinter.SelectedIndex > 0, CStr(cboPrinter.SelectedItem), String.Empty)
        printer.PaperSource = String.Empty
        printer.PaperSize = String.Empty
        _printers(_shown) = If(printer.PrinterName = String.Empty, String.Empty, printer.GetValue)
    End Sub

    ''' <summary>
    ''' A file in the resource path's Marriage folder is kept by name, any other by full path.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Dim folder As String = GetOption("resource_path") & "\Marriage"
        dlgOpen.InitialDirectory = folder
        If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
            Dim fileName As String = dlgOpen.FileName
            If IO.Path.GetDirectoryName(fileName).Equals(IO.Path.GetFullPath(folder), StringComparison.OrdinalIgnoreCase) Then
                fileName = IO.Path.GetFileName(fileName)
            End If
            txtDesignFile.Text = fileName
        End If
    End Sub

    Private Sub btnOkay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOkay.Click
        KeepEdits()
        For Each item As MarriageReportItem In _items
            If item.TypeOfReport = ReportType.Marriage_Custom Then
                item.SetPrinterForWorkstation(GetMachineName(), _printers(item))
            ElseIf _printers(item) <> PrinterSetting(item) Then
                SetOptionByWorkstation(PrinterOptionKeys.Keys(item.TypeOfReport), _printers(item))
            End If
        Next
        MarriageDataFactory.SaveReportItems(_items)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
End Namespace
