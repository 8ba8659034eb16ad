Option Strict On
Option Explicit On

Namespace BrateNo
    <Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.WorkflowFields")>  _
    Public Class WorkflowField
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _FieldID As Integer

        Private _FieldName As String

        Private _FieldKey As String

        Private _WorkflowSchemaFields As System.Data.Linq.EntitySet(Of WorkflowSchemaField)

        Public Sub New()
            MyBase.New
            Me._WorkflowSchemaFields = New System.Data.Linq.EntitySet(Of WorkflowSchemaField)(AddressOf Me.attach_WorkflowSchemaFields, AddressOf Me.detach_WorkflowSchemaFields)
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property FieldID() As Integer
            Get
                Return Me._FieldID
            End Get
            Set
                If ((Me._FieldID = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._FieldID = value
                    Me.SendPropertyChanged("FieldID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldName", DbType:="VarChar(20)")>  _
        Public Property FieldName() As String
            Get
                Return Me._FieldName
            End Get
            Set
                If (String.Equals(Me._FieldName, value) = false) Then
                    Me.SendPropertyChanging
                    Me._FieldName = value
                    Me.SendPropertyChanged("FieldName")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldKey", DbType:="VarChar(8)")>  _
        Public Property FieldKey() As String
            Get
                Return Me._FieldKey
            End Get
            Set
                If (String.Equals(Me._FieldKey, value) = false) Then
                    Me.SendPropertyChanging
                    Me._FieldKey = value
                    Me.SendPropertyChanged("FieldKey")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowField_WorkflowSchemaField", Storage:="_WorkflowSchemaFields", ThisKey:="FieldID", OtherKey:="FieldID")>  _
        Public Property WorkflowSchemaFields() As Global.System.Data.Linq.EntitySet(Of WorkflowSchemaField)
            Get
                Return Me._WorkflowSchemaFields
            End Get
            Set
                Me._WorkflowSchemaFields.Assign(value)
            End Set
        End Property

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        Private Sub attach_WorkflowSchemaFields(ByVal entity As WorkflowSchemaField)
            Me.SendPropertyChanging
            entity.WorkflowField = Me
        End Sub

        Private Sub detach_WorkflowSchemaFields(ByVal entity As WorkflowSchemaField)
            Me.SendPropertyChanging
            entity.WorkflowField = CType(Nothing,WorkflowField)
        End Sub
    End Class

    <Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.WorkflowSchemas")>  _
    Public Class WorkflowSchema
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _SchemaID As Integer

        Private _SchemaName As String

        Private _WorkflowSchemaTasks As System.Data.Linq.EntitySet(Of WorkflowSchemaTask)

        Private _Instruments As System.Data.Linq.EntitySet(Of Instrument)

        Private _WorkflowSchemaFields As System.Data.Linq.EntitySet(Of WorkflowSchemaField)

        Public Sub New()
            MyBase.New
            Me._WorkflowSchemaTasks = New System.Data.Linq.EntitySet(Of WorkflowSchemaTask)(AddressOf Me.attach_WorkflowSchemaTasks, AddressOf Me.detach_WorkflowSchemaTasks)
            Me._Instruments = New System.Data.Linq.EntitySet(Of Instrument)(AddressOf Me.attach_Instruments, AddressOf Me.detach_Instruments)
            Me._WorkflowSchemaFields = New System.Data.Linq.EntitySet(Of WorkflowSchemaField)(AddressOf Me.attach_WorkflowSchemaFields, AddressOf Me.detach_WorkflowSchemaFields)
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchemaID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property SchemaID() As Integer
            Get
                Return Me._SchemaID
            End Get
            Set
                If ((Me._SchemaID = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._SchemaID = value
                    Me.SendPropertyChanged("SchemaID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchemaName", DbType:="VarChar(20)")>  _
        Public Property SchemaName() As String
            Get
                Return Me._SchemaName
            End Get
            Set
                If (String.Equals(Me._SchemaName, value) = false) Then
                    Me.SendPropertyChanging
                    Me._SchemaName = value
                    Me.SendPropertyChanged("SchemaName")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_WorkflowSchemaTask", Storage:="_WorkflowSchemaTasks", ThisKey:="SchemaID", OtherKey:="SchemaID")>  _
        Public Property WorkflowSchemaTasks() As Global.System.Data.Linq.EntitySet(Of WorkflowSchemaTask)
            Get
                Return Me._WorkflowSchemaTasks
            End Get
            Set
                Me._WorkflowSchemaTasks.Assign(value)
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_Instrument", Storage:="_Instruments", ThisKey:="SchemaID", OtherKey:="WorkflowSchemaID")>  _
        Public Property Instruments() As Global.System.Data.Linq.EntitySet(Of Instrument)
            Get
                Return Me._Instruments
            End Get
            Set
                Me._Instruments.Assign(value)
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_WorkflowSchemaField", Storage:="_WorkflowSchemaFields", ThisKey:="SchemaID", OtherKey:="SchemaID")>  _
        Public Property WorkflowSchemaFields() As Global.System.Data.Linq.EntitySet(Of WorkflowSchemaField)
            Get
                Return Me._WorkflowSchemaFields
            End Get
            Set
                Me._WorkflowSchemaFields.Assign(value)
            End Set
        End Property

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        Private Sub attach_WorkflowSchemaTasks(ByVal entity As WorkflowSchemaTask)
            Me.SendPropertyChanging
            entity.WorkflowSchema = Me
        End Sub

        Private Sub detach_WorkflowSchemaTasks(ByVal entity As WorkflowSchemaTask)
            Me.SendPropertyChanging
            entity.WorkflowSchema = CType(Nothing,WorkflowSchema)
        End Sub

        Private Sub attach_Instruments(ByVal entity As Instrument)
            Me.SendPropertyChanging
            entity.WorkflowSchema = Me
        End Sub

        Private Sub detach_Instruments(ByVal entity As Instrument)
            Me.SendPropertyChanging
            entity.WorkflowSchema = CType(Nothing,WorkflowSchema)
        End Sub

        Private Sub attach_WorkflowSchemaFields(ByVal entity As WorkflowSchemaField)
            Me.SendPropertyChanging
            entity.WorkflowSchema = Me
        End Sub

        Private Sub detach_WorkflowSchemaFields(ByVal entity As WorkflowSchemaField)
            Me.SendPropertyChanging
            entity.WorkflowSchema = CType(Nothing,WorkflowSchema)
        End Sub
    End Class

    <Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.WorkflowSchemaTasks")>  _
    Public Class WorkflowSchemaTask
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _WorkflowSchemaTaskID As Integer

        Private _SchemaID As System.Nullable(Of Integer)

        Private _TaskID As System.Nullable(Of Integer)

        Private _TaskOrder As System.Nullable(Of Integer)

        Private _DueInHours As System.Nullable(Of Integer)

        Private _WorkflowSchema As System.Data.Linq.EntityRef(Of WorkflowSchema)

        Private _WorkflowTask As System.Data.Linq.EntityRef(Of WorkflowTask)

        Public Sub New()
            MyBase.New
            Me._WorkflowSchema = New System.Data.Linq.EntityRef(Of WorkflowSchema)()
            Me._WorkflowTask = New System.Data.Linq.EntityRef(Of WorkflowTask)()
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkflowSchemaTaskID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property WorkflowSchemaTaskID() As Integer
            Get
                Return Me._WorkflowSchemaTaskID
            End Get
            Set
                If ((Me._WorkflowSchemaTaskID = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._WorkflowSchemaTaskID = value
                    Me.SendPropertyChanged("WorkflowSchemaTaskID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchemaID", DbType:="Int")>  _
        Public Property SchemaID() As System.Nullable(Of Integer)
            Get
                Return Me._SchemaID
            End Get
            Set
                If (Me._SchemaID.Equals(value) = false) Then
                    If Me._WorkflowSchema.HasLoadedOrAssignedValue Then
                        Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._SchemaID = value
                    Me.SendPropertyChanged("SchemaID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaskID", DbType:="Int")>  _
        Public Property TaskID() As System.Nullable(Of Integer)
            Get
                Return Me._TaskID
            End Get
            Set
                If (Me._TaskID.Equals(value) = false) Then
                    If Me._WorkflowTask.HasLoadedOrAssignedValue Then
                        Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._TaskID = value
                    Me.SendPropertyChanged("TaskID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaskOrder", DbType:="Int")>  _
        Public Property TaskOrder() As System.Nullable(Of Integer)
            Get
                Return Me._TaskOrder
            End Get
            Set
                If (Me._TaskOrder.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._TaskOrder = value
                    Me.SendPropertyChanged("TaskOrder")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DueInHours", DbType:="Int")>  _
        Public Property DueInHours() As System.Nullable(Of Integer)
            Get
                Return Me._DueInHours
            End Get
            Set
                If (Me._DueInHours.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._DueInHours = value
                    Me.SendPropertyChanged("DueInHours")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_WorkflowSchemaTask", Storage:="_WorkflowSchema", ThisKey:="SchemaID", OtherKey:="SchemaID", IsForeignKey:=true)>  _
        Public Property WorkflowSchema() As WorkflowSchema
            Get
                Return Me._WorkflowSchema.Entity
            End Get
            Set
                Dim previousValue As WorkflowSchema = Me._WorkflowSchema.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._WorkflowSchema.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        Me._WorkflowSchema.Entity = Nothing
                        previousValue.WorkflowSchemaTasks.Remove(Me)
                    End If
                    Me._WorkflowSchema.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.WorkflowSchemaTasks.Add(Me)
                        Me._SchemaID = value.SchemaID
                    Else
                        Me._SchemaID = CType(Nothing,Integer?)
                    End If
                    Me.SendPropertyChanged("WorkflowSchema")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowTask_WorkflowSchemaTask", Storage:="_WorkflowTask", ThisKey:="TaskID", OtherKey:="TaskID", IsForeignKey:=true)>  _
        Public Property WorkflowTask() As WorkflowTask
            Get
                Return Me._WorkflowTask.Entity
            End Get
            Set
                Dim previousValue As WorkflowTask = Me._WorkflowTask.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._WorkflowTask.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        Me._WorkflowTask.Entity = Nothing
                        previousValue.WorkflowSchemaTasks.Remove(Me)
                    End If
                    Me._WorkflowTask.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.WorkflowSchemaTasks.Add(Me)
                        Me._TaskID = value.TaskID
                    Else
                        Me._TaskID = CType(Nothing,Integer?)
                    End If
                    Me.SendPropertyChanged("WorkflowTask")
                End If
            End Set
        End Property

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
