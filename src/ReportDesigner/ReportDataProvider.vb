' Turns domain certificates and transfers into flat, read-only report objects whose properties a
' data-driven report designer binds to. The TorrensReport constructor captures the certificate and
' looks up the cancelling certificate's number once. It then wraps each memorial and transfer in
' its own child report object, and Convert applies this to a whole sequence. Fieldnames lists the
' public properties by reflection, so adding a public property exposes a new report field.
' ChildReports returns template instances keyed by the names of the matching list properties.
' TorrensTransferReport fills in its source certificate through the data controller when only its
' number is known.
Imports AutoTorrensModule.Domain

Namespace BrateNo.ReportDesigner
  <Serializable()> _
  Public Class TorrensReport
    Implements IReportable

#Region "Fields, Constructor with Core Properties"

    Private _certificate As ITorrensCertificate
    ''' <summary>
    ''' Filled once in the constructor, one wrapper per domain memorial, in the certificate's order.
    ''' </summary>
    Private _memorialReports As New List(Of TorrensMemorialReport)
    Private _transferReports As New List(Of TorrensTransferReport)
    Private _cancelledByNumber As String = String.Empty

    Public ReadOnly Property Memorials() As System.Collections.IList
      Get
        ' Sorts in place on every read, so the order depends on how TorrensMemorialReport
        ' compares. List.Sort raises InvalidOperationException if the elements cannot be compared.
        _memorialReports.Sort()
        Return _memorialReports
      End Get
    End Property

    Public ReadOnly Property Transfers() As System.Collections.IList
      Get
        ' Unlike Memorials, this list is returned unsorted, in the order certificate.Transfers
        ' yielded.
        Return _transferReports
      End Get
    End Property

    ''' <summary>
    ''' Constructor Method
    ''' </summary>
    ''' <param name="certificate">Requires an instance of ITorrensCertificate</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal certificate As ITorrensCertificate)
      _certificate = certificate
      ' Done once here, so CancelledByCertificateNumber returns a cached value. The certificate
      ' must not be Nothing, because it is dereferenced immediately.
      _cancelledByNumber = AutoTorrensModule.DataController.Torrens.GetTorrensNumber(_certificate.CancelledByCertificateId)
      For Each memo In certificate.Memorials
        _memorialReports.Add(New TorrensMemorialReport(memo))
      Next

      For Each transfer In certificate.Transfers
        _transferReports.Add(New TorrensTransferReport(transfer))
      Next

    End Sub
#End Region

    Public ReadOnly Property Number() As String
      Get
        Return _certificate.Number
      End Get
    End Property

    Public ReadOnly Property CertificateDate() As String
      Get
        ' ToShortDateString follows the current culture. A missing record date gives "" rather
        ' than a placeholder date.
        If _certificate.RecordDate.HasValue Then Return _certificate.RecordDate.Value.ToShortDateString
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property CertificateDateSuffixed() As String
      Get
        If _certificate.RecordDate.HasValue Then
          ' "MMMM" is the full month name in the current culture. The result reads "<month> <day>,
          ' <year>", where the day is the Suffixed text of the day number, e.g. day 3 becomes the
          ' Suffixed form of 3.
          Dim month As String = _certificate.RecordDate.Value.ToString("MMMM")
          Dim dayOfMonth As Integer = _certificate.RecordDate.Value.Day
          Dim year As Integer = _certificate.RecordDate.Value.Year

          Return String.Format("{0} {1}, {2}", month, dayOfMonth.Suffixed, year)
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property CertificateDateDaySuffixed() As String
      Get
        If _certificate.RecordDate.HasValue Then
          Dim dayOfMonth As Integer = _certificate.RecordDate.Value.Day
          ' Only the Suffixed day text, without month or year, for layouts that spell the date out
          ' in parts.
          Return dayOfMonth.Suffixed
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property CertificateType() As String
      Get
        Return _certificate.CertificateType
      End Get
    End Property

    Public ReadOnly Property DeedNumber() As String
      Get
        ' A certificate without a deed document yields "" so bound text boxes stay blank instead
        ' of failing.
        If _certificate.DeedDocument IsNot Nothing Then Return _certificate.DeedDocument.Number
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerName() As String
      Get
        ' Read straight from the certificate, so it is available even when the Owner object is
        ' absent. The address fields below are not.
        Return _certificate.OwnerName
      End Get
    End Property

    Public ReadOnly Property OwnerAddress() As String
      Get
        ' Each Owner-based field returns "" when Owner is Nothing. That keeps a partly filled
        ' certificate printable.
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.Address
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerCity() As String
      Get
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.City
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerCounty() As String
      Get
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.County
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerStateAbbreviation() As String
      Get
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.StateAbbreviation
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerState() As String
      Get
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.StateName
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OwnerZip() As String
      Get
        If _certificate.Owner IsNot Nothing Then Return _certificate.Owner.Zip
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property Status() As String
      Get
        ' The text form of whatever Status holds.
        Return _certificate.Status.ToString
      End Get
    End Property

    Public ReadOnly Property FileNumber() As String
      Get
        Return _certificate.FileNumber
      End Get
    End Property

    Public ReadOnly Property Volume() As String
      Get
        Return _certificate.Volume
      End Get
    End Property

    Public ReadOnly Property Page() As String
      Get
        Return _certificate.Page
      End Get
    End Property

    Public ReadOnly Property CancelledDate() As Date
      Get
        ' An uncancelled certificate reports today's date here. Use CancelledDateText, which is ""
        ' in that case, to tell the two apart.
        If _certificate.CancelledDate.HasValue Then Return _certificate.CancelledDate.Value
        Return Today
      End Get
    End Property

    Public ReadOnly Property Notes() As String
      Get
        Return _certificate.Notes
      End Get
    End Property

    Public ReadOnly Property CancelledDateText() As String
      Get
        ' Produces the same "<month> <Suffixed day>, <year>" text as CancelledDateSuffixed.
        If _certificate.CancelledDate.HasValue Then
          Dim month As String = _certificate.CancelledDate.Value.ToString("MMMM")
          Dim dayOfMonth As Integer = _certificate.CancelledDate.Value.Day
          Dim year As Integer = _certificate.CancelledDate.Value.Year

          Return String.Format("{0} {1}, {2}", month, dayOfMonth.Suffixed, year)
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property CancelledDateSuffixed() As String
      Get
        If _certificate.CancelledDate.HasValue Then
          Dim month As String = _certificate.CancelledDate.Value.ToString("MMMM")
          Dim dayOfMonth As Integer = _certificate.CancelledDate.Value.Day
          Dim year As Integer = _certificate.CancelledDate.Value.Year

          Return String.Format("{0} {1}, {2}", month, dayOfMonth.Suffixed, year)
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property CancelledByCertificateNumber() As String
      Get
        Return _cancelledByNumber
      End Get
    End Property

    Public ReadOnly Property Legal() As String
      Get
        Return _certificate.LegalDescription
      End Get
    End Property

    Public ReadOnly Property ConsiderationType() As String
      Get
        Return _certificate.ConsiderationType
      End Get
    End Property

    ''' <summary>
    ''' Builds one TorrensReport per certificate. Each construction performs its own cancelled-by
    ''' lookup, so n certificates cause n lookups. The result is returned as a non-generic IList for
    ''' report binding.
    ''' </summary>
    Public Shared Function Convert(ByVal listOfConvertibles As IEnumerable(Of ITorrensCertificate)) As System.Collections.IList
      Dim reportResults As New List(Of TorrensReport)

      For Each cert In listOfConvertibles
        reportResults.Add(New TorrensReport(cert))
      Next

      Return reportResults
    End Function

    ''' <summary>
    ''' Returns a list of available fields by this class to be used in data driven reports
    ''' </summary>
    ''' <value>Read-only value returning a List(Of String)</value>
    Public ReadOnly Property Fieldnames() As List(Of String) Implements IReportable.Fieldnames
      Get
        Dim fields As New List(Of String)

        ' GetProperties with no arguments returns the public properties, instance and shared.
        ' Fieldnames itself is therefore listed, while the Protected ChildReports is not. The
        ' returned order is not guaranteed.
        For Each item In GetType(TorrensReport).GetProperties
          fields.Add(item.Name)
        Next

        Return fields
      End Get
    End Property

    Protected ReadOnly Property ChildReports() As Dictionary(Of String, IReportable) Implements IReportable.ChildReports
      Get
        ' A fresh dictionary is built on each read. Its keys match the Memorials and Transfers
        ' property names so the designer can pair them.
        Dim childDict As New Dictionary(Of String, IReportable)

        'memorials is a list of related child reports keyed on "Memorials"
        childDict.Add("Memorials", New TorrensMemorialReport(Nothing))
        ' Constructed with Nothing only to act as a template for field names. The transfer wrapper
        ' substitutes an empty domain transfer in that case.
        childDict.Add("Transfers", New TorrensTransferReport(Nothing))
        Return childDict
      End Get
    End Property


  End Class

  <Serializable()> _
  Public Class TorrensTransferReport
    Implements IReportable

#Region "Fields, Constructor with Core Properties"

    Private _transfer As ITorrensTransfer

#End Region

    Private Sub loadTransferredFromCertificate()

      ' Queries only when no certificate object is attached and a number is present. If the lookup
      ' returns Nothing, the transfer keeps no source certificate and origin dates fall back
      ' further.
      If _transfer.TransferredFromCertificate Is Nothing AndAlso Not String.IsNullOrEmpty(_transfer.TransferredFromCertificateNumber) Then
        Dim cert As ITorrensCertificate = AutoTorrensModule.DataController.Torrens.GetSingle(_transfer.TransferredFromCertificateNumber)
        If cert IsNot Nothing Then
          _transfer.TransferredFromCertificate = cert
        End If
      End If

    End Sub

    ''' <summary>
    ''' Chooses the transfer's own date first, then the source certificate's record date, then
    ''' Nothing. The second option depends on loadTransferredFromCertificate having run, which the
    ''' constructor ensures.
    ''' </summary>
    Private Function originDateForTransfer() As Nullable(Of Date)
      If _transfer.TransferDate IsNot Nothing Then Return _transfer.TransferDate

      If _transfer.TransferredFromCertificate IsNot Nothing AndAlso _transfer.TransferredFromCertificate.RecordDate IsNot Nothing Then
        Return _transfer.TransferredFromCertificate.RecordDate
      End If

      Return Nothing
    End Function

    Public ReadOnly Property Number() As String
      Get
        If Not String.IsNullOrEmpty(_transfer.TransferredFromCertificateNumber) Then Return _transfer.TransferredFromCertificateNumber
        ' This message is returned as data and will print in the report wherever Number is bound.
        Return "Number for the transferred certificate does not exist."
      End Get
    End Property

    ''' <summary>
    ''' Declared as Object but always returns a String: either the short date or "".
    ''' </summary>
    Public ReadOnly Property OriginDate() As Object
      Get
        Dim transDate As Nullable(Of Date) = originDateForTransfer()
        If transDate.HasValue Then Return transDate.Value.ToShortDateString

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OriginDateSuffixed() As String
      Get
        Dim transDate As Nullable(Of Date) = originDateForTransfer()
        If transDate.HasValue Then
          Dim month As String = transDate.Value.ToString("MMMM")
          Dim dayOfMonth As Integer = transDate.Value.Day
          Dim year As Integer = transDate.Value.Year

          Return String.Format("{0} {1}, {2}", month, dayOfMonth.Suffixed, year)
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property OriginDateDaySuffixed() As String
      Get
        Dim transDate As Nullable(Of Date) = originDateForTransfer()
        If transDate.HasValue Then
          Return transDate.Value.Day.Suffixed
        End If

        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property Volume() As String
      Get
        ' Maps the transfer's source book to the report's Volume field and turns Nothing into "".
        If Not String.IsNullOrEmpty(_transfer.TransferredFromBook) Then Return _transfer.TransferredFromBook
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property Page() As String
      Get
        If Not String.IsNullOrEmpty(_transfer.TransferredFromPage) Then Return _transfer.TransferredFromPage
        Return String.Empty
      End Get
    End Property

    Public ReadOnly Property ChildReports() As System.Collections.Generic.Dictionary(Of String, IReportable) Implements IReportable.ChildReports
      Get
        ' Transfers have no nested reports. Callers must treat Nothing as meaning no children.
        Return Nothing
      End Get
    End Property

    ''' <summary>
    ''' Returns a list of available fields by this class to be used in data driven reports
    ''' </summary>
    ''' <value>Read-only value returning a List(Of String)</value>
    Public ReadOnly Property Fieldnames() As List(Of String) Implements IReportable.Fieldnames
      Get
        Dim fields As New List(Of String)

        For Each item In GetType(TorrensTransferReport).GetProperties
          fields.Add(item.Name)
        Next

        Return fields
      End Get
    End Property

    Public Sub New(ByVal transfer As ITorrensTransfer)
      ' Substituting a new domain TorrensTransfer for Nothing lets every property getter
      ' dereference _transfer without checks. This is how the templates in
      ' TorrensReport.ChildReports are built.
      If transfer IsNot Nothing Then
        _transfer = transfer
      Else
        _transfer = New AutoTorrensModule.Domain.TorrensTransfer
      End If

      loadTransferredFromCertificate()
    End Sub
  End Class

End Namespace
