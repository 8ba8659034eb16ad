Namespace BrateNo.Library
''' <summary>
''' Reads the event log for frmDocInfo's history list.
''' </summary>
Public Class EventLogProvider

    ''' <summary>
    ''' The log entries of one item (a document, receipt or licence), oldest first.
    ''' </summary>
    Public Function GetEventLogItems(ByVal type As EventLogItemType, ByVal informationId As Integer) As List(Of BrateNo.EventLog)
        Using ctx As New ServerDataDC
            Return (From log In ctx.EventLogs
                    Where log.ItemType = CInt(type) And log.ItemID = informationId
                    Order By log.EventDateTime
                    Select log).ToList()
        End Using
    End Function

End Class
End Namespace
