Namespace BrateNo
''' <summary>
''' Lists the saved report definitions of one report type; SelectedReport is the ID of the one
''' picked.
''' </summary>
Public Class frmReportList

    Private _selectedReport As Integer

    Public ReadOnly Property SelectedReport() As Integer
        Get
            Return _selectedReport
        End Get
    End Property

    Public Sub LoadList(ByVal reportType As Integer)
        Dim dx As New ServerDataDC
        Dim q = From d In dx.ReportDefinitions Where d.ReportType = reportType Order By d.Name Select d
        Dim itm As ListViewItem

        lvwReports.BeginUpdate()
        lvwReports.Items.Clear()
        For Each def In q
            itm = New ListViewItem(def.Name & "")
            itm.SubItems.Add(def.Description & "")
            itm.Tag = def.ReportDefinitionID
            lvwReports.Items.Add(itm)
        Next
        lvwReports.EndUpdate()
    End Sub

    Private Sub lvwReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwReports.SelectedIndexChanged
        btnOK.Enabled = (lvwReports.SelectedItems.Count = 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OpenSelected()
    End Sub

    Private Sub lvwReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwReports.DoubleClick
        OpenSelected()
    End Sub

    Private Sub OpenSelected()
        If lvwReports.SelectedItems.Count = 1 Then
            _selectedReport = CInt(lvwReports.SelectedItems(0).Tag)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
End Namespace
