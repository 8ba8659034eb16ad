' Presents one Torrens memorial record as read-only properties for reporting. Most properties pass
' the wrapped record's values straight through, with Consideration and ConsiderationText handling
' a missing amount. Fieldnames lists the public properties by reflection, and CompareTo orders
' reports by SortOrder.
Imports System.Reflection

Imports AutoTorrensModule.Domain

Namespace BrateNo.ReportDesigner
<System.Serializable()> _
Public Class TorrensMemorialReport
    Implements IReportable
    Implements IComparable

    ''' <summary>
    ''' Never Nothing after construction, because the constructor substitutes an empty memorial.
    ''' </summary>
    Private _memorial As ITorrensMemorial

#Region "Properties"
    Public ReadOnly Property ConsiderationText() As String
        Get
            ' Yields "$" followed by the amount's default text, for example "$1500.00" for
            ' 1500.00, or an empty string when there is no consideration.
            If _memorial.Consideration.HasValue AndAlso Not String.IsNullOrEmpty(CStr(_memorial.Consideration.Value)) Then
                Return String.Format("${0}", _memorial.Consideration.ToString)
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property Consideration() As Decimal
        Get
            If _memorial.Consideration.HasValue Then
                Return _memorial.Consideration.Value
            Else
                ' A missing consideration reads as zero here, so totals can include every row.
                Return Decimal.Zero
            End If
        End Get
    End Property

    Public ReadOnly Property DocumentDate() As Date?
        Get
            Return _memorial.DocumentDate
        End Get
    End Property

    Public ReadOnly Property DocumentNumber() As String
        Get
            Return _memorial.DocumentNumber
        End Get
    End Property

    Public ReadOnly Property InstrumentType() As String
        Get
            Return _memorial.InstrumentType
        End Get
    End Property

    Public ReadOnly Property RecordDate() As Date?
        Get
            Return _memorial.RecordDate
        End Get
    End Property

    Public ReadOnly Property Signature() As String
        Get
            Return _memorial.Signature
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _memorial.Notes
        End Get
    End Property

    Public ReadOnly Property SortOrder() As Integer
        Get
            Return _memorial.SortOrder
        End Get
    End Property

    Public ReadOnly Property RunningFavor() As String
        Get
            Return _memorial.RunningFavor
        End Get
    End Property

    ''' <summary>
    ''' Private, so it is left out of Fieldnames: GetProperties with no arguments returns only
    ''' public members.
    ''' </summary>
    Private ReadOnly Property TorrensCertificateId() As Integer
        Get
            Return _memorial.TorrensCertificateId
        End Get
    End Property

    Public ReadOnly Property ChildReports() As Dictionary(Of String, IReportable) Implements IReportable.ChildReports
        Get
            ' A memorial report has no child reports, so this returns Nothing rather than an empty
            ' dictionary.
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Fieldnames() As List(Of String) Implements IReportable.Fieldnames
        Get
            Dim fields As New List(Of String)

            ' The list includes every public property, including ChildReports and Fieldnames
            ' themselves.
            For Each field In GetType(TorrensMemorialReport).GetProperties
                fields.Add(field.Name)
            Next

            Return fields
        End Get
    End Property
#End Region

    Public Sub New(ByVal memorial As ITorrensMemorial)
        If Not memorial Is Nothing Then
            _memorial = memorial
        Else
            _memorial = New AutoTorrensModule.Domain.TorrensMemorial
        End If
    End Sub

    ''' <summary>
    ''' Any object that is not a TorrensMemorialReport compares as 0, because Nothing converts to
    ''' zero for Integer.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        If TypeOf obj Is TorrensMemorialReport Then
            ' reports are ordered by their SortOrder
            Dim other As TorrensMemorialReport = CType(obj, TorrensMemorialReport)
            Return Me.SortOrder.CompareTo(other.SortOrder)
        Else
            Return Nothing
        End If
    End Function

End Class
End Namespace
