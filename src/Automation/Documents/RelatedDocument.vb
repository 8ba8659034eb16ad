Namespace BrateNo.Automation.Documents
    Public Class RelatedDocument
        Public Property DocID() As Integer
        Public Property DocNumber() As String
        Public Property Book() As String
        Public Property Page() As String
        Public Property PartialRelease() As Boolean
        Public Property FullRelease() As Boolean

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Constructor intended to create an instance that contains the book, page and document ID. 
        ''' </summary>
        ''' <param name="DocumentNumber">The document number used to pull the remaining information from the database.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal DocumentNumber As String)

            Using dc As New ServerDataDC
            With dc
                Dim d = .Documents.Where(Function(p) p.DocNumber = DocumentNumber)

                ' When no document matches, DocID stays 0 and Book and Page stay Nothing.
                If (d.Any()) Then
                    Dim i = d.First.DocInstruments.Where(Function(p) p.IsPrimary = True)

                    ' Without a primary instrument, Book and Page stay Nothing; with several, the
                    ' first one is used.
                    If (i.Any()) Then
                        Book = i.First().Book
                        Page = i.First().Page
                    End If

                    DocID = d.First().DocID
                End If

                ' Set whether or not a match was found.
                Me.DocNumber = DocumentNumber
            End With
            End Using

        End Sub

    End Class
End Namespace
