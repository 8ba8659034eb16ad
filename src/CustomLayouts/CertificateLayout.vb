Namespace BrateNo.CustomLayouts
''' <summary>
''' Print loads the rows into _itemsTable, and the DataBinding handler returns that stored table, so
''' the data must be loaded before any binding happens.
''' </summary>
Public Class CertificateLayout
    Inherits CustomLayoutBase

    ''' <summary>
    ''' Holds the rows from the most recent Print call. It stays Nothing until Print runs, and
    ''' DataBinding passes it on unchanged.
    ''' </summary>
    Private _itemsTable As LayoutDataTable

    Public Overrides ReadOnly Property CanPrintAndPreview() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property FileExtension As String
        Get
            Return ".certificate" 'Note the prefixed period
        End Get
    End Property

    Public Overrides ReadOnly Property LayoutTypeName As String
        Get
            Return "Certificate" 'used for categorization
        End Get
    End Property

    Public Overrides ReadOnly Property ResourceDirectoryName As String
        Get
            Return "Certificates" 'Location in which to look for files
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Width = 850
        Height = 1100
        DisplayName = "New Certificate"
    End Sub

    ''' <summary>
    ''' GetDataSource runs before MyBase.Print so that _itemsTable is already filled when binding
    ''' happens. The target printer comes from the "receipt_printer" option for this workstation.
    ''' </summary>
    Public Overloads Sub Print(ByVal docID As Integer, ByVal preview As Boolean)
        Dim PrinterDef As New PrinterDefinition

        _itemsTable = GetDataSource(docID)

        PrinterDef.SetValue(GetOptionByWorkstation("receipt_printer"))

        MyBase.Print("Document Pro Certificate", preview, PrinterDef.PrinterName)
    End Sub

    ''' <summary>
    ''' The handler ignores sectionName, so every section gets the same table.
    ''' </summary>
    Private Sub CertificateLayout_DataBinding(ByVal sectionName As String, ByRef data As LayoutDataTable) Handles Me.DataBinding
        data = _itemsTable
    End Sub

    ''' <summary>
    ''' Builds one row for each document whose DocID matches. If nothing matches, the result is an
    ''' empty table. Each row maps bracketed placeholder keys to string values.
    ''' </summary>
    Public Function GetDataSource(ByVal docID As Integer) As LayoutDataTable
        Dim sData As New ServerDataDC
        Dim Document = sData.Documents.Where(Function(d) d.DocID = docID)
        Dim row As LayoutDataRow
        Dim table As New LayoutDataTable

        For Each d In Document
            row = New LayoutDataRow
            row.Add("[docnumber]", d.DocNumber)
            ' If RecordDateTime has no value, the day, month and year are each written as "0". The
            ' keys are still added, so every row has the same set of placeholders.
            row.Add("[record_date_day]", CStr(If(d.RecordDateTime.HasValue, d.RecordDateTime.Value.Day, 0)))
            row.Add("[record_date_month]", CStr(If(d.RecordDateTime.HasValue, d.RecordDateTime.Value.Month, 0)))
            row.Add("[record_date_year]", CStr(If(d.RecordDateTime.HasValue, d.RecordDateTime.Value.Year, 0)))
            ' These three values come from the local clock when the data is built, not from the
            ' document record.
            row.Add("[day_now]", CStr(Now.Day))
            row.Add("[month_now]", CStr(Now.Month))
            row.Add("[year_now]", CStr(Now.Year))

            ' Selects the party with PartyType 2 and SortOrder 1. Take(1) keeps at most one match.
            Dim parties = d.Parties.Where(Function(p) CBool(p.PartyType = 2 AndAlso p.SortOrder = 1)).Take(1)

            ' If there is no such party, or it has no address, the three address keys are filled
            ' with empty strings instead of being left out.
            If Not parties.FirstOrDefault Is Nothing AndAlso parties.First.PartyAddress IsNot Nothing Then
                row.Add("[grantee1_address_street]", parties.First.PartyAddress.Address1)
                row.Add("[grantee1_address_city]", parties.First.PartyAddress.City)
                row.Add("[grantee1_address_state]", parties.First.PartyAddress.State)
            Else
                row.Add("[grantee1_address_street]", "")
                row.Add("[grantee1_address_city]", "")
                row.Add("[grantee1_address_state]", "")
            End If

            table.Add(row)
        Next

        Return table
    End Function

End Class
End Namespace
