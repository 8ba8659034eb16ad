Imports MarriageLicenseModule.Data
Imports AutoTorrensModule.Domain

Namespace AutoTorrensModule
    ''' <summary>
    ''' The certificate list on the start page, with the memorials as the detail rows. A
    ''' double-click on a certificate opens it.
    ''' </summary>
    Public Class TorrensGridControl
        Inherits MarriageLicenseModule.ModuleGridControl

        Public Event TorrensSelected As EventHandler(Of SelectedTorrensEventArgs)
        Public Event MemorialSelected As EventHandler(Of TorrensEventArgs(Of Integer))

        ''' <summary>
        ''' Shows the certificates the filter finds (the name follows the licence list's).
        ''' </summary>
        Public Sub FilterLicenses(ByVal filter As Filter)
            Try
                BindData(DataController.Torrens.Search(filter), "Certificates", "CertificateMemorials", "Memorials",
                         New Dictionary(Of String, String) From {{"CertificateNumber", "Certificate Number"}, {"CertificateDate", "Certificate Date"},
                                                                 {"Owner", "Owner"}, {"StatusText", "Status"}, {"Volume", "Volume"}, {"Page", "Page"},
                                                                 {"FileNumber", "File Number"}, {"CancelledDate", "Cancelled"}},
                         New Dictionary(Of String, String) From {{"DocumentNumber", "Document Number"}, {"InstrumentType", "Instrument"},
                                                                 {"RecordDateTime", "Recorded"}, {"RunningFavor", "Running in Favor of"}})
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
            End Try
        End Sub

        Protected Overrides Sub OnRowOpened(ByVal row As DataRow, ByVal isDetail As Boolean)
            If isDetail Then
                RaiseEvent MemorialSelected(Me, New TorrensEventArgs(Of Integer)(DbValue.Int(row, "MemorialID")))
            Else
                Dim certificate As ITorrensCertificate = DataController.Torrens.GetById(DbValue.Int(row, "CertificateID"))
                If certificate IsNot Nothing Then RaiseEvent TorrensSelected(Me, New SelectedTorrensEventArgs(certificate))
            End If
        End Sub

    End Class
End Namespace
