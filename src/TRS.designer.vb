Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Table(Name:="dbo.TRS")>  _
Public Class TRS
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _TRSID As Integer
    
    Private _Township As String
    
    Private _TwpDir As System.Nullable(Of Char)
    
    Private _TwpFrac As String
    
    Private _Range As String
    
    Private _RgeDir As System.Nullable(Of Char)
    
    Private _RgeFrac As String
    
    Private _Section As String
    
    Private _SectionTemplateID As System.Nullable(Of Integer)
    
    Private _SectionTemplate As EntityRef(Of SectionTemplate)
    
    Public Sub New()
        MyBase.New
        Me._SectionTemplate = New EntityRef(Of SectionTemplate)()
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TRSID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property TRSID() As Integer
        Get
            Return Me._TRSID
        End Get
        Set
            If ((Me._TRSID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._TRSID = value
                Me.SendPropertyChanged("TRSID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Township", DbType:="VarChar(5)")>  _
    Public Property Township() As String
        Get
            Return Me._Township
        End Get
        Set
            If (String.Equals(Me._Township, value) = false) Then
                Me.SendPropertyChanging
                Me._Township = value
                Me.SendPropertyChanged("Township")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TwpDir", DbType:="VarChar(1)")>  _
    Public Property TwpDir() As System.Nullable(Of Char)
        Get
            Return Me._TwpDir
        End Get
        Set
            If (Me._TwpDir.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TwpDir = value
                Me.SendPropertyChanged("TwpDir")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TwpFrac", DbType:="VarChar(2)")>  _
    Public Property TwpFrac() As String
        Get
            Return Me._TwpFrac
        End Get
        Set
            If (String.Equals(Me._TwpFrac, value) = false) Then
                Me.SendPropertyChanging
                Me._TwpFrac = value
                Me.SendPropertyChanged("TwpFrac")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Range", DbType:="VarChar(4)")>  _
    Public Property Range() As String
        Get
            Return Me._Range
        End Get
        Set
            If (String.Equals(Me._Range, value) = false) Then
                Me.SendPropertyChanging
                Me._Range = value
                Me.SendPropertyChanged("Range")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RgeDir", DbType:="VarChar(1)")>  _
    Public Property RgeDir() As System.Nullable(Of Char)
        Get
            Return Me._RgeDir
        End Get
        Set
            If (Me._RgeDir.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RgeDir = value
                Me.SendPropertyChanged("RgeDir")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RgeFrac", DbType:="VarChar(2)")>  _
    Public Property RgeFrac() As String
        Get
            Return Me._RgeFrac
        End Get
        Set
            If (String.Equals(Me._RgeFrac, value) = false) Then
                Me.SendPropertyChanging
                Me._RgeFrac = value
                Me.SendPropertyChanged("RgeFrac")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Section", DbType:="VarChar(2)")>  _
    Public Property Section() As String
        Get
            Return Me._Section
        End Get
        Set
            If (String.Equals(Me._Section, value) = false) Then
                Me.SendPropertyChanging
                Me._Section = value
                Me.SendPropertyChanged("Section")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SectionTemplateID", DbType:="Int")>  _
    Public Property SectionTemplateID() As System.Nullable(Of Integer)
        Get
            Return Me._SectionTemplateID
        End Get
        Set
            If (Me._SectionTemplateID.Equals(value) = false) Then
                If Me._SectionTemplate.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._SectionTemplateID = value
                Me.SendPropertyChanged("SectionTemplateID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SectionTemplate_TRS", Storage:="_SectionTemplate", ThisKey:="SectionTemplateID", OtherKey:="SectionTemplateID", IsForeignKey:=true)>  _
    Public Property SectionTemplate() As SectionTemplate
        Get
            Return Me._SectionTemplate.Entity
        End Get
        Set
            Dim previousValue As SectionTemplate = Me._SectionTemplate.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._SectionTemplate.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._SectionTemplate.Entity = Nothing
                    previousValue.TRS.Remove(Me)
                End If
                Me._SectionTemplate.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.TRS.Add(Me)
                    Me._SectionTemplateID = value.SectionTemplateID
                Else
                    Me._SectionTemplateID = CType(Nothing,System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("SectionTemplate")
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
