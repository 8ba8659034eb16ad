Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace BrateNo
''' <summary>
''' Maps one row of dbo.WorkflowTasks (the workflow steps, created by update 42), with the users and schemas that
''' use it.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.WorkflowTasks")> _
Public Class WorkflowTask
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _TaskID As Integer

    Private _TaskName As String

    Private _UserWorkflowTasks As EntitySet(Of UserWorkflowTask)

    Private _WorkflowSchemaTasks As EntitySet(Of WorkflowSchemaTask)

    Public Sub New()
        MyBase.New
        Me._UserWorkflowTasks = New EntitySet(Of UserWorkflowTask)(AddressOf Me.attach_UserWorkflowTasks, AddressOf Me.detach_UserWorkflowTasks)
        Me._WorkflowSchemaTasks = New EntitySet(Of WorkflowSchemaTask)(AddressOf Me.attach_WorkflowSchemaTasks, AddressOf Me.detach_WorkflowSchemaTasks)
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaskID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property TaskID() As Integer
        Get
            Return Me._TaskID
        End Get
        Set
            If ((Me._TaskID = value) = false) Then
                Me.SendPropertyChanging
                Me._TaskID = value
                Me.SendPropertyChanged("TaskID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaskName", DbType:="VarChar(20)")> _
    Public Property TaskName() As String
        Get
            Return Me._TaskName
        End Get
        Set
            If (String.Equals(Me._TaskName, value) = false) Then
                Me.SendPropertyChanging
                Me._TaskName = value
                Me.SendPropertyChanged("TaskName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowTask_UserWorkflowTask", Storage:="_UserWorkflowTasks", ThisKey:="TaskID", OtherKey:="TaskID")> _
    Public Property UserWorkflowTasks() As EntitySet(Of UserWorkflowTask)
        Get
            Return Me._UserWorkflowTasks
        End Get
        Set
            Me._UserWorkflowTasks.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowTask_WorkflowSchemaTask", Storage:="_WorkflowSchemaTasks", ThisKey:="TaskID", OtherKey:="TaskID")> _
    Public Property WorkflowSchemaTasks() As EntitySet(Of WorkflowSchemaTask)
        Get
            Return Me._WorkflowSchemaTasks
        End Get
        Set
            Me._WorkflowSchemaTasks.Assign(value)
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

    Private Sub attach_UserWorkflowTasks(ByVal entity As UserWorkflowTask)
        Me.SendPropertyChanging
        entity.WorkflowTask = Me
    End Sub

    Private Sub detach_UserWorkflowTasks(ByVal entity As UserWorkflowTask)
        Me.SendPropertyChanging
        entity.WorkflowTask = Nothing
    End Sub

    Private Sub attach_WorkflowSchemaTasks(ByVal entity As WorkflowSchemaTask)
        Me.SendPropertyChanging
        entity.WorkflowTask = Me
    End Sub

    Private Sub detach_WorkflowSchemaTasks(ByVal entity As WorkflowSchemaTask)
        Me.SendPropertyChanging
        entity.WorkflowTask = Nothing
    End Sub
End Class
End Namespace
