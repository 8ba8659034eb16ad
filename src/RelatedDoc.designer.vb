Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Table(Name:="dbo.RelatedDocs")>  _
Public Class RelatedDoc
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _PrimaryID As Integer
    
    Private _RelatedDocID As System.Nullable(Of Integer)
    
    Private _DocID As System.Nullable(Of Integer)
    
    Private _RelationID As System.Nullable(Of Integer)
    
    Private _RelatedDocNumber As String
    
    Private _RelatedBook As String
    
    Private _RelatedPage As String
    
    Private _PartialRelease As System.Nullable(Of Boolean)
    
    Private _FullRelease As System.Nullable(Of Boolean)
    
    Private _Released As System.Nullable(Of Boolean)
    
    Private _SortOrder As System.Nullable(Of Integer)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrimaryID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property PrimaryID() As Integer
        Get
            Return Me._PrimaryID
        End Get
        Set
            If ((Me._PrimaryID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._PrimaryID = value
                Me.SendPropertyChanged("PrimaryID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RelatedDocID", DbType:="Int")>  _
    Public Property RelatedDocID() As System.Nullable(Of Integer)
        Get
            Return Me._RelatedDocID
        End Get
        Set
            If (Me._RelatedDocID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RelatedDocID = value
                Me.SendPropertyChanged("RelatedDocID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocID", DbType:="Int")>  _
    Public Property DocID() As System.Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set
            If (Me._DocID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RelationID", DbType:="Int")>  _
    Public Property RelationID() As System.Nullable(Of Integer)
        Get
            Return Me._RelationID
        End Get
        Set
            If (Me._RelationID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RelationID = value
                Me.SendPropertyChanged("RelationID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RelatedDocNumber", DbType:="VarChar(20)")>  _
    Public Property RelatedDocNumber() As String
        Get
            Return Me._RelatedDocNumber
        End Get
        Set
            If (String.Equals(Me._RelatedDocNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._RelatedDocNumber = value
                Me.SendPropertyChanged("RelatedDocNumber")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RelatedBook", DbType:="VarChar(30)")>  _
    Public Property RelatedBook() As String
        Get
            Return Me._RelatedBook
        End Get
        Set
            If (String.Equals(Me._RelatedBook, value) = false) Then
                Me.SendPropertyChanging
                Me._RelatedBook = value
                Me.SendPropertyChanged("RelatedBook")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RelatedPage", DbType:="VarChar(10)")>  _
    Public Property RelatedPage() As String
        Get
            Return Me._RelatedPage
        End Get
        Set
            If (String.Equals(Me._RelatedPage, value) = false) Then
                Me.SendPropertyChanging
                Me._RelatedPage = value
                Me.SendPropertyChanged("RelatedPage")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PartialRelease", DbType:="Bit")>  _
    Public Property PartialRelease() As System.Nullable(Of Boolean)
        Get
            Return Me._PartialRelease
        End Get
        Set
            If (Me._PartialRelease.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PartialRelease = value
                Me.SendPropertyChanged("PartialRelease")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FullRelease", DbType:="Bit")>  _
    Public Property FullRelease() As System.Nullable(Of Boolean)
        Get
            Return Me._FullRelease
        End Get
        Set
            If (Me._FullRelease.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FullRelease = value
                Me.SendPropertyChanged("FullRelease")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Released", DbType:="Bit")>  _
    Public Property Released() As System.Nullable(Of Boolean)
        Get
            Return Me._Released
        End Get
        Set
            If (Me._Released.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Released = value
                Me.SendPropertyChanged("Released")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SortOrder", DbType:="Int")>  _
    Public Property SortOrder() As System.Nullable(Of Integer)
        Get
            Return Me._SortOrder
        End Get
        Set
            If (Me._SortOrder.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SortOrder = value
                Me.SendPropertyChanged("SortOrder")
            End If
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
    
End Class
End Namespace
