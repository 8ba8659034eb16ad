' Finds the document next to a given one within the same department and returns its DocID. It
' returns -1 when there is none. GetDocID loads the current document and narrows Documents to its
' DepartmentID. It then orders, and for Previous/Next filters, by the chosen sort key before
' taking the first row.
Imports System.Data.Linq.SqlClient

Namespace BrateNo
Public Class DocNavigator
    Public Function GetDocID(ByVal currentDocID As Integer, ByVal direction As DocNavigationDirection, ByVal sort As DocNavigationSort) As Integer
        Dim ix As Integer = currentDocID
        Dim db As New ServerDataDC
        ' Stays -1 when the current ID is not found or no document lies in the requested
        ' direction.
        Dim docID As Integer = -1

        Dim branch = (From d In db.Documents Where d.DocID = ix).Take(1)


        If branch.Any Then

            ' Navigation never leaves the current document's department.
            Dim depedoc = db.Documents _
                            .Where(Function(doc) doc.DepartmentID = (branch.Single.DepartmentID))

            Select Case sort
                Case DocNavigationSort.RecordDate
                    Select Case direction
                        Case DocNavigationDirection.First
                            ' First gives the earliest document and Last the latest; Previous gives
                            ' the one just before and Next the one just after.
                            depedoc = depedoc.OrderBy(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.Previous
                            ' The comparisons are strict, so Previous and Next skip documents
                            ' whose RecordDateTime equals the current one.
                            depedoc = depedoc.Where(Function(d) d.RecordDateTime < branch.Single.RecordDateTime) _
                                        .OrderByDescending(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.[Next]
                            depedoc = depedoc.Where(Function(d) d.RecordDateTime > branch.Single.RecordDateTime) _
                                        .OrderBy(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.Last
                            depedoc = depedoc.OrderByDescending(Function(d) d.RecordDateTime)
                    End Select
                Case DocNavigationSort.DocNumber
                    Select Case direction
                        Case DocNavigationDirection.First
                            ' Zero-padding to 20 characters makes numeric document numbers order
                            ' by value as strings. "9" becomes "…09" and sorts before "…10",
                            ' whereas unpadded "9" would sort after "10".
                            depedoc = depedoc.OrderBy(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.Previous
                            depedoc = depedoc.Where(Function(d) d.DocNumber.PadLeft(20, "0"c) < branch.Single.DocNumber.PadLeft(20, "0"c)) _
                                       .OrderByDescending(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.[Next]
                            depedoc = depedoc.Where(Function(d) d.DocNumber.PadLeft(20, "0"c) > branch.Single.DocNumber.PadLeft(20, "0"c)) _
                                        .OrderBy(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.Last
                            depedoc = depedoc.OrderByDescending(Function(d) d.DocNumber.PadLeft(20, ("0"c)))
                    End Select
                Case DocNavigationSort.BookPage

            End Select
            ' Keeps only the nearest match. With none, such as Next from the latest document, Any
            ' is false and docID stays -1.
            depedoc = depedoc.Take(1)

            If depedoc.Any Then
                docID = depedoc.Single.DocID
            End If

        End If
        Return docID
    End Function
End Class
End Namespace
