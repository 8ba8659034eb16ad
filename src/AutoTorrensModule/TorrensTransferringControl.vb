Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' Confirms a transfer: shows the certificate transferred from and lets the clerk choose
    ''' which of its memorials carry over. Memorials the new certificate already has are left
    ''' unchecked. A certificate that is already cancelled cannot be transferred again.
    ''' </summary>
    Public Class TorrensTransferringControl

        Private _transfer As ITorrensTransfer
        Private _memorials As New List(Of ITorrensMemorial)
        Private _resultIsOK As Boolean

        Public Event CloseTransferDialog As EventHandler(Of TorrensEventArgs(Of ITorrensTransfer))

        Public Sub New(ByVal transfer As ITorrensTransfer, ByVal currentMemorials As IEnumerable(Of ITorrensMemorial))
            InitializeComponent()
            _transfer = transfer
            Dim source As ITorrensCertificate = transfer.TransferredFromCertificate
            Dim present As New List(Of String)(From m In currentMemorials Select m.DocumentNumber)

            lblSource.Text = String.Format("Certificate {0}{1}{2}Owner: {3}{2}Volume {4}, page {5}", source.Number,
                                           If(source.RecordDate.HasValue, " of " & source.RecordDate.Value.ToShortDateString, ""), Environment.NewLine,
                                           source.OwnerName, source.Volume, source.Page)
            If source.Status = TorrensStatus.Cancelled Then
                lblSource.Text &= Environment.NewLine & "This certificate is already cancelled and cannot be transferred."
                btnOK.Enabled = False
            End If

            For Each memorial As ITorrensMemorial In source.Memorials.OrderBy(Function(m) m.SortOrder)
                _memorials.Add(memorial)
                clbMemorials.Items.Add(memorial.DocumentNumber & "  " & memorial.InstrumentType & "  " & memorial.RunningFavor,
                                       Not present.Contains(memorial.DocumentNumber))
            Next
        End Sub

        ''' <summary>
        ''' True when the clerk confirmed the transfer.
        ''' </summary>
        Public ReadOnly Property ResultIsOK As Boolean
            Get
                Return _resultIsOK
            End Get
        End Property

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            _transfer.CarriedMemorials.Clear()
            For Each index As Integer In clbMemorials.CheckedIndices
                _transfer.CarriedMemorials.Add(_memorials(index))
            Next
            _resultIsOK = True
            RaiseEvent CloseTransferDialog(Me, New TorrensEventArgs(Of ITorrensTransfer)(_transfer))
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            _resultIsOK = False
            RaiseEvent CloseTransferDialog(Me, New TorrensEventArgs(Of ITorrensTransfer)(_transfer))
        End Sub

    End Class
End Namespace
