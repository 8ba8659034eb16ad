Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Reads and writes the document-label columns of Instruments for the application updates.
''' </summary>
Public Class InstrumentsProvider

    ''' <summary>
    ''' The instruments with a primary or secondary label, the same rows update 212 flags in
    ''' HasLabelsDefined. A Null label reads as "".
    ''' </summary>
    Public Function GetAllInstrumentsWithLabelDefinitions() As IEnumerable(Of InstrumentData)
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim r As OleDbDataReader
        Dim list As New List(Of InstrumentData)

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        cmd.CommandText = "SELECT InstrumentID, DocLabel, DocLabel2 FROM Instruments WHERE (DocLabel <> '') OR (DocLabel2 <> '')"
        r = cmd.ExecuteReader()
        While r.Read
            Dim inst As New InstrumentData
            inst.InstrumentID = Val(r("InstrumentID") & "")
            inst.DocLabelPrimaryLocation = r("DocLabel") & ""
            inst.DocLabelSecondaryLocation = r("DocLabel2") & ""
            list.Add(inst)
        End While
        r.Close()
        cmd.Dispose()
        con.Close()
        con.Dispose()

        Return list
    End Function

    ''' <summary>
    ''' Writes both labels of each instrument back to its row.
    ''' </summary>
    Public Sub SaveInstruments(ByVal instruments As IEnumerable(Of InstrumentData))
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        cmd.CommandText = "UPDATE Instruments SET DocLabel = ?, DocLabel2 = ? WHERE InstrumentID = ?"
        For Each inst As InstrumentData In instruments
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", inst.DocLabelPrimaryLocation & "")
            cmd.Parameters.AddWithValue("?", inst.DocLabelSecondaryLocation & "")
            cmd.Parameters.AddWithValue("?", inst.InstrumentID)
            cmd.ExecuteNonQuery()
        Next
        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

End Class
End Namespace
