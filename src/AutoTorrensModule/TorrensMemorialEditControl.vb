Imports MarriageLicenseModule.Data
Imports AutoTorrensModule.Domain

Namespace AutoTorrensModule
    ''' <summary>
    ''' Edits one memorial. The document number looks up the recorded document to fill in its
    ''' dates, instrument, consideration and grantees. OK hands the memorial back through
    ''' EditComplete and closes the window.
    ''' </summary>
    Public Class TorrensMemorialEditControl

        Private _memorial As ITorrensMemorial

        Public Event EditComplete As EventHandler(Of TorrensEventArgs(Of ITorrensMemorial))

        Public Sub New(ByVal e As TorrensMemorialEventArgs)
            InitializeComponent()
            _memorial = e.Memorial
            txtDocumentNumber.Text = _memorial.DocumentNumber
            txtInstrumentType.Text = _memorial.InstrumentType
            txtRecordDate.Text = DateText(_memorial.RecordDate)
            txtDocumentDate.Text = DateText(_memorial.DocumentDate)
            txtConsideration.Text = If(_memorial.Consideration.HasValue, _memorial.Consideration.Value.ToString("0.00"), String.Empty)
            txtSortOrder.Text = CStr(_memorial.SortOrder)
            txtSignature.Text = _memorial.Signature
            txtRunningFavor.Text = _memorial.RunningFavor
            txtNotes.Text = _memorial.Notes
        End Sub

        Private Shared Function DateText(ByVal value As Date?) As String
            If Not value.HasValue Then Return String.Empty
            Return value.Value.ToShortDateString
        End Function

        Private Sub btnLookUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLookUp.Click
            Dim found As TorrensMemorial = DataController.Documents.GetMemorialForDocument(txtDocumentNumber.Text)
            If found Is Nothing Then
                MessageBox.Show(txtDocumentNumber.Text & " is not a recorded document number.", "Memorial", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            _memorial.DocumentId = found.DocumentId
            txtDocumentNumber.Text = found.DocumentNumber
            txtInstrumentType.Text = found.InstrumentType
            txtRecordDate.Text = DateText(found.RecordDate)
            txtDocumentDate.Text = DateText(found.DocumentDate)
            txtConsideration.Text = If(found.Consideration.HasValue, found.Consideration.Value.ToString("0.00"), String.Empty)
            txtRunningFavor.Text = found.RunningFavor
        End Sub

        ''' <summary>
        ''' A number typed without looking it up is still matched to its document.
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            If txtDocumentNumber.Text.Trim = String.Empty Then
                MessageBox.Show("A document number is required.", "Memorial", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If txtDocumentNumber.Text.Trim <> _memorial.DocumentNumber OrElse _memorial.DocumentId <= 0 Then
                _memorial.DocumentId = DataController.Documents.GetDocumentIdFromNumber(txtDocumentNumber.Text)
            End If
            _memorial.DocumentNumber = txtDocumentNumber.Text.Trim
            _memorial.InstrumentType = txtInstrumentType.Text.Trim
            _memorial.RecordDate = DbValue.ParseDate(txtRecordDate.Text)
            _memorial.DocumentDate = DbValue.ParseDate(txtDocumentDate.Text)
            _memorial.Consideration = If(IsNumeric(txtConsideration.Text), CDec(txtConsideration.Text), CType(Nothing, Decimal?))
            _memorial.SortOrder = CInt(Val(txtSortOrder.Text))
            _memorial.Signature = txtSignature.Text.Trim
            _memorial.RunningFavor = txtRunningFavor.Text.Trim
            _memorial.Notes = txtNotes.Text.Trim
            RaiseEvent EditComplete(Me, New TorrensEventArgs(Of ITorrensMemorial)(_memorial))
            CloseWindow()
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            CloseWindow()
        End Sub

        Private Sub CloseWindow()
            Dim window As Form = Me.FindForm
            If window IsNot Nothing Then window.Close()
        End Sub

    End Class
End Namespace
