' Keeps one shared, lazily created collection of notification log entries and a command that asks
' the main form to register for server notifications. CleanLog empties the whole collection once
' it reaches 15 entries.
Imports System.ComponentModel
Imports BrateNo.Mvvm

Namespace BrateNo
    Public Class NotificationServiceLogControl


    End Class

End Namespace
Namespace BrateNo.ViewModel

    Public Class NotificationServiceLogViewModel

        Implements INotifyPropertyChanged


        ''' <summary>
        ''' Shared, so every instance of the view model reads and writes the same log.
        ''' </summary>
        Private Shared _loggedEntries As SafeObservableCollection(Of NotificationLogEntry)


#Region "Service interactions"

        Shared Property Log As SafeObservableCollection(Of NotificationLogEntry)
            Get
                ' Created on first read, so Log never returns Nothing.
                If _loggedEntries Is Nothing Then

                    _loggedEntries = New SafeObservableCollection(Of NotificationLogEntry)
                End If
                Return _loggedEntries
            End Get
            Private Set(value As SafeObservableCollection(Of NotificationLogEntry))
                _loggedEntries = value

            End Set
        End Property
        Shared Sub CleanLog()
            ' Reads the field rather than Log, so Log must have been read at least once before
            ' this is called. With 14 entries nothing happens; with 15 or more, all of them are
            ' removed.
            If _loggedEntries.Count >= 15 Then
                _loggedEntries.Clear()
            End If
        End Sub
        Private _registerClient As RelayCommand
        Public ReadOnly Property RegisterClient As System.Windows.Input.ICommand
            Get
                If _registerClient Is Nothing Then
                    ' Built once and cached. The call casts MainForm to frmMain, so any other form
                    ' type throws InvalidCastException when the command runs.
                    _registerClient = New RelayCommand(Sub() CType(MainForm, frmMain).RegisterWithBrateNoServerNotification())
                End If
                Return _registerClient
            End Get
        End Property


#End Region

#Region "INotifyPropertyChanged implementation"


        ' This implements INotifyPropertyChanged.
        Private Sub Notify(ByVal propertyName As String)
            ' Property changes are raised with this instance as the sender.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

#End Region

    End Class
End Namespace
