' Holds one document's ID, number, document date, record date and instrument list, and loads the
' scalar fields from the Documents table by ID over OLE DB, using the connection string in
' DBConStr. A caller creates the object, calls OpenDocument, then reads the properties. Nothing
' here fills the instrument list.
Namespace BrateNo
Public Class xDocumentDeleteMe
    Private mDocID As Integer
    Private mDocNumber As String
    Private mDocumentDate As Date
    Private mRecordDate As Date
    ''' <summary>
    ''' Starts as an empty list, so Instruments is not Nothing until a caller assigns one.
    ''' </summary>
    Private mInstruments As New List(Of Instrument)

    Public Property ID() As Integer
        Get
            Return mDocID
        End Get
        Set(ByVal value As Integer)
            mDocID = value
        End Set
    End Property
    Public Property Number() As String
        Get
            Return mDocNumber
        End Get
        Set(ByVal value As String)
            mDocNumber = value
        End Set
    End Property
    Public Property DocumentDate() As Date
        Get
            Return mDocumentDate
        End Get
        Set(ByVal value As Date)
            mDocumentDate = value
        End Set
    End Property
    Public Property RecordDateTime() As Date
        Get
            Return mRecordDate
        End Get
        Set(ByVal value As Date)
            mRecordDate = value
        End Set
    End Property
    Public Property Instruments() As List(Of Instrument)
        Get
            Return mInstruments
        End Get
        Set(ByVal value As List(Of Instrument))
            mInstruments = value
        End Set
    End Property
    Public Property PrimaryInstrument() As Instrument
        Get
            ' Each read creates a new Instrument and the setter stores nothing, so changes to the
            ' returned object are not kept.
            Return New Instrument
        End Get
        Set(ByVal value As Instrument)

        End Set
    End Property

    ''' <summary>
    ''' Fills the ID, the number and the dates; Instruments keeps its value. If no row matches,
    ''' every field keeps its prior value.
    ''' </summary>
    Public Sub OpenDocument(ByVal DocID As Integer)
        ' Using disposes the connection and the reader, which closes them even if a read throws.
        Using DBCon As New OleDb.OleDbConnection
        Dim DBCmnd As New OleDb.OleDbCommand
        DBCon.ConnectionString = DBConStr
        DBCon.Open()
        DBCmnd.Connection = DBCon
        ' OLE DB binds ? placeholders by position, so the name given to the parameter below is not
        ' used for matching.
        Dim sqlSourceCommand As String = "SELECT * FROM Documents WHERE DocID = ?"
        DBCmnd.CommandText = sqlSourceCommand
        DBCmnd.Parameters.AddWithValue("@DocID", DocID)
        Using DBRead As OleDb.OleDbDataReader = DBCmnd.ExecuteReader
        ' Only the first matching row is read.
        If DBRead.Read Then
            mDocID = DocID
            ' Appending "" turns a DBNull value into an empty string instead of throwing.
            mDocNumber = DBRead.Item("DocNumber") & ""
            ' A null or unparsable date leaves the earlier value in place. IsDate and Date.Parse
            ' both use the current culture.
            If IsDate(DBRead.Item("DocumentDate") & "") Then mDocumentDate = Date.Parse(DBRead.Item("DocumentDate") & "")
            If IsDate(DBRead.Item("RecordDateTime") & "") Then mRecordDate = Date.Parse(DBRead.Item("RecordDateTime") & "")
        End If
        End Using
        End Using

    End Sub


End Class
End Namespace
