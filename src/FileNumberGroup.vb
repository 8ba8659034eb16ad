' Maps one row of the dbo.FileNumberGroups table as a LINQ to SQL entity. Each column property
' setter first compares the new value with the stored one. If they differ, it raises
' PropertyChanging, writes the field, then raises PropertyChanged with the property name. That
' order lets a change tracker see the entity before the field changes. The Instruments collection
' is an EntitySet whose attach and detach callbacks set or clear each Instrument's
' FileNumberGroup, so adding or removing an item also updates the other side of the association.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel
Namespace BrateNo
<Table([Name]:="dbo.FileNumberGroups")> _
Public Class FileNumberGroup
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object is used for every changing notification, so none names the specific
    ''' property and none is allocated per call.
    ''' </summary>
    Private Shared emptyChangingEventArgs As New PropertyChangingEventArgs(String.Empty)

    Private _ID As Integer

    Private _Name As String

    Private _FieldLabel As String

    Private _AutoFileEnabled As Boolean

    ''' <summary>
    ''' Nullable because the mapped Int column has no NOT NULL, so Nothing stands for a database
    ''' NULL.
    ''' </summary>
    Private _NextAvailFileNumber As Nullable(Of Integer)

    Private _ConditionalStatement As String

    Private _Instruments As EntitySet(Of Instrument)

    Public Sub New()
        ' Adding an Instrument to this set calls attach_Instruments, and removing one calls
        ' detach_Instruments.
        _Instruments = New EntitySet(Of Instrument)(AddressOf Me.attach_Instruments, AddressOf Me.detach_Instruments)

    End Sub

    ''' <summary>
    ''' The database assigns the identity value, and AutoSync.OnInsert reads it back into _ID after
    ''' an insert.
    ''' </summary>
    <[Column](Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            ' Setting the same value again raises no events and changes nothing.
            If ((Me._ID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property

    <[Column](Storage:="_Name", DbType:="VarChar(150)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side: Nothing to Nothing is no
            ' change, but Nothing to "" counts as a change.
            If (String.Equals(Me._Name, value) = False) Then
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
            End If
        End Set
    End Property

    <[Column](Storage:="_FieldLabel", DbType:="VarChar(50)")> _
    Public Property FieldLabel() As String
        Get
            Return Me._FieldLabel
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FieldLabel, value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldLabel = value
                Me.SendPropertyChanged("FieldLabel")
            End If
        End Set
    End Property


    <[Column](Storage:="_AutoFileEnabled", DbType:="Bit NOT NULL")> _
    Public Property AutoFileEnabled() As Boolean
        Get
            Return Me._AutoFileEnabled
        End Get
        Set(ByVal value As Boolean)
            If ((Me._AutoFileEnabled = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._AutoFileEnabled = value
                Me.SendPropertyChanged("AutoFileEnabled")
            End If
        End Set
    End Property


    <[Column](Storage:="_NextAvailFileNumber", DbType:="Int")> _
    Public Property NextAvailFileNumber() As Nullable(Of Integer)
        Get
            Return Me._NextAvailFileNumber
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable Equals treats two Nothings as equal: 5 to 5 is skipped, but Nothing to 0
            ' raises both events.
            If _NextAvailFileNumber.Equals(value) = False Then
                Me.SendPropertyChanging()
                Me._NextAvailFileNumber = value
                Me.SendPropertyChanged("NextAvailFileNumber")
            End If
        End Set
    End Property


    <[Column](Storage:="_ConditionalStatement", DbType:="VarChar(100)")> _
    Public Property ConditionalStatement() As String
        Get
            Return Me._ConditionalStatement
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ConditionalStatement, value) = False) Then
                Me.SendPropertyChanging()
                Me._ConditionalStatement = value
                Me.SendPropertyChanged("ConditionalStatement")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Links the Instruments whose FileNumberGroupID equals this group's ID.
    ''' </summary>
    <Association(Name:="FileNumberGroup_Instrument", Storage:="_Instruments", ThisKey:="ID", OtherKey:="FileNumberGroupID")> _
    Public Property Instruments() As EntitySet(Of Instrument)
        Get
            Return Me._Instruments
        End Get
        Set(ByVal value As EntitySet(Of Instrument))
            ' Assign copies the items into the existing set, so the callbacks wired in the
            ' constructor stay attached.
            Me._Instruments.Assign(value)
        End Set
    End Property


    Public Event PropertyChanging(ByVal sender As Object, ByVal e As PropertyChangingEventArgs) Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged


    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the event's backing delegate; when it is Nothing, no handler is
        ' subscribed and nothing is raised.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the changing event, each call builds new args that carry the changed property's name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If

    End Sub


    ''' <summary>
    ''' Raises changing on this group, then points the added instrument back at it.
    ''' </summary>
    Private Sub attach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging()
        entity.FileNumberGroup = Me
    End Sub

    ''' <summary>
    ''' Raises changing on this group, then clears the removed instrument's back-reference.
    ''' </summary>
    Private Sub detach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging()
        entity.FileNumberGroup = Nothing
    End Sub

End Class
End Namespace
