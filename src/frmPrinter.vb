' Lets the user pick a printer, paper source and paper size, starting from a PrinterDefinition and
' writing the choices back to it on OK. Choosing a printer refills the source and size lists from
' that printer's settings. Assign PrinterDef before the form loads, because Load copies its values
' into the combo boxes. Cancel closes without changing it.
Imports System.Drawing.Printing

Namespace BrateNo
Public Class frmPrinter
    Private mPrintDef As New PrinterDefinition

    Private Sub frmPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadPrinters()
        ' Set the printer before the source and size. Selecting a matching printer can raise
        ' SelectedIndexChanged, which refills both lists and would wipe earlier values.
        Me.cboPrinters.Text = mPrintDef.PrinterName
        Me.cboPaperSources.Text = mPrintDef.PaperSource
        Me.cboPaperSizes.Text = mPrintDef.PaperSize
    End Sub

    Public Sub LoadPrinters()
        Dim p As String

        cboPrinters.Items.Clear()
        For Each p In PrinterSettings.InstalledPrinters
            cboPrinters.Items.Add(p)
        Next
    End Sub
    Public Sub LoadPaperSources()
        Dim Ps As PaperSource
        Dim pSet As New PrinterSettings

        cboPaperSources.Items.Clear()
        ' A new PrinterSettings starts on the default printer, so naming the chosen printer makes
        ' PaperSources list that printer's trays.
        pSet.PrinterName = cboPrinters.Text
        For Each Ps In pSet.PaperSources
            cboPaperSources.Items.Add(Ps.SourceName)
        Next
        ' Only the source list gets a default selection. The size text stays empty until set or
        ' chosen.
        If cboPaperSources.Items.Count > 0 Then
            cboPaperSources.SelectedIndex = 0
        End If
    End Sub
    Public Sub LoadPaperSizes()
        Dim Ps As PaperSize
        Dim pSet As New PrinterSettings

        cboPaperSizes.Items.Clear()
        pSet.PrinterName = cboPrinters.Text
        For Each Ps In pSet.PaperSizes
            cboPaperSizes.Items.Add(Ps.PaperName)
        Next
    End Sub
    Private Sub cboPrinters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinters.SelectedIndexChanged
        Me.LoadPaperSources()
        Me.LoadPaperSizes()
    End Sub

    Public Property PrinterDef() As PrinterDefinition
        Get
            Return mPrintDef
        End Get
        Set(ByVal value As PrinterDefinition)
            mPrintDef = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        mPrintDef.PrinterName = Me.cboPrinters.Text
        mPrintDef.PaperSource = Me.cboPaperSources.Text
        mPrintDef.PaperSize = Me.cboPaperSizes.Text
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
