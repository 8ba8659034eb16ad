Option Strict On
Option Explicit On


Namespace BrateNo
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.FeeInputs")>  _
Public Class FeeInput
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _FeeInputID As Integer
    
    Private _Name As String
    
    Private _Code As String
    
    Private _Type As String
    
    Private _InternalType As String
    
    Private _SortOrder As System.Nullable(Of Integer)
    
    Private _MaxLength As System.Nullable(Of Integer)
    
    Private _CustomFieldID As System.Nullable(Of Integer)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FeeInputID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property FeeInputID() As Integer
        Get
            Return Me._FeeInputID
        End Get
        Set
            If ((Me._FeeInputID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FeeInputID = value
                Me.SendPropertyChanged("FeeInputID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(50)")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Code", DbType:="VarChar(20)")>  _
    Public Property Code() As String
        Get
            Return Me._Code
        End Get
        Set
            If (String.Equals(Me._Code, value) = false) Then
                Me.SendPropertyChanging
                Me._Code = value
                Me.SendPropertyChanged("Code")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Type", DbType:="VarChar(2)")>  _
    Public Property Type() As String
        Get
            Return Me._Type
        End Get
        Set
            If (String.Equals(Me._Type, value) = false) Then
                Me.SendPropertyChanging
                Me._Type = value
                Me.SendPropertyChanged("Type")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InternalType", DbType:="VarChar(12)")>  _
    Public Property InternalType() As String
        Get
            Return Me._InternalType
        End Get
        Set
            If (String.Equals(Me._InternalType, value) = false) Then
                Me.SendPropertyChanging
                Me._InternalType = value
                Me.SendPropertyChanged("InternalType")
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaxLength", DbType:="Int")>  _
    Public Property MaxLength() As System.Nullable(Of Integer)
        Get
            Return Me._MaxLength
        End Get
        Set
            If (Me._MaxLength.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MaxLength = value
                Me.SendPropertyChanged("MaxLength")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomFieldID", DbType:="Int")>  _
    Public Property CustomFieldID() As System.Nullable(Of Integer)
        Get
            Return Me._CustomFieldID
        End Get
        Set
            If (Me._CustomFieldID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CustomFieldID = value
                Me.SendPropertyChanged("CustomFieldID")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
