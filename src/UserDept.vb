' Maps a row of the dbo.UserDept table, which links a User to a Department by their keys. Plain
' columns follow the same pattern: compare, notify before, write, then notify after. UserID and
' DeptID are each backed both by a key field and by an EntityRef to the related object. The User
' and Department setters keep the two in step: they take this row out of the old parent's
' UserDepts, add it to the new parent's, and copy that parent's key into the field. Once a
' reference is loaded or assigned, keys change only through the object properties.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel


Namespace BrateNo
<Table(Name:="dbo.UserDept")>  _
Public Class UserDept
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared by every instance and every event; it carries no property name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _UserDeptID As Integer
    
    Private _UserID As System.Nullable(Of Integer)
    
    Private _DeptID As System.Nullable(Of Integer)
    
    Private _Default As System.Nullable(Of Boolean)
    
    Private _Department As EntityRef(Of Department)
    
    Private _User As EntityRef(Of User)
    
    Public Sub New()
        MyBase.New
        ' Starting from the default EntityRef leaves both references neither loaded nor assigned,
        ' so UserID and DeptID can be set directly until one of them is.
        Me._Department = CType(Nothing,EntityRef(Of Department))
        Me._User = CType(Nothing,EntityRef(Of User))
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserDeptID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property UserDeptID() As Integer
        Get
            Return Me._UserDeptID
        End Get
        Set
            If ((Me._UserDeptID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserDeptID = value
                Me.SendPropertyChanged("UserDeptID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int")>  _
    Public Property UserID() As System.Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set
            If (Me._UserID.Equals(value) = false) Then
                ' Once User has been loaded or assigned, a differing key can only arrive through
                ' the User property; writing UserID directly then throws, while writing the value
                ' already held is a no-op.
                If Me._User.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", DbType:="Int")>  _
    Public Property DeptID() As System.Nullable(Of Integer)
        Get
            Return Me._DeptID
        End Get
        Set
            If (Me._DeptID.Equals(value) = false) Then
                ' The same rule applies to DeptID and the Department reference.
                If Me._Department.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Default", DbType:="Bit")>  _
    Public Property [Default]() As System.Nullable(Of Boolean)
        Get
            Return Me._Default
        End Get
        Set
            If (Me._Default.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Default = value
                Me.SendPropertyChanged("[Default]")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Department_UserDept", Storage:="_Department", ThisKey:="DeptID", OtherKey:="DeptID", IsForeignKey:=true)>  _
    Public Property Department() As Department
        Get
            Return Me._Department.Entity
        End Get
        Set
            Dim previousValue As Department = Me._Department.Entity
            ' The OrElse lets the body run even for an equal value when the reference was never
            ' loaded or assigned, e.g. assigning Nothing to a fresh row still marks the reference
            ' as assigned and clears DeptID.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Department.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is emptied before Remove, so if removal leads back into this
                    ' setter, previousValue is Nothing and nothing is removed twice.
                    Me._Department.Entity = Nothing
                    previousValue.UserDepts.Remove(Me)
                End If
                Me._Department.Entity = value
                If (Not (value) Is Nothing) Then
                    value.UserDepts.Add(Me)
                    Me._DeptID = value.DeptID
                Else
                    ' Clearing the reference also clears the key, so a row with no Department has
                    ' DeptID Nothing.
                    Me._DeptID = CType(Nothing,Integer?)
                End If
                Me.SendPropertyChanged("Department")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="User_UserDept", Storage:="_User", ThisKey:="UserID", OtherKey:="UserID", IsForeignKey:=true)>  _
    Public Property User() As User
        Get
            Return Me._User.Entity
        End Get
        Set
            Dim previousValue As User = Me._User.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._User.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' Trace from user A to user B: the reference is cleared. A.UserDepts.Remove then
                ' calls A's detach callback, which sets User to Nothing and finds nothing to
                ' change. Next, B.UserDepts.Add calls B's attach callback, which sets User to B; B
                ' is already stored, so that nested call does nothing.
                If (Not (previousValue) Is Nothing) Then
                    Me._User.Entity = Nothing
                    previousValue.UserDepts.Remove(Me)
                End If
                Me._User.Entity = value
                If (Not (value) Is Nothing) Then
                    value.UserDepts.Add(Me)
                    ' Copies the User's key as it is at this moment, e.g. 0 for a User whose
                    ' identity has not yet been assigned by an insert.
                    Me._UserID = value.UserID
                Else
                    Me._UserID = CType(Nothing,Integer?)
                End If
                Me.SendPropertyChanged("User")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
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
