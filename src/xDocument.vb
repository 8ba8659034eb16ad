' Holds one document record as simple properties over private fields: its ID, number, document
' date, record date and a list of instruments. OpenDocument fills the ID, number and both dates
' from the Documents row whose DocID matches, over an OLE DB connection built from DBConStr. The
' load leaves the instrument list untouched, so it keeps whatever callers put there.
Namespace BrateNo
    Public Class xDocument
        Private mDocID As Integer
        Private mDocNumber As String
        Private mDocumentDate As DateTime
        Private mRecordDate As DateTime

        ''' <summary>
        ''' Starts as an empty list rather than Nothing, so callers can add to it at once.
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

        Public Property DocumentDate() As DateTime
            Get
                Return mDocumentDate
            End Get
            Set(ByVal value As DateTime)
                mDocumentDate = value
            End Set
        End Property

        Public Property RecordDateTime() As DateTime
            Get
                Return mRecordDate
            End Get
            Set(ByVal value As DateTime)
                mRecordDate = value
            End Set
        End Property

        Property Instruments() As List(Of Instrument)
            Get
                Return mInstruments
            End Get
            Set(ByVal value As List(Of Instrument))
                mInstruments = value
            End Set
        End Property

        Public Property PrimaryInstrument() As Instrument
            Get
                ' Each read returns a new default Instrument, not an item of Instruments, and the
                ' setter stores nothing.
                Dim Instr As New Instrument
                Return Instr
            End Get
            Set(ByVal value As Instrument)

            End Set
        End Property

        Public Sub OpenDocument(ByVal DocID As Integer)
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim reader As OleDb.OleDbDataReader
            Dim command As String
            conn.ConnectionString = DBConStr
            conn.Open()
            cmd.Connection = conn
            command = "SELECT * FROM Documents WHERE DocID = ?"
            cmd.CommandText = command
            ' OLE DB binds ? placeholders by position, so the order in which parameters are added
            ' is what matters, not their names.
            cmd.Parameters.AddWithValue("DocID", DocID)
            reader = cmd.ExecuteReader
            ' When no row matches, no field changes, not even mDocID.
            If reader.Read Then
                mDocID = DocID
                ' Appending "" turns a DBNull column into an empty string.
                mDocNumber = reader("DocNumber") & ""
                ' A null or unparseable date leaves the field as it was, which is
                ' DateTime.MinValue on a new object.
                If IsDate(reader("DocumentDate") & "") Then mDocumentDate = DateTime.Parse(reader("DocumentDate") & "")
                If IsDate(reader("RecordDateTime") & "") Then mRecordDate = DateTime.Parse(reader("RecordDateTime") & "")
            End If
            reader.Close()
            conn.Close()

        End Sub

    End Class

End Namespace
