Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Table(Name:="dbo.Subdivisions")>  _
Public Class Subdivision
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _SubdivisionID As Integer
    
    Private _CityID As System.Nullable(Of Integer)
    
    Private _SubdivisionName As String
    
    Private _SubCode As String
    
    Private _Twp As String
    
    Private _Rge As String
    
    Private _Sec As String
    
    Private _Condo As System.Nullable(Of Boolean)
    
    Private _Legals As EntitySet(Of Legal)
    
    Public Sub New()
        MyBase.New
        Me._Legals = New EntitySet(Of Legal)(AddressOf Me.attach_Legals, AddressOf Me.detach_Legals)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubdivisionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property SubdivisionID() As Integer
        Get
            Return Me._SubdivisionID
        End Get
        Set
            If ((Me._SubdivisionID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._SubdivisionID = value
                Me.SendPropertyChanged("SubdivisionID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CityID", DbType:="Int")>  _
    Public Property CityID() As System.Nullable(Of Integer)
        Get
            Return Me._CityID
        End Get
        Set
            If (Me._CityID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CityID = value
                Me.SendPropertyChanged("CityID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubdivisionName", DbType:="VarChar(70)")>  _
    Public Property SubdivisionName() As String
        Get
            Return Me._SubdivisionName
        End Get
        Set
            If (String.Equals(Me._SubdivisionName, value) = false) Then
                Me.SendPropertyChanging
                Me._SubdivisionName = value
                Me.SendPropertyChanged("SubdivisionName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubCode", DbType:="VarChar(8)")>  _
    Public Property SubCode() As String
        Get
            Return Me._SubCode
        End Get
        Set
            If (String.Equals(Me._SubCode, value) = false) Then
                Me.SendPropertyChanging
                Me._SubCode = value
                Me.SendPropertyChanged("SubCode")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Twp", DbType:="VarChar(5)")>  _
    Public Property Twp() As String
        Get
            Return Me._Twp
        End Get
        Set
            If (String.Equals(Me._Twp, value) = false) Then
                Me.SendPropertyChanging
                Me._Twp = value
                Me.SendPropertyChanged("Twp")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rge", DbType:="VarChar(4)")>  _
    Public Property Rge() As String
        Get
            Return Me._Rge
        End Get
        Set
            If (String.Equals(Me._Rge, value) = false) Then
                Me.SendPropertyChanging
                Me._Rge = value
                Me.SendPropertyChanged("Rge")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sec", DbType:="VarChar(2)")>  _
    Public Property Sec() As String
        Get
            Return Me._Sec
        End Get
        Set
            If (String.Equals(Me._Sec, value) = false) Then
                Me.SendPropertyChanging
                Me._Sec = value
                Me.SendPropertyChanged("Sec")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Condo", DbType:="Bit")>  _
    Public Property Condo() As System.Nullable(Of Boolean)
        Get
            Return Me._Condo
        End Get
        Set
            If (Me._Condo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Condo = value
                Me.SendPropertyChanged("Condo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Subdivision_Legal", Storage:="_Legals", ThisKey:="SubdivisionID", OtherKey:="SubdivisionID")>  _
    Public Property Legals() As EntitySet(Of Legal)
        Get
            Return Me._Legals
        End Get
        Set
            Me._Legals.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
    Private Sub attach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.Subdivision = Me
    End Sub
    
    Private Sub detach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.Subdivision = Nothing
    End Sub
    
End Class
End Namespace
