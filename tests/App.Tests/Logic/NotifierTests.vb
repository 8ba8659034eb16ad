Imports BrateNo

Namespace LogicTests
    ''' <summary>
    ''' modMain.BrateNoNotifier, the one subject the observers attach to, telling them of a deleted
    ''' document.
    ''' </summary>
    Public Class NotifierTests

        <Fact>
        Public Sub DeletedDocumentReachesEveryAttachedObserver()
            Dim notifier = modMain.BrateNoNotifier
            Dim seen As New List(Of Object)
            Dim doc As New Document With {.DocID = 42}
            Dim first As DocumentDeletedEvent = Sub(sender, e) seen.Add(e.Value)
            Dim second As DocumentDeletedEvent = Sub(sender, e) seen.Add(sender)

            ' The program's observers attach to the property, which must stay one instance.
            Assert.Same(notifier, modMain.BrateNoNotifier)

            AddHandler notifier.DocumentDeleted, first
            AddHandler notifier.DocumentDeleted, second
            Try
                modMain.BrateNoNotifier.OnDocumentDeletion(New BrateNoEventArgs(Of Document)(doc))
            Finally
                RemoveHandler notifier.DocumentDeleted, first
                RemoveHandler notifier.DocumentDeleted, second
            End Try

            Assert.Equal(2, seen.Count)
            Assert.Same(doc, seen(0))
            Assert.Same(notifier, seen(1))
        End Sub

    End Class
End Namespace
