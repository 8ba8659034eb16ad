' Maps a row of the dbo.Users table to an object for LINQ to SQL. Each column property keeps its
' value in a private field. Its setter does nothing when the new value equals the stored one;
' otherwise it raises PropertyChanging before the write and PropertyChanged with the property name
' after it. The UserDepts collection holds the UserDept rows whose UserID matches this one. Its
' add and remove callbacks set each UserDept's User property, so both sides of the link and the
' UserDept's key stay in step.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


Namespace BrateNo
<Table(Name:="dbo.Users")>  _
Public Class User
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging event, so no
    ''' arguments object is built per change; listeners learn that something is about to change, not
    ''' which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _UserID As Integer
    
    Private _UserName As String
    
    Private _FullName As String
    
    Private _Password As String
    
    Private _CashDrawerID As System.Nullable(Of Integer)
    
    Private _Active As System.Nullable(Of Boolean)
    
    Private _Internal As System.Nullable(Of Boolean)
    
    Private _RequireReceiptLogin As System.Nullable(Of Boolean)
    
    Private _WorkflowEnabled As System.Nullable(Of Boolean)
    
    Private _UserDepts As EntitySet(Of UserDept)
    
    Public Sub New()
        MyBase.New
        ' The two callbacks run when a UserDept is added to or removed from this set, and point
        ' that UserDept's User reference at this object or at Nothing.
        Me._UserDepts = New EntitySet(Of UserDept)(AddressOf Me.attach_UserDepts, AddressOf Me.detach_UserDepts)
    End Sub
    
    ''' <summary>
    ''' The database assigns this identity value on insert, and AutoSync.OnInsert reads it back into
    ''' the object; a new User holds 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            ' Assigning the same value, e.g. 7 over 7, raises no events, so listeners see no
            ' change.
            If ((Me._UserID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserName", DbType:="VarChar(12)")>  _
    Public Property UserName() As String
        Get
            Return Me._UserName
        End Get
        Set
            If (String.Equals(Me._UserName, value) = false) Then
                Me.SendPropertyChanging
                Me._UserName = value
                Me.SendPropertyChanged("UserName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FullName", DbType:="VarChar(70)")>  _
    Public Property FullName() As String
        Get
            Return Me._FullName
        End Get
        Set
            If (String.Equals(Me._FullName, value) = false) Then
                Me.SendPropertyChanging
                Me._FullName = value
                Me.SendPropertyChanged("FullName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="VarChar(32)")>  _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set
            If (String.Equals(Me._Password, value) = false) Then
                Me.SendPropertyChanging
                Me._Password = value
                Me.SendPropertyChanged("Password")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CashDrawerID", DbType:="Int")>  _
    Public Property CashDrawerID() As System.Nullable(Of Integer)
        Get
            Return Me._CashDrawerID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing against a number as
            ' different, e.g. Nothing to 3 raises both events while Nothing to Nothing raises
            ' none.
            If (Me._CashDrawerID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CashDrawerID = value
                Me.SendPropertyChanged("CashDrawerID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Active", DbType:="Bit")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Internal", DbType:="Bit")>  _
    Public Property Internal() As System.Nullable(Of Boolean)
        Get
            Return Me._Internal
        End Get
        Set
            If (Me._Internal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Internal = value
                Me.SendPropertyChanged("Internal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RequireReceiptLogin", DbType:="Bit")>  _
    Public Property RequireReceiptLogin() As System.Nullable(Of Boolean)
        Get
            Return Me._RequireReceiptLogin
        End Get
        Set
            If (Me._RequireReceiptLogin.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RequireReceiptLogin = value
                Me.SendPropertyChanged("RequireReceiptLogin")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WorkflowEnabled", DbType:="Bit")>  _
    Public Property WorkflowEnabled() As System.Nullable(Of Boolean)
        Get
            Return Me._WorkflowEnabled
        End Get
        Set
            If (Me._WorkflowEnabled.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WorkflowEnabled = value
                Me.SendPropertyChanged("WorkflowEnabled")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="User_UserDept", Storage:="_UserDepts", ThisKey:="UserID", OtherKey:="UserID")>  _
    Public Property UserDepts() As EntitySet(Of UserDept)
        Get
            Return Me._UserDepts
        End Get
        Set
            ' Assign copies the given items into the existing set instead of swapping the object,
            ' which keeps the callbacks wired in the constructor in force.
            Me._UserDepts.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' With no handlers attached nothing is raised.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike SendPropertyChanging, each call builds a fresh arguments object carrying the property
    ''' name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' PropertyChanging is raised first, so listeners see this User about to change before the
    ''' UserDept's User setter moves the row, which also copies this User's UserID into it.
    ''' </summary>
    Private Sub attach_UserDepts(ByVal entity As UserDept)
        Me.SendPropertyChanging
        entity.User = Me
    End Sub
    
    ''' <summary>
    ''' Setting User to Nothing also clears the UserDept's UserID. When the UserDept setter itself
    ''' triggers this removal, it has already emptied its reference, so this nested assignment finds
    ''' nothing to change.
    ''' </summary>
    Private Sub detach_UserDepts(ByVal entity As UserDept)
        Me.SendPropertyChanging
        entity.User = Nothing
    End Sub
End Class
End Namespace
