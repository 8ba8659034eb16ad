Namespace BrateNo
    ''' <summary>
    ''' One instrument type that can be marked as a duplicate-recording time exception. The marked
    ''' set is stored as XML in the Options table under InstrumentExKey.
    ''' </summary>
    Public Class InstrumentExceptionDef

        Private _id As Integer
        Private _name As String
        Private _checked As Boolean

        ''' <summary>
        ''' Key of the Options row. The row must already exist, because ChangeOptionsValue only
        ''' updates.
        ''' </summary>
        Public Const InstrumentExKey = "dupe_rec_time_exception"

        ''' <summary>
        ''' Cache for GetUserInstrumentExceptions. Each write to the stored value resets it to
        ''' Nothing.
        ''' </summary>
        Private Shared instrumentExceptions As List(Of InstrumentExceptionDef)

        Public Property ID As Integer
            Get
                Return _id
            End Get
            Set(ByVal value As Integer)
                _id = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                _checked = value
            End Set
        End Property

        Public Sub New(ByVal id As Integer, ByVal name As String)
            _id = id
            _name = name
        End Sub

        ''' <summary>
        ''' Returns every document-type instrument sorted by name, with the stored exceptions
        ''' swapped in so they come back Checked. It reads Options directly and skips the cache.
        ''' </summary>
        Public Shared Function GetAllItemsCheckedAndUnchecked() As List(Of InstrumentExceptionDef)
            Dim instrList As List(Of InstrumentExceptionDef) = GetAllInstrumentDefs()
            Dim exceptions As List(Of InstrumentExceptionDef) = GetInstrumentExceptions()
            Dim loc As Integer

            If exceptions.Count > 0 Then
                For Each instr As InstrumentExceptionDef In exceptions
                    ' Matches on ID or on name. Only the first match is replaced, and stored
                    ' entries with no match are dropped.
                    loc = instrList.FindIndex(Function(x) x.ID = instr.ID Or x.Name = instr.Name)
                    If loc > -1 Then
                        instrList(loc) = instr
                    End If
                Next
            End If

            Return instrList

        End Function
        Private Shared Function GetAllInstrumentDefs() As List(Of InstrumentExceptionDef)
            Dim ouCon As New OleDb.OleDbConnection
            Dim ouCmd As New OleDb.OleDbCommand
            Dim ouRead As OleDb.OleDbDataReader
            Dim instr As InstrumentExceptionDef
            Dim ouResult As New List(Of InstrumentExceptionDef)
            Dim sql As String

            ouCon.ConnectionString = DBConStr
            ouCmd.Connection = ouCon
            ouCon.Open()
            sql = "SELECT * FROM Instruments WHERE IsDocumentType = <TRUE /> ORDER BY Name"
            ouCmd.CommandText = SQLCompat(sql)
            ouRead = ouCmd.ExecuteReader

            While ouRead.Read
                instr = New InstrumentExceptionDef(CType(ouRead("InstrumentID"), Integer), CType(ouRead("Name"), String))
                ouResult.Add(instr)
            End While
            ouCon.Close()

            Return ouResult
        End Function
        ''' <summary>
        ''' Loads once and then returns the same list instance until a store or remove clears it.
        ''' </summary>
        Public Shared Function GetUserInstrumentExceptions() As List(Of InstrumentExceptionDef)
            If instrumentExceptions Is Nothing Then
                instrumentExceptions = GetInstrumentExceptions()
            End If
            Return instrumentExceptions
        End Function
        Private Shared Function GetInstrumentExceptions() As List(Of InstrumentExceptionDef)
            Dim defs As New List(Of InstrumentExceptionDef)
            ' The options value is read twice: once for the test and once to load.
            If XmlUtility.GetXmlReader(GetValueFromOptions(InstrumentExKey)) IsNot Nothing Then
                Dim xDocument As XElement = XElement.Load(XmlUtility.GetXmlReader(GetValueFromOptions(InstrumentExKey)))
                Dim definitions = From definition In xDocument.Elements("InstrumentException") _
                                Select ID = CStr(definition.@id), _
                                Name = CStr(definition.<Name>.Value)

                For Each definition In definitions
                    Dim instrDef As New InstrumentExceptionDef(CInt(definition.ID), definition.Name)
                    ' Every stored entry counts as selected. Checked itself is never written to
                    ' the XML.
                    instrDef.Checked = True
                    defs.Add(instrDef)
                Next
            End If

            Return defs

        End Function
        ''' <summary>
        ''' Writes every definition passed in, whatever its Checked value. Example output:
        ''' &lt;InstrumentExceptions&gt;&lt;InstrumentException
        ''' id="5"&gt;&lt;Name&gt;Deed&lt;/Name&gt;&lt;/InstrumentException&gt;&lt;/InstrumentExceptions&gt;.
        ''' The element and attribute names must match the ones GetInstrumentExceptions reads.
        ''' </summary>
        Public Shared Sub StoreInstrumentExceptionDefs(ByVal definitions As List(Of InstrumentExceptionDef))
            Dim xDocument As XElement

            xDocument = <InstrumentExceptions>
                            <%= From def In definitions _
                                Select <InstrumentException id=<%= def.ID %>>
                                           <Name><%= def.Name %></Name>
                                       </InstrumentException> _
                            %>
                        </InstrumentExceptions>
            ChangeOptionsValue(xDocument.ToString(), InstrumentExKey)
            instrumentExceptions = Nothing
        End Sub
        Private Shared Sub RemoveInstrumentExceptionDefs()
            ChangeOptionsValue(String.Empty, InstrumentExKey)
            instrumentExceptions = Nothing
        End Sub
        ''' <summary>
        ''' Only updates. When no row has optionKey, zero rows change and no error is raised.
        ''' </summary>
        Public Shared Sub ChangeOptionsValue(ByVal newValue As String, optionKey As String)

            Using myConnection As New SqlClient.SqlConnection(My.Settings.PrimaryConnectionString)

                myConnection.Open()
                Dim sqlComm As New SqlClient.SqlCommand("UPDATE Options Set OptionValue = @OptionValue WHERE OptionKey = @OptionKey", myConnection)
                sqlComm.Parameters.AddWithValue("@OptionValue", newValue)
                sqlComm.Parameters.AddWithValue("@OptionKey", optionKey)
                Try
                    sqlComm.ExecuteNonQuery()
                Catch ex As Exception
                    Throw
                End Try
            End Using

        End Sub
        ''' <summary>
        ''' Returns an empty string when the key is absent. If several rows match, the last row read
        ''' wins.
        ''' </summary>
        Public Shared Function GetValueFromOptions(keyName As String) As String
            Dim myValue As String = ""

            Using myConnection As New SqlClient.SqlConnection(My.Settings.PrimaryConnectionString)
                myConnection.Open()
                Dim mycomm As New SqlClient.SqlCommand("SELECT OptionValue From Options WHERE OptionKey = @KeyName", myConnection)
                mycomm.Parameters.AddWithValue("@KeyName", keyName)
                Dim myReader As SqlClient.SqlDataReader = mycomm.ExecuteReader
                While (myReader.Read())
                    myValue = myReader("OptionValue").ToString()
                End While
            End Using

            Return myValue
        End Function
        Public Shared ReadOnly Property StoredExceptions As List(Of InstrumentExceptionDef)
            Get
                Return GetUserInstrumentExceptions()
            End Get
        End Property
    End Class
End Namespace
