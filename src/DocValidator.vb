' Loads one recorded document for validation. Open reads the document, its primary instrument and
' its two party lists through the ServerDataDC data context and keeps them in private fields. When
' a primary instrument exists, LoadFields builds the set of re-keyable fields for that
' instrument's workflow schema, each starting as neither valid nor overridden. The read-only
' properties hand out this loaded state, so Open must run before they return data.
Imports System.Data.SqlClient
Imports System.Data.Linq
Imports DataModel

Namespace BrateNo
    Public Class DocValidator
        ''' <summary>
        ''' Assigned by Open only after a matching document is found; the party queries read it when
        ''' they are enumerated.
        ''' </summary>
        Private mDocID As Integer

        ''' <summary>
        ''' Keyed by each workflow field's FieldKey and rebuilt by LoadFields.
        ''' </summary>
        Private mFields As New Dictionary(Of String, ValidationInfo)
        Public Structure ValidationInfo
            Public FieldName As String
            Public Overridden As Boolean
            Public Valid As Boolean
        End Structure

        Private mInstrument As String
        Private mBook As String
        Private mPage As String

        Private mGrantors As New List(Of PartyInfo)
        Private mGrantees As New List(Of PartyInfo)

        Public Structure PartyInfo
            Public Name As String
            Public Address1 As String
            Public Address2 As String
            Public City As String
            Public State As String
            Public Zip As String
        End Structure

        ''' <summary>
        ''' Nullable because the document's Consideration value may be absent; Open copies it from
        ''' the Document row.
        ''' </summary>
        Private mConsideration As Nullable(Of Decimal)

        Public Sub Open(ByVal DocID As Integer)
            Dim svr As ServerDataDC = New ServerDataDC()

            ' These LINQ queries are deferred, so they reach the database only when Any, First or
            ' For Each runs.
            Dim qDocs = From d As Document In svr.Documents _
                        Where d.DocID = DocID

            Dim qInst = From di As DocInstrument In svr.DocInstruments
                         Where di.DocID = DocID And di.IsPrimary = True

            ' Filters on the field mDocID rather than the DocID argument. Because the query runs
            ' only in the For Each below, it sees the value assigned from the found document, so
            ' that loop must stay after that assignment. PartyType 1 rows fill the grantor list
            ' and 2 rows the grantee list, each ordered by SortOrder.
            Dim qGrantors = From p As Party In svr.Parties
                            Where p.DocID = mDocID And p.PartyType = 1
                            Order By p.SortOrder

            Dim qGrantees = From p As Party In svr.Parties
                            Where p.DocID = mDocID And p.PartyType = 2
                            Order By p.SortOrder

            If qDocs.Any Then
                Dim d As Document = qDocs.First
                mDocID = d.DocID
                mConsideration = d.Consideration

                ' Without a primary instrument, LoadFields is not called and the instrument, book
                ' and page values are not assigned.
                If qInst.Any Then
                    Dim di As DocInstrument = qInst.First()
                    mInstrument = di.Instrument.Name
                    mBook = di.Book
                    mPage = di.Page

                    LoadFields(di.InstrumentID)
                End If

                mGrantors.Clear()
                mGrantees.Clear()
                Dim p As PartyInfo
                For Each pty As Party In qGrantors
                    ' Resetting the structure clears the previous party's address values, so a
                    ' party without a PartyAddress gets Nothing address fields instead of its
                    ' predecessor's.
                    p = Nothing
                    p.Name = pty.PartyName
                    If pty.PartyAddress IsNot Nothing Then
                        p.Address1 = pty.PartyAddress.Address1
                        p.Address2 = pty.PartyAddress.Address2
                        p.City = pty.PartyAddress.City
                        p.State = pty.PartyAddress.State
                        p.Zip = pty.PartyAddress.Zip
                    End If
                    mGrantors.Add(p)
                Next

                For Each pty As Party In qGrantees
                    p = Nothing
                    p.Name = pty.PartyName
                    If pty.PartyAddress IsNot Nothing Then
                        p.Address1 = pty.PartyAddress.Address1
                        p.Address2 = pty.PartyAddress.Address2
                        p.City = pty.PartyAddress.City
                        p.State = pty.PartyAddress.State
                        p.Zip = pty.PartyAddress.Zip
                    End If
                    mGrantees.Add(p)
                Next
            End If
        End Sub

        Private Sub LoadFields(ByVal InstID As Integer)
            Dim svr As ServerDataDC = New ServerDataDC()

            ' Selects the fields marked ReKey in the workflow schema of the given instrument,
            ' joining field to schema field on FieldID and schema field to instrument on the
            ' schema ID.
            Dim q = From f As WorkflowField In svr.WorkflowFields
                    Join sf As WorkflowSchemaField In svr.WorkflowSchemaFields On f.FieldID Equals sf.FieldID
                    Join i As Instrument In svr.Instruments On i.WorkflowSchemaID Equals sf.WorkflowSchema.SchemaID
                    Where sf.ReKey = True And i.InstrumentID = InstID
                    Select f

            mFields.Clear()
            ' Dictionary.Add throws ArgumentException if two selected fields share a FieldKey.
            For Each wf As WorkflowField In q
                Dim vi As New ValidationInfo
                vi.FieldName = wf.FieldName
                vi.Overridden = False
                vi.Valid = False
                mFields.Add(wf.FieldKey, vi)
            Next
        End Sub

        Public ReadOnly Property Instrument() As String
            Get
                Return mInstrument
            End Get
        End Property

        ''' <summary>
        ''' Returns the live list, so a caller that changes it changes this validator's state.
        ''' </summary>
        Public ReadOnly Property Grantors() As List(Of PartyInfo)
            Get
                Return mGrantors
            End Get
        End Property

        Public ReadOnly Property Grantees() As List(Of PartyInfo)
            Get
                Return mGrantees
            End Get
        End Property

        Public ReadOnly Property RekeyFields() As Dictionary(Of String, ValidationInfo)
            Get
                Return mFields
            End Get
        End Property

        Public ReadOnly Property Consideration() As Nullable(Of Decimal)
            Get
                Return mConsideration
            End Get
        End Property

    End Class
End Namespace
