' Maps rows of dbo.CustomFieldGroups to objects for LINQ to SQL. Each group has an identity key, a
' name of up to 20 characters and a tab name of up to 8, plus two child sets, Instruments and
' CustomFields. Setters raise PropertyChanging and PropertyChanged only when a value really
' changes. Adding an item to either set or removing one from it triggers a callback here that
' repoints the child's CustomFieldGroup reference. That in turn updates the child's FieldGroupID,
' so both ends of each link stay in agreement.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace BrateNo
<Table(Name:="dbo.CustomFieldGroups")> _
Public Class CustomFieldGroup
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _FieldGroupID As Integer

    Private _GroupName As String

    Private _TabName As String

    Private _Instruments As EntitySet(Of Instrument)

    Private _CustomFields As EntitySet(Of CustomField)

    Public Sub New()
        MyBase.New()
        ' Each set is built with the add and remove callbacks below, and they run whenever an item
        ' enters or leaves that set.
        Me._Instruments = New EntitySet(Of Instrument)(AddressOf Me.attach_Instruments, AddressOf Me.detach_Instruments)
        Me._CustomFields = New EntitySet(Of CustomField)(AddressOf Me.attach_CustomFields, AddressOf Me.detach_CustomFields)
    End Sub

    ''' <summary>
    ''' The identity value is filled in from the database after insert through AutoSync, and
    ''' children pick it up through their own group setter.
    ''' </summary>
    <Column(Storage:="_FieldGroupID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property FieldGroupID() As Integer
        Get
            Return Me._FieldGroupID
        End Get
        Set(ByVal value As Integer)
            If ((Me._FieldGroupID = value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldGroupID = value
                Me.SendPropertyChanged("FieldGroupID")
            End If
        End Set
    End Property

    <Column(Storage:="_GroupName", DbType:="VarChar(20)")> _
    Public Property GroupName() As String
        Get
            Return Me._GroupName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._GroupName, value) = False) Then
                Me.SendPropertyChanging()
                Me._GroupName = value
                Me.SendPropertyChanged("GroupName")
            End If
        End Set
    End Property

    <Column(Storage:="_TabName", DbType:="VarChar(8)")> _
    Public Property TabName() As String
        Get
            Return Me._TabName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TabName, value) = False) Then
                Me.SendPropertyChanging()
                Me._TabName = value
                Me.SendPropertyChanged("TabName")
            End If
        End Set
    End Property

    <Association(Name:="CustomFieldGroup_Instrument", Storage:="_Instruments", ThisKey:="FieldGroupID", OtherKey:="FieldGroupID")> _
    Public Property Instruments() As EntitySet(Of Instrument)
        Get
            Return Me._Instruments
        End Get
        Set(ByVal value As EntitySet(Of Instrument))
            ' Assign swaps in the given items while keeping the same set object, so its callbacks
            ' keep working.
            Me._Instruments.Assign(value)
        End Set
    End Property

    <Association(Name:="CustomFieldGroup_CustomField", Storage:="_CustomFields", ThisKey:="FieldGroupID", OtherKey:="FieldGroupID")> _
    Public Property CustomFields() As EntitySet(Of CustomField)
        Get
            Return Me._CustomFields
        End Get
        Set(ByVal value As EntitySet(Of CustomField))
            Me._CustomFields.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' The group raises PropertyChanging first, then points the instrument at itself, which updates
    ''' the instrument's own group key.
    ''' </summary>
    Private Sub attach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging()
        entity.CustomFieldGroup = Me
    End Sub

    Private Sub detach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging()
        entity.CustomFieldGroup = Nothing
    End Sub

    ''' <summary>
    ''' Setting the field's group to this group reaches CustomField's setter, whose Add call back
    ''' into this set finds the item already linked and stops.
    ''' </summary>
    Private Sub attach_CustomFields(ByVal entity As CustomField)
        Me.SendPropertyChanging()
        entity.CustomFieldGroup = Me
    End Sub

    ''' <summary>
    ''' Setting the reference to Nothing also clears the removed field's FieldGroupID through
    ''' CustomField's setter.
    ''' </summary>
    Private Sub detach_CustomFields(ByVal entity As CustomField)
        Me.SendPropertyChanging()
        entity.CustomFieldGroup = Nothing
    End Sub
End Class
End Namespace
