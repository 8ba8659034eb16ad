Imports System.Data.OleDb

Namespace BrateNo
    ''' <summary>
    ''' One row of the InstrumentGroups table.
    ''' </summary>
    Public Class InstGroup
        Private _id As Integer
        Public Property ID As Integer
            Set(value As Integer)
                _id = value
            End Set
            Get
                Return _id
            End Get
        End Property

        Private _name As String
        Public Property Name As String
            Set(value As String)
                _name = value
            End Set
            Get
                Return _name
            End Get
        End Property

        Private _description As String
        Public Property Description As String
            Set(value As String)
                _description = value
            End Set
            Get
                Return _description
            End Get
        End Property

        Sub New(id As Integer, name As String, description As String)
            _id = id
            _name = name
            _description = description
        End Sub

        Public Shared Function GetInstrumentGroups(ByVal addDefaultBlank As Boolean) As List(Of InstGroup)
            Dim myConnection As New OleDbConnection
            Dim myCommand As OleDbCommand = New OleDbCommand
            Dim mySQL As String
            Dim myOut As OleDbDataReader
            Dim IGList As List(Of InstGroup)
            Dim item As InstGroup


            myConnection.ConnectionString = DBConStr
            myCommand.Connection = myConnection
            myConnection.Open()
            Try
            mySQL = "SELECT * FROM InstrumentGroups ORDER BY Name"
            myCommand.CommandText = mySQL
            myOut = myCommand.ExecuteReader
            IGList = New List(Of InstGroup)
            ' The optional entry comes first, ahead of the name-sorted rows. It has ID 0 and an
            ' empty description.
            If addDefaultBlank Then
                IGList.Add(New InstGroup(0, "All Instruments", String.Empty))
            End If

            While myOut.Read
                ' CStr throws on a database null, so every row must have a Name and a Description.
                item = New InstGroup(CInt(myOut("ID")), CStr(myOut("Name")), CStr(myOut("Description")))
                IGList.Add(item)
            End While
            Finally
                myConnection.Close()
            End Try

            Return IGList
        End Function

        ''' <summary>
        ''' Returns the ID column of the InstrumentGroupInstruments rows whose InstrumentID equals
        ''' the argument. The list is empty when no row matches.
        ''' </summary>
        Public Shared Function GetInstrumentGroupInstruments(instrumentID As Integer) As List(Of Integer)

            Dim myConnection As New OleDbConnection
            Dim myCommand As OleDbCommand = New OleDbCommand
            Dim mySQL As String
            Dim myOut As OleDbDataReader
            Dim intrIDList As List(Of Integer)

            myConnection.ConnectionString = DBConStr
            myCommand.Connection = myConnection
            myConnection.Open()
            mySQL = "SELECT ID FROM InstrumentGroupInstruments WHERE InstrumentID = " + CStr(instrumentID)
            myCommand.CommandText = mySQL
            myOut = myCommand.ExecuteReader
            intrIDList = New List(Of Integer)

            While myOut.Read
                intrIDList.Add(myOut.GetInt32(0))
            End While
            myConnection.Close()

            Return intrIDList

        End Function
    End Class

End Namespace
