Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Prints a document label, chosen from the label files of the resource folder, for one document
''' number or for each document from one number to another.
''' </summary>
Public Class frmPrintLabels

    Private Sub frmPrintLabels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim defaultLabel As String = GetOption("default_doc_label")

        cboLabel.Items.Clear()
        For Each nvp As NameValuePair In GetLabelList()
            cboLabel.Items.Add(nvp)
            If nvp.Value = defaultLabel Then cboLabel.SelectedItem = nvp
        Next
        If cboLabel.SelectedIndex < 0 And cboLabel.Items.Count > 0 Then cboLabel.SelectedIndex = 0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim fromDoc As String = txtFromDoc.Text.Trim
        Dim toDoc As String = txtToDoc.Text.Trim
        If toDoc = "" Then toDoc = fromDoc

        If cboLabel.SelectedIndex < 0 Then
            MessageBox.Show("Please select a label.", "Print Document Labels", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If fromDoc = "" Then
            MessageBox.Show("Please enter a document number.", "Print Document Labels", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtFromDoc.Focus()
            Exit Sub
        End If

        Dim docIDs As List(Of Integer) = GetDocIDs(fromDoc, toDoc)
        If docIDs.Count = 0 Then
            MessageBox.Show("No documents were found with those numbers.", "Print Document Labels", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim lbl As New LabelDefinition
        lbl.Open(CType(cboLabel.SelectedItem, NameValuePair).Value)

        Me.Cursor = Cursors.WaitCursor
        Try
            For Each docID As Integer In docIDs
                lbl.PrintDocLabels(docID, chkPreview.Checked, False, Nothing)
            Next
        Catch ex As Exception
            MessageBox.Show("Unable to print document labels." & Environment.NewLine & Environment.NewLine & "Error details: " & ex.Message, "Print Document Labels", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The documents numbered from fromDoc to toDoc; numbers of the same length compare as
    ''' numbers do, so "1005" to "1010" gives the six documents between.
    ''' </summary>
    Private Function GetDocIDs(ByVal fromDoc As String, ByVal toDoc As String) As List(Of Integer)
        Dim ids As New List(Of Integer)
        Dim cmd As New OleDbCommand("SELECT DocID FROM Documents WHERE DocNumber >= ? AND DocNumber <= ? ORDER BY DocNumber", conMain)
        cmd.Parameters.AddWithValue("@FromDoc", fromDoc)
        cmd.Parameters.AddWithValue("@ToDoc", toDoc)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        While dr.Read
            ids.Add(CInt(dr("DocID")))
        End While
        dr.Close()
        cmd.Dispose()
        Return ids
    End Function
End Class
End Namespace
