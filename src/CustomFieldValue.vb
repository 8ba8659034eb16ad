' Maps one row of dbo.CustomFieldValues for LINQ to SQL: a text value tied to a custom field and a
' document through nullable foreign keys. Each setter skips equal values; otherwise it raises
' PropertyChanging, stores the value and raises PropertyChanged, so the DataContext can track the
' edit. Each key is kept in step with its association: setting the parent object writes the key
' field, and once a parent is loaded or assigned the key can no longer be set directly.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.CustomFieldValues")> _
Partial Public Class CustomFieldValue
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared argument object with an empty property name is reused for every PropertyChanging
    ''' event, so listeners learn that something will change but not what.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _FieldValueID As Integer

    Private _FieldID As System.Nullable(Of Integer)

    Private _DocID As System.Nullable(Of Integer)

    Private _FieldValue As String

    Private _CustomField As EntityRef(Of CustomField)

    Private _Document As EntityRef(Of Document)

    ''' <summary>
    ''' Both references start unassigned, so HasLoadedOrAssignedValue is False and the key setters
    ''' accept values until an association is set or loaded.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me._CustomField = New EntityRef(Of CustomField)()
        Me._Document = New EntityRef(Of Document)()
    End Sub

    ''' <summary>
    ''' Identity column generated by the database; AutoSync.OnInsert reads the new value back into
    ''' this field after the row is inserted.
    ''' </summary>
    <Column(Storage:="_FieldValueID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property FieldValueID() As Integer
        Get
            Return Me._FieldValueID
        End Get
        Set(ByVal value As Integer)
            If ((Me._FieldValueID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._FieldValueID = value
                Me.SendPropertyChanged("FieldValueID")
            End If

        End Set
    End Property

    <Column(Storage:="_FieldID", DbType:="Int")> _
    Public Property FieldID() As System.Nullable(Of Integer)
        Get
            Return Me._FieldID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))

            ' Nullable Equals treats two Nothing values as equal, so clearing an already empty key
            ' raises no events. Changing the key while CustomField is loaded or assigned throws;
            ' change it through CustomField instead.
            If (Me._FieldID.Equals(value) = False) Then
                If Me._CustomField.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._FieldID = value
                Me.SendPropertyChanged("FieldID")
            End If

        End Set
    End Property

    <Column(Storage:="_DocID", DbType:="Int")> _
    Public Property DocID() As System.Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))

            ' Same rule as FieldID: once Document is loaded or assigned, this key is locked.
            If (Me._DocID.Equals(value) = False) Then
                If Me._Document.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If

        End Set
    End Property

    <Column(Storage:="_FieldValue", DbType:="VarChar(256)")> _
    Public Property FieldValue() As String
        Get
            Return Me._FieldValue
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side without throwing.
            If (String.Equals(Me._FieldValue, value) = False) Then
                Me.SendPropertyChanging()
                Me._FieldValue = value
                Me.SendPropertyChanged("FieldValue")
            End If

        End Set
    End Property

    <Association(Name:="CustomField_CustomFieldValue", Storage:="_CustomField", ThisKey:="FieldID", OtherKey:="FieldID", IsForeignKey:=True)> _
    Public Property CustomField() As CustomField
        Get
            Return Me._CustomField.Entity
        End Get
        Set(ByVal value As CustomField)
            Dim previousValue As CustomField = Me._CustomField.Entity
            ' The OrElse lets the first assignment run even when the value is unchanged: on a new
            ' instance, setting CustomField to Nothing still stores Nothing, marks the reference
            ' assigned and clears FieldID, after which the FieldID setter throws.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._CustomField.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before leaving the old parent's collection, so if
                    ' that collection calls back into this setter, previousValue is already
                    ' Nothing and the nested call changes nothing.
                    Me._CustomField.Entity = Nothing
                    previousValue.CustomFieldValues.Remove(Me)
                End If
                Me._CustomField.Entity = value
                If (Not (value) Is Nothing) Then
                    value.CustomFieldValues.Add(Me)
                    ' Writes the field, not the property, so the lock check is bypassed and no
                    ' separate FieldID event is raised; a parent whose FieldID is 7 sets this key
                    ' to 7.
                    Me._FieldID = value.FieldID
                Else
                    Me._FieldID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("CustomField")
            End If

        End Set
    End Property

    <Association(Name:="Document_CustomFieldValue", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=True)> _
    Public Property Document() As Document
        Get
            Return Me._Document.Entity
        End Get
        Set(ByVal value As Document)
            Dim previousValue As Document = Me._Document.Entity
            ' Mirrors the CustomField setter, keeping DocID in step with the assigned Document.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Document.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    Me._Document.Entity = Nothing
                    previousValue.CustomFieldValues.Remove(Me)
                End If
                Me._Document.Entity = value
                If (Not (value) Is Nothing) Then
                    value.CustomFieldValues.Add(Me)
                    Me._DocID = value.DocID
                Else
                    Me._DocID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("Document")
            End If

        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' PropertyChangingEvent is the backing delegate Visual Basic generates for the event; it is
    ''' Nothing when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (PropertyChangingEvent) Is Nothing) _
                    AndAlso (PropertyChangingEvent Is Nothing = False)) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (PropertyChangedEvent) Is Nothing) _
                    AndAlso (PropertyChangedEvent Is Nothing = False)) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
