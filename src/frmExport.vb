Imports System.Data.OleDb
Imports BrateNo.Export

Namespace BrateNo
''' <summary>
''' Exports the documents of the start page's list (Docs, document IDs) to a folder, in the
''' format the import reads, through Export.Exporter. Departments ticked in the department filter
''' are left out; when classes are ticked in the class filter, only documents of those classes go.
''' sStartDate and sEndDate are the record dates the list covers.
''' </summary>
Public Class frmExport

    Public Docs As Collection
    Public sStartDate As String
    Public sEndDate As String

    Private _deptFilter As String
    Private _classFilter As String

    Private Sub frmExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim count As Integer = 0
        If Docs IsNot Nothing Then count = Docs.Count

        lblDocuments.Text = count & " document(s) in the list"
        If sStartDate & "" <> "" Or sEndDate & "" <> "" Then
            lblDates.Text = "Recorded from " & sStartDate & " to " & sEndDate
        Else
            lblDates.Text = ""
        End If
        btnExport.Enabled = (count > 0)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        dlgFolder.SelectedPath = txtFolder.Text
        If dlgFolder.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = dlgFolder.SelectedPath
        End If
    End Sub

    Private Sub linkDeptFilter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkDeptFilter.LinkClicked
        Dim frm As New frmExportDeptFilter
        frm.FilterList = _deptFilter
        frm.ShowDialog(Me)
        _deptFilter = frm.FilterList
    End Sub

    Private Sub linkClassFilter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClassFilter.LinkClicked
        Dim frm As New frmExportClassFilter
        frm.ClassFilterList = _classFilter
        frm.ShowDialog(Me)
        _classFilter = frm.ClassFilterList
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim folder As String = txtFolder.Text.Trim
        If folder = "" Then
            MessageBox.Show("Please choose the folder to export to.", "Export Documents", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtFolder.Focus()
            Exit Sub
        End If
        IO.Directory.CreateDirectory(folder)

        Dim exp As New Exporter
        exp.ExportData = chkData.Checked
        exp.ExportImages = chkImages.Checked
        exp.IncludeParties = chkParties.Checked
        exp.IncludeLegals = chkLegals.Checked
        exp.IncludeRelating = chkRelating.Checked
        exp.IncludeExtended = chkExtended.Checked

        Dim con As New OleDbConnection(DBConStr)
        Dim exported As Integer = 0
        con.Open()

        Me.Cursor = Cursors.WaitCursor
        btnExport.Enabled = False
        pbExport.Maximum = Docs.Count
        pbExport.Value = 0

        Try
            For Each item As Object In Docs
                Dim docID As Integer = CInt(Val(item & ""))
                If IncludeDocument(docID, con) Then
                    Dim trans As OleDbTransaction = con.BeginTransaction
                    Try
                        exp.ExportDoc(docID, con, folder, trans)
                        trans.Commit()
                        exported += 1
                    Catch
                        trans.Rollback()
                        Throw
                    End Try
                End If
                pbExport.Value += 1
                Application.DoEvents()
            Next
            MessageBox.Show(exported & " document(s) exported.", "Export Documents", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("The export stopped: " & ex.Message, "Export Documents", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            con.Close()
            con.Dispose()
            Me.Cursor = Cursors.Default
            btnExport.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' False for a document of an excluded department, or, with a class filter set, for one with
    ''' none of the chosen classes.
    ''' </summary>
    Private Function IncludeDocument(ByVal docID As Integer, ByVal con As OleDbConnection) As Boolean
        Dim cmd As New OleDbCommand("SELECT DepartmentID FROM Documents WHERE DocID = ?", con)
        cmd.Parameters.AddWithValue("@DocID", docID)
        Dim deptID As String = CStr(Val(cmd.ExecuteScalar & ""))
        cmd.Dispose()

        If _deptFilter & "" <> "" Then
            If Array.IndexOf(_deptFilter.Split(","c), deptID) >= 0 Then Return False
        End If

        If _classFilter & "" <> "" Then
            Dim classes As String() = _classFilter.Split(","c)
            Dim found As Boolean = False
            cmd = New OleDbCommand("SELECT ClassID FROM DocClasses WHERE DocID = ?", con)
            cmd.Parameters.AddWithValue("@DocID", docID)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            While dr.Read
                If Array.IndexOf(classes, CStr(dr("ClassID") & "")) >= 0 Then found = True
            End While
            dr.Close()
            cmd.Dispose()
            If Not found Then Return False
        End If

        Return True
    End Function
End Class
End Namespace
