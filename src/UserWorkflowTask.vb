' Maps a row of the dbo.UserWorkflowTasks table, tying a user key to a WorkflowTask and a
' DefaultView flag. Each column setter compares the new value with the stored one and acts only on
' a change: it raises PropertyChanging, writes the field and raises PropertyChanged with the
' property name. TaskID is backed both by a key field and by an EntityRef to the WorkflowTask. The
' WorkflowTask setter moves this row between the tasks' UserWorkflowTasks collections and copies
' the new task's TaskID. UserID is a plain nullable column with no object reference here.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel


Namespace BrateNo
<Table(Name:="dbo.UserWorkflowTasks")>  _
Public Class UserWorkflowTask
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _UserWorkflowTaskID As Integer
    
    Private _UserID As System.Nullable(Of Integer)
    
    Private _TaskID As System.Nullable(Of Integer)
    
    Private _DefaultView As System.Nullable(Of Boolean)
    
    Private _WorkflowTask As EntityRef(Of WorkflowTask)
    
    Public Sub New()
        MyBase.New
        ' Starts neither loaded nor assigned, so TaskID accepts direct writes until the
        ' WorkflowTask reference is set.
        Me._WorkflowTask = CType(Nothing,EntityRef(Of WorkflowTask))
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserWorkflowTaskID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property UserWorkflowTaskID() As Integer
        Get
            Return Me._UserWorkflowTaskID
        End Get
        Set
            If ((Me._UserWorkflowTaskID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserWorkflowTaskID = value
                Me.SendPropertyChanged("UserWorkflowTaskID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int")>  _
    Public Property UserID() As System.Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set
            ' UserID has no reference to guard, so any value, Nothing included, is written after
            ' the usual equality check.
            If (Me._UserID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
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
                ' After the WorkflowTask reference is loaded or assigned, a differing TaskID must
                ' come through the WorkflowTask property, so a direct write here throws; writing
                ' the same value does nothing.
                If Me._WorkflowTask.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._TaskID = value
                Me.SendPropertyChanged("TaskID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultView", DbType:="Bit")>  _
    Public Property DefaultView() As System.Nullable(Of Boolean)
        Get
            Return Me._DefaultView
        End Get
        Set
            If (Me._DefaultView.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DefaultView = value
                Me.SendPropertyChanged("DefaultView")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowTask_UserWorkflowTask", Storage:="_WorkflowTask", ThisKey:="TaskID", OtherKey:="TaskID", IsForeignKey:=true)>  _
    Public Property WorkflowTask() As WorkflowTask
        Get
            Return Me._WorkflowTask.Entity
        End Get
        Set
            Dim previousValue As WorkflowTask = Me._WorkflowTask.Entity
            ' Runs when the task differs or the reference has never been loaded or assigned, so
            ' assigning Nothing to a fresh row still marks it assigned and sets TaskID to Nothing.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._WorkflowTask.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing the reference before Remove means a re-entry into this setter
                    ' during removal sees no previous task and does not remove again.
                    Me._WorkflowTask.Entity = Nothing
                    previousValue.UserWorkflowTasks.Remove(Me)
                End If
                Me._WorkflowTask.Entity = value
                If (Not (value) Is Nothing) Then
                    value.UserWorkflowTasks.Add(Me)
                    ' TaskID follows the task's key, e.g. moving from a task with TaskID 4 to one
                    ' with 9 leaves TaskID at 9.
                    Me._TaskID = value.TaskID
                Else
                    Me._TaskID = CType(Nothing,Integer?)
                End If
                Me.SendPropertyChanged("WorkflowTask")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' Handlers are checked first, so with none attached nothing is raised.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
