' Lets the user pick one of three instrument report layouts and opens the chosen one in a preview
' window. The preview button checks the radio buttons and calls the matching report method. Each
' method passes the include-inactive checkbox to its report, calls PrepareReport and then Run, and
' hands the resulting document to a new preview form placed under this form's owner. It then
' closes this dialog.
Namespace BrateNo
Public Class frmInstrumentList

    Sub DoInstrumentReport(ByVal Preview As Boolean)
        ' Processes pending window messages before the blocking report work starts.
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Dim pv As New frmPreview
        Dim rpt As New rptTableInstrument
        rpt.bIncludeInactive = Me.chkIncludeInactive.Checked
        rpt.PrepareReport()
        rpt.Run()

        pv.arView.Document = rpt.Document
        pv.Text = "Instrument List Preview"
        ' The preview is parented to this dialog's owner rather than to the dialog, so closing the
        ' dialog on the next lines leaves the preview open.
        pv.MdiParent = Me.Owner
        pv.Show()
        Me.Close()


        Cursor = Cursors.Default
    End Sub

    Sub DoInstrumentReportByDept(ByVal Preview As Boolean)
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Dim pv As New frmPreview
        Dim rpt As New rptTableDepartmentList
        rpt.bIncludeInactive = Me.chkIncludeInactive.Checked
        rpt.PrepareReport()
        rpt.Run()

        pv.arView.Document = rpt.Document
        pv.Text = "Department/Instrument List Preview"
        pv.MdiParent = Me.Owner
        pv.Show()
        Me.Close()


        Cursor = Cursors.Default
    End Sub

    Sub DoInstrumentNameReport(ByVal Preview As Boolean)
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Dim pv As New frmPreview
        Dim rpt As New rptTableInstNames
        rpt.bIncludeInactive = Me.chkIncludeInactive.Checked
        rpt.PrepareReport()
        rpt.Run()

        pv.arView.Document = rpt.Document
        pv.Text = "Instrument Name List Preview"
        pv.MdiParent = Me.Owner
        pv.Show()
        Me.Close()


        Cursor = Cursors.Default
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The radio buttons are tested in this order, and if none is checked the click does
        ' nothing.
        If radTypes.Checked Then
            'list of instrument types
            DoInstrumentReport(True)
        ElseIf radDept.Checked Then
            'instrument types by dept
            DoInstrumentReportByDept(True)
        ElseIf radNames.Checked Then
            DoInstrumentNameReport(True)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
