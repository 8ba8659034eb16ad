Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Linq
Imports System.Threading
Imports System.Windows.Threading
Imports System.ComponentModel
Imports System.Collections

Namespace BrateNo
''' <summary>
''' Providers a thread safe collection suitable for use with databinding
''' </summary>
''' <typeparam name="T"></typeparam>
''' <remarks></remarks>
Public Class SafeObservableCollection(Of T)
    Implements IList(Of T), INotifyCollectionChanged

    ''' <summary>
    ''' Every write except the Item setter is sent to the dispatcher captured in New. Reads take the
    ''' reader lock on whatever thread calls them. Any code that touches _collection must hold sync.
    ''' </summary>
    Private _collection As New List(Of T)()
    ''' <summary>
    ''' This is taken from the thread that runs the constructor, so the collection must be created
    ''' on the UI thread for change events to reach bindings there.
    ''' </summary>
    Private _dispatcher As Dispatcher
    ''' <summary>
    ''' Holds the current status of read only
    ''' </summary>
    ''' <remarks></remarks>
    Private _isReadOnly As Boolean = False

    ''' <summary>
    ''' Occurs when an item is added, removed, changed, moved, or the entire list is refreshed.
    ''' </summary>
    Public Event CollectionChanged As NotifyCollectionChangedEventHandler Implements INotifyCollectionChanged.CollectionChanged

    ''' <summary>
    ''' Used to sync the different accesses to the list, operations are syncronised on bases of write and reads
    ''' multiple reads can happen to the array without it being syncronised up
    ''' </summary>
    ''' <remarks></remarks>
    Private sync As New ReaderWriterLock()

    ''' <summary>
    ''' Class constructor
    ''' </summary>
    Public Sub New()
        ' Store the Dispatcher for this thead so it can be used later to raise events
        ' Events must by raised by the same thread that owns the DependencyObject
        ' In this use this is important since the SafeObservableCollection is bound to the UI
        _dispatcher = System.Windows.Threading.Dispatcher.CurrentDispatcher
    End Sub

    ''' <summary>
    ''' Adds a range of items to the collection
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub AppendList(values As IEnumerable(Of T))
        ' Each item goes through Add on its own. Listeners get one Add event per item, and off the
        ' UI thread each item is a separate queued dispatcher call.
        Dim Item As T
        For Each Item In values
            Me.Add(Item)
        Next
    End Sub

    ''' <summary>
    ''' Off the UI thread the item is only queued. Until the dispatcher runs it, Count and Contains
    ''' on any thread still see the old contents. Queued calls at the same priority run in the order
    ''' they were posted.
    ''' </summary>
    Public Sub Add(item As T) Implements IList(Of T).Add
        ' Check if we are on the UI thread
        If System.Threading.Thread.CurrentThread Is _dispatcher.Thread Then
            ' If we are just do the work
            doAdd(item)
        Else
            ' If we are not call this method again but this time on the UI Thread by using a dispatcher. This gets around
            ' the cross thread operation error that can occur, also if we wish we can use Begin invoke as it only has to
            ' appear to be thread safe, the call does not need to block on the UI thread
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Action(Sub() doAdd(item)))
        End If

    End Sub

    Public Sub Clear() Implements IList(Of T).Clear
        ' Check if we are on the UI thread
        If System.Threading.Thread.CurrentThread Is _dispatcher.Thread Then
            ' If we are just do the work
            doClear()
        Else
            ' If we are not call this method again but this time on the UI Thread by using a dispatcher. This gets around
            ' the cross thread operation error that can occur, also if we wish we can use Begin invoke as it only has to
            ' appear to be thread safe, the call does not need to block on the UI thread
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Action(Sub() doClear()))
        End If
    End Sub

    ''' <summary>
    ''' A timeout of -1 waits with no limit. Every lock in this class uses the same value.
    ''' </summary>
    Public Function Contains(item As T) As Boolean Implements IList(Of T).Contains
        ' Should be thread safe, first acquire reader lock
        sync.AcquireReaderLock(-1)

        ' Read the value from the list
        Dim value As Boolean = _collection.Contains(item)

        ' Release the lock
        sync.ReleaseReaderLock()

        ' Return the value
        Return value
    End Function

    ''' <summary>
    ''' This takes the writer lock, so the copy waits for all readers and blocks every other access
    ''' until it finishes.
    ''' </summary>
    Public Sub CopyTo(array As T(), arrayIndex As Integer) Implements IList(Of T).CopyTo
        ' Should be thread safe, first acquire write lock
        sync.AcquireWriterLock(-1)
        Try
            ' Read the value from the list, this is thread safe since we have a writer lock
            _collection.CopyTo(array, arrayIndex)
        Finally
            ' Release the lock
            sync.ReleaseWriterLock()
        End Try
    End Sub

    Public ReadOnly Property Count() As Integer Implements IList(Of T).Count
        Get
            ' Should be thread safe, first acquire reader lock
            sync.AcquireReaderLock(-1)

            ' Read the value from the list
            Dim value As Integer = _collection.Count

            ' Release the lock
            sync.ReleaseReaderLock()

            ' Return the value
            Return value
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements IList(Of T).IsReadOnly
        Get
            Return _isReadOnly
        End Get
    End Property

    Public Function Remove(item As T) As Boolean Implements IList(Of T).Remove
        ' Check if we are on the UI thread
        If System.Threading.Thread.CurrentThread Is _dispatcher.Thread Then
            ' If we are just do the work
            Return doRemove(item)
        Else
            ' If we are not call this method again but this time on the UI Thread by using a dispatcher. This gets around
            ' the cross thread operation error that can occur, also if we wish we can use Begin invoke as it only has to
            ' appear to be thread safe, the call does not need to block on the UI thread
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Func(Of T, Boolean)(AddressOf doRemove), item)
        End If
    End Function

    ''' <summary>
    ''' No lock is taken here. If a write lands during enumeration, the List enumerator throws
    ''' InvalidOperationException on its next MoveNext.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of T) Implements IList(Of T).GetEnumerator
        ' Values are below, the enumerator we get is the one that the array does not the one of this collection
        ' This collection does not implement an enumerator

        Return _collection.GetEnumerator()
    End Function

    Public Function IndexOf(item As T) As Integer Implements IList(Of T).IndexOf
        ' Should be thread safe, first acquire reader lock
        sync.AcquireReaderLock(-1)

        ' Read the value from the list
        Dim value As Integer = _collection.IndexOf(item)

        ' Release the lock
        sync.ReleaseReaderLock()

        ' Return the value
        Return value
    End Function

    Public Sub Insert(index As Integer, item As T) Implements IList(Of T).Insert
        ' Check if we are on the UI thread
        If System.Threading.Thread.CurrentThread Is _dispatcher.Thread Then
            ' If we are just do the work
            doInsert(index, item)
        Else
            ' If we are not call this method again but this time on the UI Thread by using a dispatcher. This gets around
            ' the cross thread operation error that can occur, also if we wish we can use Begin invoke as it only has to
            ' appear to be thread safe, the call does not need to block on the UI thread
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Action(Sub() doInsert(index, item)))
        End If
    End Sub

    Public Property Item(index As Integer) As T Implements IList(Of T).Item
        Get
            ' Should be thread safe, first acquire reader lock
            sync.AcquireReaderLock(-1)
            Try
                ' Read the value from the list
                Dim value As T = _collection(index)

                ' Return the value
                Return value
            Finally
                ' Release the lock
                sync.ReleaseReaderLock()
            End Try
        End Get
        Set(value As T)
            ' Should be thread safe, first acquire writer lock
            sync.AcquireWriterLock(-1)
            Try
                ' Dont allow access if the list doesnt contain anythign or if the index is
                ' out of bounds
                If _collection.Count = 0 OrElse _collection.Count <= index Then
                    ' An index equal to or past Count is ignored without an exception. With 3 items,
                    ' setting index 3 does nothing.
                    Return
                End If

                ' Set the value in the list, and tell bound views which item it replaced
                Dim oldItem As T = _collection(index)
                _collection(index) = value
                RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Replace, value, oldItem, index))
            Finally
                sync.ReleaseWriterLock()
            End Try
        End Set
    End Property

    Public Sub RemoveAt(index As Integer) Implements IList(Of T).RemoveAt
        ' Check if we are on the UI thread
        If System.Threading.Thread.CurrentThread Is _dispatcher.Thread Then
            ' If we are just do the work
            doRemoveAt(index)
        Else
            ' If we are not call this method again but this time on the UI Thread by using a dispatcher. This gets around
            ' the cross thread operation error that can occur, also if we wish we can use Begin invoke as it only has to
            ' appear to be thread safe, the call does not need to block on the UI thread
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Action(Sub() doRemoveAt(index)))
        End If
    End Sub

    Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _collection.GetEnumerator
    End Function

    ''' <summary>
    ''' Handlers run on the UI thread while the writer lock is still held, so reads from other
    ''' threads wait until every handler returns.
    ''' </summary>
    Private Sub doAdd(item As T)
        ' Should be thread safe, first acquire writer lock
        sync.AcquireWriterLock(-1)

        ' Add the object to the list
        _collection.Add(item)

        ' Notify any listeners that this event has occured
        RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Add, item))

        ' Release the lock
        sync.ReleaseWriterLock()
    End Sub

    ''' <summary>
    ''' Reset carries no items, so listeners must read the whole list again.
    ''' </summary>
    Private Sub doClear()
        ' Should be thread safe, first acquire writer lock
        sync.AcquireWriterLock(-1)

        ' Clear the list
        _collection.Clear()

        ' Notify any listeners that this event has occured
        RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))

        ' Release the lock
        sync.ReleaseWriterLock()
    End Sub

    Private Function doRemove(item As T) As Boolean
        ' Should be thread safe, first acquire writer lock
        sync.AcquireWriterLock(-1)
        ' The index is taken before removing so the Remove event can carry the item's former
        ' position, which bound views use to find the row.
        Dim index As Integer = _collection.IndexOf(item)

        ' Dont remove something that doesnt exist
        If index = -1 Then
            sync.ReleaseWriterLock()
            Return False
        End If

        ' Remove the object from the list
        Dim removed As Boolean = _collection.Remove(item)

        ' Notify any listeners that this event has occurred, only do this if the value was removed
        If removed Then
            RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Remove, item, index))
        End If


        ' Release the lock
        sync.ReleaseWriterLock()

        ' Return
        Return removed
    End Function

    ''' <summary>
    ''' The event carries the index so views insert at that position rather than appending.
    ''' </summary>
    Private Sub doInsert(index As Integer, item As T)
        ' Should be thread safe, first acquire writer lock
        sync.AcquireWriterLock(-1)
        Try
            ' Insert the object into the list
            _collection.Insert(index, item)

            ' Notify any listeners that this event has occured
            RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Add, item, index))
        Finally
            ' Release the lock
            sync.ReleaseWriterLock()
        End Try
    End Sub

    ''' <summary>
    ''' This raises Reset rather than Remove, so bound views rebuild from the whole list instead of
    ''' dropping one row. An index at or past Count is ignored and raises no event.
    ''' </summary>
    Private Sub doRemoveAt(index As Integer)
        ' Should be thread safe, first acquire writer lock
        sync.AcquireWriterLock(-1)
        Try
            ' Dont allow access if the list doesnt contain anything or if the index is
            ' out of bounds
            If _collection.Count = 0 OrElse _collection.Count <= index Then
                Return
            End If

            ' Remove the object from the list
            _collection.RemoveAt(index)

            ' Notify any listeners that this event has occured
            RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))
        Finally
            ' Release the lock
            sync.ReleaseWriterLock()
        End Try
    End Sub

End Class
End Namespace
