Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace BrateNo
''' <summary>
''' Maps one row of dbo.Instruments (the instrument types a document is recorded under), with the columns and
''' associations the queries and the other entities use.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Instruments")> _
Public Class Instrument
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _InstrumentID As Integer

    Private _Name As String

    Private _IsDocumentType As System.Nullable(Of Boolean)

    Private _Active As System.Nullable(Of Boolean)

    Private _BookTypeID As System.Nullable(Of Integer)

    Private _FeeStructureID As System.Nullable(Of Integer)

    Private _FieldGroupID As System.Nullable(Of Integer)

    Private _WorkflowSchemaID As System.Nullable(Of Integer)

    Private _FileNumberGroupID As System.Nullable(Of Integer)

    Private _BookType As EntityRef(Of BookType)

    Private _FeeStructure As EntityRef(Of FeeStructure)

    Private _CustomFieldGroup As EntityRef(Of CustomFieldGroup)

    Private _WorkflowSchema As EntityRef(Of WorkflowSchema)

    Private _FileNumberGroup As EntityRef(Of FileNumberGroup)

    Private _DeptInstruments As EntitySet(Of DeptInstrument)

    Private _DocInstruments As EntitySet(Of DocInstrument)

    Private _InstrumentGroupInstruments As EntitySet(Of InstrumentGroupInstrument)

    Public Sub New()
        MyBase.New
        Me._BookType = New EntityRef(Of BookType)()
        Me._FeeStructure = New EntityRef(Of FeeStructure)()
        Me._CustomFieldGroup = New EntityRef(Of CustomFieldGroup)()
        Me._WorkflowSchema = New EntityRef(Of WorkflowSchema)()
        Me._FileNumberGroup = New EntityRef(Of FileNumberGroup)()
        Me._DeptInstruments = New EntitySet(Of DeptInstrument)(AddressOf Me.attach_DeptInstruments, AddressOf Me.detach_DeptInstruments)
        Me._DocInstruments = New EntitySet(Of DocInstrument)(AddressOf Me.attach_DocInstruments, AddressOf Me.detach_DocInstruments)
        Me._InstrumentGroupInstruments = New EntitySet(Of InstrumentGroupInstrument)(AddressOf Me.attach_InstrumentGroupInstruments, AddressOf Me.detach_InstrumentGroupInstruments)
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InstrumentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property InstrumentID() As Integer
        Get
            Return Me._InstrumentID
        End Get
        Set
            If ((Me._InstrumentID = value) = false) Then
                Me.SendPropertyChanging
                Me._InstrumentID = value
                Me.SendPropertyChanged("InstrumentID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(255)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set
            If (String.Equals(Me._Name, value) = false) Then
                Me.SendPropertyChanging
                Me._Name = value
                Me.SendPropertyChanged("Name")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsDocumentType", DbType:="Bit")> _
    Public Property IsDocumentType() As System.Nullable(Of Boolean)
        Get
            Return Me._IsDocumentType
        End Get
        Set
            If (Me._IsDocumentType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IsDocumentType = value
                Me.SendPropertyChanged("IsDocumentType")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Active", DbType:="Bit")> _
    Public Property Active() As System.Nullable(Of Boolean)
        Get
            Return Me._Active
        End Get
        Set
            If (Me._Active.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Active = value
                Me.SendPropertyChanged("Active")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BookTypeID", DbType:="Int")> _
    Public Property BookTypeID() As System.Nullable(Of Integer)
        Get
            Return Me._BookTypeID
        End Get
        Set
            If (Me._BookTypeID.Equals(value) = false) Then
                If Me._BookType.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._BookTypeID = value
                Me.SendPropertyChanged("BookTypeID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FeeStructureID", DbType:="Int")> _
    Public Property FeeStructureID() As System.Nullable(Of Integer)
        Get
            Return Me._FeeStructureID
        End Get
        Set
            If (Me._FeeStructureID.Equals(value) = false) Then
                If Me._FeeStructure.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._FeeStructureID = value
                Me.SendPropertyChanged("FeeStructureID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldGroupID", DbType:="Int")> _
    Public Property FieldGroupID() As System.Nullable(Of Integer)
        Get
            Return Me._FieldGroupID
        End Get
        Set
            If (Me._FieldGroupID.Equals(value) = false) Then
                If Me._CustomFieldGroup.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._FieldGroupID = value
                Me.SendPropertyChanged("FieldGroupID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkflowSchemaID", DbType:="Int")> _
    Public Property WorkflowSchemaID() As System.Nullable(Of Integer)
        Get
            Return Me._WorkflowSchemaID
        End Get
        Set
            If (Me._WorkflowSchemaID.Equals(value) = false) Then
                If Me._WorkflowSchema.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._WorkflowSchemaID = value
                Me.SendPropertyChanged("WorkflowSchemaID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FileNumberGroupID", DbType:="Int")> _
    Public Property FileNumberGroupID() As System.Nullable(Of Integer)
        Get
            Return Me._FileNumberGroupID
        End Get
        Set
            If (Me._FileNumberGroupID.Equals(value) = false) Then
                If Me._FileNumberGroup.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._FileNumberGroupID = value
                Me.SendPropertyChanged("FileNumberGroupID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="BookType_Instrument", Storage:="_BookType", ThisKey:="BookTypeID", OtherKey:="BookTypeID", IsForeignKey:=true)> _
    Public Property BookType() As BookType
        Get
            Return Me._BookType.Entity
        End Get
        Set
            Dim previousValue As BookType = Me._BookType.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._BookType.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) = false) Then
                    Me._BookType.Entity = Nothing
                    previousValue.Instruments.Remove(Me)
                End If
                Me._BookType.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Instruments.Add(Me)
                    Me._BookTypeID = value.BookTypeID
                Else
                    Me._BookTypeID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("BookType")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="FeeStructure_Instrument", Storage:="_FeeStructure", ThisKey:="FeeStructureID", OtherKey:="FeeStructureID", IsForeignKey:=true)> _
    Public Property FeeStructure() As FeeStructure
        Get
            Return Me._FeeStructure.Entity
        End Get
        Set
            Dim previousValue As FeeStructure = Me._FeeStructure.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._FeeStructure.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) = false) Then
                    Me._FeeStructure.Entity = Nothing
                    previousValue.Instruments.Remove(Me)
                End If
                Me._FeeStructure.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Instruments.Add(Me)
                    Me._FeeStructureID = value.FeeStructureID
                Else
                    Me._FeeStructureID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("FeeStructure")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomFieldGroup_Instrument", Storage:="_CustomFieldGroup", ThisKey:="FieldGroupID", OtherKey:="FieldGroupID", IsForeignKey:=true)> _
    Public Property CustomFieldGroup() As CustomFieldGroup
        Get
            Return Me._CustomFieldGroup.Entity
        End Get
        Set
            Dim previousValue As CustomFieldGroup = Me._CustomFieldGroup.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._CustomFieldGroup.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) = false) Then
                    Me._CustomFieldGroup.Entity = Nothing
                    previousValue.Instruments.Remove(Me)
                End If
                Me._CustomFieldGroup.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Instruments.Add(Me)
                    Me._FieldGroupID = value.FieldGroupID
                Else
                    Me._FieldGroupID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("CustomFieldGroup")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_Instrument", Storage:="_WorkflowSchema", ThisKey:="WorkflowSchemaID", OtherKey:="SchemaID", IsForeignKey:=true)> _
    Public Property WorkflowSchema() As WorkflowSchema
        Get
            Return Me._WorkflowSchema.Entity
        End Get
        Set
            Dim previousValue As WorkflowSchema = Me._WorkflowSchema.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._WorkflowSchema.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) = false) Then
                    Me._WorkflowSchema.Entity = Nothing
                    previousValue.Instruments.Remove(Me)
                End If
                Me._WorkflowSchema.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Instruments.Add(Me)
                    Me._WorkflowSchemaID = value.SchemaID
                Else
                    Me._WorkflowSchemaID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("WorkflowSchema")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="FileNumberGroup_Instrument", Storage:="_FileNumberGroup", ThisKey:="FileNumberGroupID", OtherKey:="ID", IsForeignKey:=true)> _
    Public Property FileNumberGroup() As FileNumberGroup
        Get
            Return Me._FileNumberGroup.Entity
        End Get
        Set
            Dim previousValue As FileNumberGroup = Me._FileNumberGroup.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._FileNumberGroup.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) = false) Then
                    Me._FileNumberGroup.Entity = Nothing
                    previousValue.Instruments.Remove(Me)
                End If
                Me._FileNumberGroup.Entity = value
                If ((value Is Nothing) = false) Then
                    value.Instruments.Add(Me)
                    Me._FileNumberGroupID = value.ID
                Else
                    Me._FileNumberGroupID = CType(Nothing, System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("FileNumberGroup")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Instrument_DeptInstrument", Storage:="_DeptInstruments", ThisKey:="InstrumentID", OtherKey:="InstrumentID")> _
    Public Property DeptInstruments() As EntitySet(Of DeptInstrument)
        Get
            Return Me._DeptInstruments
        End Get
        Set
            Me._DeptInstruments.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Instrument_DocInstrument", Storage:="_DocInstruments", ThisKey:="InstrumentID", OtherKey:="InstrumentID")> _
    Public Property DocInstruments() As EntitySet(Of DocInstrument)
        Get
            Return Me._DocInstruments
        End Get
        Set
            Me._DocInstruments.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Instrument_InstrumentGroupInstrument", Storage:="_InstrumentGroupInstruments", ThisKey:="InstrumentID", OtherKey:="InstrumentID")> _
    Public Property InstrumentGroupInstruments() As EntitySet(Of InstrumentGroupInstrument)
        Get
            Return Me._InstrumentGroupInstruments
        End Get
        Set
            Me._InstrumentGroupInstruments.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_DeptInstruments(ByVal entity As DeptInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Me
    End Sub

    Private Sub detach_DeptInstruments(ByVal entity As DeptInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Nothing
    End Sub

    Private Sub attach_DocInstruments(ByVal entity As DocInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Me
    End Sub

    Private Sub detach_DocInstruments(ByVal entity As DocInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Nothing
    End Sub

    Private Sub attach_InstrumentGroupInstruments(ByVal entity As InstrumentGroupInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Me
    End Sub

    Private Sub detach_InstrumentGroupInstruments(ByVal entity As InstrumentGroupInstrument)
        Me.SendPropertyChanging
        entity.Instrument = Nothing
    End Sub
End Class
End Namespace
