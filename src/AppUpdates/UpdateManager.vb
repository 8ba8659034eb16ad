Namespace BrateNo.AppUpdates

''' <summary>
''' Performs the top-level management of application upgrades.
''' Upgrades include database schema changes and other
''' application changes (other than code replacement).
''' </summary>
Public Class UpdateManager

    ''' <summary>
    ''' Holds all of the updates ever created
    ''' for this application.  This needs to be updated
    ''' whenever an upgrade is added.
    ''' </summary>
    Private _AllUpdates As New List(Of AppUpdateBase)

    ''' <summary>
    ''' Holds a list of updates pending to update
    ''' the database.
    ''' </summary>
    Private _PendingUpdates As New List(Of AppUpdateBase)


    ''' <summary>
    ''' Initializes a new instance of the <see cref="UpdateManager"/> class.
    ''' </summary>
    Public Sub New()
        ' Always add updates in this order.  Once added, never remove them.
        ' The order of the array determines the order in which updates are executed.
        _AllUpdates.Add(New Versions.UpdateV1())
        _AllUpdates.Add(New Versions.UpdateV2())

        ' Get the lastest version of the update that was performed
        Dim lastVersion As Integer = Val(modMain.GetOption("update_version"))

        ' For each update in the entire list of updates,
        ' if it has a version greather than that of the
        ' last update performed, the previous update did not
        ' save this update.  In this case, it needs to be
        ' added to the pending updates.
        For Each update As AppUpdateBase In _AllUpdates
            ' Strict greater-than means the update whose number is stored is never rerun. Val
            ' reads a non-numeric stored value as 0, so every update counts as pending.
            If update.Version > lastVersion Then _PendingUpdates.Add(update)
        Next
    End Sub

    ''' <summary>
    ''' Gets a value indicating whether there are updates
    ''' pending that will impact the database schema.
    ''' </summary>
    ''' <returns>
    ''' 	<c>true</c> if pending updates; otherwise, <c>false</c>.
    ''' </returns>
    Public Function UpdatesPending() As Boolean
        If _PendingUpdates.Count > 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Does the pending updates.
    ''' </summary>
    ''' <returns>True on success, False on failure.</returns>
    Public Function DoUpdates() As Boolean
        Dim code As Boolean = True

        For Each pending As AppUpdateBase In _PendingUpdates
            If pending.Update Then
                ' The version is stored after each success, so if a later update fails, the next
                ' run resumes at that one instead of repeating earlier work.
                modMain.SetOption("update_version", CStr(pending.Version))
            Else
                ' appUpdate failed.  Fail the entire update process.
                code = False
                ' Stopping here keeps the stored version below the failed update, so it and every
                ' later one stay pending.
                Exit For
            End If
        Next

        Return code
    End Function
End Class
End Namespace
