Imports System.Data.Linq.SqlClient

Namespace BrateNo
Public Class DocNavigator
    ''' <summary>
    ''' Returns the DocID of a document in the same department as currentDocID, or -1 when the
    ''' current document or any target is not found.
    ''' </summary>
    Public Function GetDocID(ByVal currentDocID As Integer, ByVal direction As DocNavigationDirection, ByVal sort As DocNavigationSort) As Integer
        Dim ix As Integer = currentDocID
        Dim db As New ServerDataDC
        Dim docID As Integer = -1

        ' Take(1) keeps branch to at most one row, so the Single calls below cannot fail on a
        ' repeated DocID.
        Dim branch = (From d In db.Documents Where d.DocID = ix).Take(1)


        If branch.Any Then

            Dim depedoc = db.Documents _
                            .Where(Function(doc) doc.DepartmentID = (branch.Single.DepartmentID))

            Select Case sort
                Case DocNavigationSort.DocDate
                    Select Case direction
                        Case DocNavigationDirection.Up
                            ' Up gives the earliest document and Bottom the latest; Down gives the
                            ' one just before and Top the one just after.
                            depedoc = depedoc.OrderBy(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.Down
                            depedoc = depedoc.Where(Function(d) d.RecordDateTime < branch.Single.RecordDateTime) _
                                        .OrderByDescending(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.Top
                            depedoc = depedoc.Where(Function(d) d.RecordDateTime > branch.Single.RecordDateTime) _
                                        .OrderBy(Function(d) d.RecordDateTime)
                        Case DocNavigationDirection.Bottom
                            depedoc = depedoc.OrderByDescending(Function(d) d.RecordDateTime)
                    End Select
                Case DocNavigationSort.DocNumber
                    Select Case direction
                        Case DocNavigationDirection.Up
                            ' Zero-padding to 20 characters makes text order follow numeric order
                            ' for digit strings, so "7" sorts before "12".
                            depedoc = depedoc.OrderBy(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.Down
                            depedoc = depedoc.Where(Function(d) d.DocNumber.PadLeft(20, "0"c) < branch.Single.DocNumber.PadLeft(20, "0"c)) _
                                       .OrderByDescending(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.Top
                            depedoc = depedoc.Where(Function(d) d.DocNumber.PadLeft(20, "0"c) > branch.Single.DocNumber.PadLeft(20, "0"c)) _
                                        .OrderBy(Function(d) d.DocNumber.PadLeft(20, "0"c))
                        Case DocNavigationDirection.Bottom
                            depedoc = depedoc.OrderByDescending(Function(d) d.DocNumber.PadLeft(20, ("0"c)))
                    End Select
                Case DocNavigationSort.BookPage

            End Select
            ' Only the first row of the chosen order is needed.
            depedoc = depedoc.Take(1)

            If depedoc.Any Then
                docID = depedoc.Single.DocID
            End If

        End If
        Return docID
    End Function
End Class
End Namespace
