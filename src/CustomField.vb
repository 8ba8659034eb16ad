' Maps rows of dbo.CustomFields to objects for LINQ to SQL. Each field has an optional parent
' CustomFieldGroup and a set of CustomFieldValue children. Scalar setters skip equal values and
' wrap each write in PropertyChanging and PropertyChanged events for change tracking. The group
' link is kept consistent from both ends. The CustomFieldGroup setter updates the group's
' CustomFields set and the FieldGroupID key. The CustomFieldValues set calls back into this class
' whenever a value is added or removed, so that the value's own reference is repointed.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace BrateNo
<Table(Name:="dbo.CustomFields")> _
Public Class CustomField
	Implements INotifyPropertyChanging, INotifyPropertyChanged

	''' <summary>
	''' A single shared argument with an empty property name is reused for every PropertyChanging
	''' raise instead of allocating one per write.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _FieldID As Integer

    Private _FieldGroupID As Nullable(Of Integer)

    Private _FieldName As String

    Private _FieldType As String

    Private _MaxLength As Nullable(Of Integer)

    Private _ListValues As String

    Private _SortOrder As Nullable(Of Integer)

    Private _CustomFieldValues As EntitySet(Of CustomFieldValue)

    Private _CustomFieldGroup As EntityRef(Of CustomFieldGroup)

    Public Sub New()
        MyBase.New()
        ' The add and remove callbacks passed here fire whenever an item enters or leaves the set.
        ' This keeps each CustomFieldValue's back reference matching the set it sits in.
        Me._CustomFieldValues = New EntitySet(Of CustomFieldValue)(AddressOf Me.attach_CustomFieldValues, AddressOf Me.detach_CustomFieldValues)
        Me._CustomFieldGroup = New EntityRef(Of CustomFieldGroup)
    End Sub

    ''' <summary>
    ''' The key is generated by the database as an identity and is read back after insert, so values
    ''' set here before an insert are not what gets stored.
    ''' </summary>
    <Column(Storage:="_FieldID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property FieldID() As Integer
        Get
            Return Me._FieldID
        End Get
        Set(ByVal value As Integer)
            If ((Me._FieldID = value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldID = value
                Me.SendPropertyChanged("FieldID")
            End If
        End Set
    End Property

    <Column(Storage:="_FieldGroupID", DbType:="Int")> _
    Public Property FieldGroupID() As Nullable(Of Integer)
        Get
            Return Me._FieldGroupID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._FieldGroupID.Equals(value) = False) Then
                ' Writing the key while the group reference is loaded or assigned throws, because
                ' the key and the reference would then point at different groups.
                If Me._CustomFieldGroup.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging()
                Me._FieldGroupID = value
                Me.SendPropertyChanged("FieldGroupID")
            End If
        End Set
    End Property

    <Column(Storage:="_FieldName", DbType:="VarChar(30)")> _
    Public Property FieldName() As String
        Get
            Return Me._FieldName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FieldName, value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldName = value
                Me.SendPropertyChanged("FieldName")
            End If
        End Set
    End Property

    <Column(Storage:="_FieldType", DbType:="VarChar(4)")> _
    Public Property FieldType() As String
        Get
            Return Me._FieldType
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FieldType, value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldType = value
                Me.SendPropertyChanged("FieldType")
            End If
        End Set
    End Property

    <Column(Storage:="_MaxLength", DbType:="Int")> _
    Public Property MaxLength() As Nullable(Of Integer)
        Get
            Return Me._MaxLength
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._MaxLength.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._MaxLength = value
                Me.SendPropertyChanged("MaxLength")
            End If
        End Set
    End Property

    <Column(Storage:="_ListValues", DbType:="VarChar(1024)")> _
    Public Property ListValues() As String
        Get
            Return Me._ListValues
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ListValues, value) = False) Then
                Me.SendPropertyChanging()
                Me._ListValues = value
                Me.SendPropertyChanged("ListValues")
            End If
        End Set
    End Property

    <Column(Storage:="_SortOrder", DbType:="Int")> _
    Public Property SortOrder() As Nullable(Of Integer)
        Get
            Return Me._SortOrder
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._SortOrder.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._SortOrder = value
                Me.SendPropertyChanged("SortOrder")
            End If
        End Set
    End Property

    <Association(Name:="CustomField_CustomFieldValue", Storage:="_CustomFieldValues", ThisKey:="FieldID", OtherKey:="FieldID")> _
    Public Property CustomFieldValues() As EntitySet(Of CustomFieldValue)
        Get
            Return Me._CustomFieldValues
        End Get
        Set(ByVal value As EntitySet(Of CustomFieldValue))
            ' Assign replaces the contents of the existing set rather than the set object itself,
            ' so the attach and detach callbacks stay wired up.
            Me._CustomFieldValues.Assign(value)
        End Set
    End Property

    <Association(Name:="CustomFieldGroup_CustomField", Storage:="_CustomFieldGroup", ThisKey:="FieldGroupID", OtherKey:="FieldGroupID", IsForeignKey:=True)> _
    Public Property CustomFieldGroup() As CustomFieldGroup
        Get
            Return Me._CustomFieldGroup.Entity
        End Get
        Set(ByVal value As CustomFieldGroup)
            Dim previousValue As CustomFieldGroup = Me._CustomFieldGroup.Entity
            ' The HasLoadedOrAssignedValue test forces the first assignment through, even when the
            ' value is Nothing, so the reference becomes assigned and FieldGroupID gets locked.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._CustomFieldGroup.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' Removing from the old group's CustomFields runs that group's
                ' detach_CustomFields, which sets this property to Nothing. Because the reference
                ' was already cleared and is marked assigned, that nested call sees equal values
                ' and returns without effect.
                If (Not (previousValue) Is Nothing) Then
                    Me._CustomFieldGroup.Entity = Nothing
                    previousValue.CustomFields.Remove(Me)
                End If
                Me._CustomFieldGroup.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Add runs the group's attach_CustomFields, which assigns this same group back
                    ' here. The nested call finds previous and new values equal and does nothing,
                    ' so there is no loop.
                    value.CustomFields.Add(Me)
                    ' The key follows the group directly, without a FieldGroupID event. A group
                    ' with FieldGroupID 3 gives _FieldGroupID 3, and clearing the group leaves the
                    ' key with no value.
                    Me._FieldGroupID = value.FieldGroupID
                Else
                    Me._FieldGroupID = New Nullable(Of Integer)
                End If
                Me.SendPropertyChanged("CustomFieldGroup")
            End If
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
    ''' The field raises its own PropertyChanging before repointing the added value, so the tracker
    ''' sees the field as changing too.
    ''' </summary>
    Private Sub attach_CustomFieldValues(ByVal entity As CustomFieldValue)
        Me.SendPropertyChanging()
        entity.CustomField = Me
    End Sub

    ''' <summary>
    ''' Clearing the removed value's reference leaves it without a parent field rather than deleting
    ''' it.
    ''' </summary>
    Private Sub detach_CustomFieldValues(ByVal entity As CustomFieldValue)
        Me.SendPropertyChanging()
        entity.CustomField = Nothing
    End Sub
End Class
End Namespace
