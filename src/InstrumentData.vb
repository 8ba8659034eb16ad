Namespace BrateNo
''' <summary>
''' The label settings of one row of Instruments: DocLabel and DocLabel2, the primary and secondary
''' document labels.
''' </summary>
Public Class InstrumentData

    Public Property InstrumentID() As Integer

    Public Property DocLabelPrimaryLocation() As String

    Public Property DocLabelSecondaryLocation() As String

End Class
End Namespace
