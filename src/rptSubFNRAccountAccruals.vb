Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptSubFNRAccountAccruals
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only when disposing is True, so a finalizer-driven call
        ' skips them.
        If disposing Then
            ' components can be Nothing, so it is checked before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base report is disposed last, after the owned components, whichever value disposing
        ' has.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' The page header and footer have zero height, so they take no space.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail1 prints one 0.1875-inch row per record, bound to AccountNumber, Name, Total, RecPaid
    ''' and POAApp; the three amounts are right-aligned and take their formats from the resource
    ''' file.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptSubFNRAccountAccruals))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.txtName = New DataDynamics.ActiveReports.TextBox()
        Me.txtAcctNum = New DataDynamics.ActiveReports.TextBox()
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox()
        Me.txtPaid = New DataDynamics.ActiveReports.TextBox()
        Me.txtPOA = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.txtGrandTotal = New DataDynamics.ActiveReports.TextBox()
        Me.txtTotalPaid = New DataDynamics.ActiveReports.TextBox()
        Me.txtTotalPOA = New DataDynamics.ActiveReports.TextBox()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPOA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtAcctNum, Me.txtTotal, Me.txtPaid, Me.txtPOA})
        Me.Detail1.Height = 0.1875!
        Me.Detail1.Name = "Detail1"
        '
        'txtName
        '
        Me.txtName.DataField = "Name"
        Me.txtName.Height = 0.1875!
        Me.txtName.Left = 1.854!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtName.Text = Nothing
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 1.969!
        '
        'txtAcctNum
        '
        Me.txtAcctNum.DataField = "AccountNumber"
        Me.txtAcctNum.Height = 0.1875!
        Me.txtAcctNum.Left = 0.0!
        Me.txtAcctNum.Name = "txtAcctNum"
        Me.txtAcctNum.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtAcctNum.Text = Nothing
        Me.txtAcctNum.Top = 0.0!
        Me.txtAcctNum.Width = 1.792!
        '
        'txtTotal
        '
        Me.txtTotal.DataField = "Total"
        Me.txtTotal.Height = 0.188!
        Me.txtTotal.Left = 3.963!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtTotal.Text = Nothing
        Me.txtTotal.Top = 0.0!
        Me.txtTotal.Width = 0.782!
        '
        'txtPaid
        '
        Me.txtPaid.DataField = "RecPaid"
        Me.txtPaid.Height = 0.188!
        Me.txtPaid.Left = 5.193!
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.OutputFormat = resources.GetString("txtPaid.OutputFormat")
        Me.txtPaid.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtPaid.Text = Nothing
        Me.txtPaid.Top = 0.0!
        Me.txtPaid.Width = 0.782!
        '
        'txtPOA
        '
        Me.txtPOA.DataField = "POAApp"
        Me.txtPOA.Height = 0.188!
        Me.txtPOA.Left = 6.4375!
        Me.txtPOA.Name = "txtPOA"
        Me.txtPOA.OutputFormat = resources.GetString("txtPOA.OutputFormat")
        Me.txtPOA.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtPOA.Text = Nothing
        Me.txtPOA.Top = 0.0!
        Me.txtPOA.Width = 0.782!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPage
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.933!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.Label1.Text = "Total Received"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.173!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.Label2.Text = "Paid on Receipt"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.8125!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.3125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.Label3.Text = "Applied from POA"
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 0.9375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label4, Me.txtGrandTotal, Me.txtTotalPaid, Me.txtTotalPOA})
        Me.GroupFooter1.Height = 0.188!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label4
        '
        Me.Label4.Height = 0.188!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.104!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-f" & _
            "amily: Tahoma"
        Me.Label4.Text = "Total:"
        Me.Label4.Top = 0.0!
        Me.Label4.Width = 2.719!
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.DataField = "Total"
        Me.txtGrandTotal.Height = 0.188!
        Me.txtGrandTotal.Left = 3.963!
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.OutputFormat = resources.GetString("txtGrandTotal.OutputFormat")
        Me.txtGrandTotal.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-f" & _
            "amily: Tahoma"
        Me.txtGrandTotal.SummaryGroup = "GroupHeader1"
        Me.txtGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtGrandTotal.Text = Nothing
        Me.txtGrandTotal.Top = 0.0!
        Me.txtGrandTotal.Width = 0.782!
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.DataField = "RecPaid"
        Me.txtTotalPaid.Height = 0.188!
        Me.txtTotalPaid.Left = 5.193!
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.OutputFormat = resources.GetString("txtTotalPaid.OutputFormat")
        Me.txtTotalPaid.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-f" & _
            "amily: Tahoma"
        Me.txtTotalPaid.SummaryGroup = "GroupHeader1"
        Me.txtTotalPaid.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtTotalPaid.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTotalPaid.Text = Nothing
        Me.txtTotalPaid.Top = 0.0!
        Me.txtTotalPaid.Width = 0.782!
        '
        'txtTotalPOA
        '
        Me.txtTotalPOA.DataField = "POAApp"
        Me.txtTotalPOA.Height = 0.188!
        Me.txtTotalPOA.Left = 6.4375!
        Me.txtTotalPOA.Name = "txtTotalPOA"
        Me.txtTotalPOA.OutputFormat = resources.GetString("txtTotalPOA.OutputFormat")
        Me.txtTotalPOA.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-f" & _
            "amily: Tahoma"
        Me.txtTotalPOA.SummaryGroup = "GroupHeader1"
        Me.txtTotalPOA.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtTotalPOA.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTotalPOA.Text = Nothing
        Me.txtTotalPOA.Top = 0.0!
        Me.txtTotalPOA.Width = 0.782!
        '
        'rptSubFNRAccountAccruals
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.364583!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic" & _
                    "", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPOA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' GroupHeader1 repeats on every page so the column labels stay with long lists, and the three
    ''' totals name it as their summary group.
    ''' </summary>
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' GroupFooter1 prints after the detail rows of its group, with the bold "Total:" label and the
    ''' three sums lined up under their columns.
    ''' </summary>
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    ''' <summary>
    ''' txtAcctNum sits at Left 0.0 and txtName at 1.854, so the account number is the first column
    ''' although txtName is declared first.
    ''' </summary>
    Friend WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAcctNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPaid As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Each heading label sits slightly left of the amount box it heads: Label1 at 3.933 over
    ''' txtTotal at 3.963, and Label3 at 6.3125 over txtPOA at 6.4375.
    ''' </summary>
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPOA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' txtGrandTotal, txtTotalPaid and txtTotalPOA sum the same data fields as txtTotal, txtPaid
    ''' and txtPOA, so a renamed field must change in both places.
    ''' </summary>
    Friend WithEvents txtGrandTotal As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' SummaryRunning.All with SummaryType.GrandTotal accumulates across every record rather than
    ''' resetting.
    ''' </summary>
    Friend WithEvents txtTotalPaid As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalPOA As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
