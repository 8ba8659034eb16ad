' Maps one row of dbo.Options for LINQ to SQL, holding a key and a string value together with a
' department, a user and a workstation. The class name is bracketed because Option is a Visual
' Basic keyword. Every setter checks for a real change, raises PropertyChanging, writes the field,
' then raises PropertyChanged with the property name. A tracking DataContext therefore sees the
' entity as modified only when a value actually differs.
Imports System
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.Options")>
Public Class [Option]
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private _OptionID As Integer
    Private _DeptID As Integer
    Private _UserID As Integer
    Private _Workstation As String
    Private _OptionKey As String
    Private _OptionValue As String

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IDENTITY primary key, left out of the INSERT and refreshed from the database after insert by
    ''' AutoSync.OnInsert.
    ''' </summary>
    <Column(Storage:="_OptionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property OptionID() As Integer
        Get
            Return Me._OptionID
        End Get
        Set(ByVal value As Integer)
            If ((Me._OptionID = value) = False) Then
                Me.SendPropertyChanging()
                Me._OptionID = value
                Me.SendPropertyChanged("OptionID")
            End If
        End Set
    End Property

    <Column(Storage:="_DeptID", DbType:="Int NOT NULL")>
    Public Property DeptID() As Integer
        Get
            Return Me._DeptID
        End Get
        Set(ByVal value As Integer)
            If ((Me._DeptID = value) = False) Then
                Me.SendPropertyChanging()
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike EventLog.UserID, this column is NOT NULL and a plain Integer, so an unassigned UserID
    ''' saves as 0.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL")>
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value) = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_Workstation", DbType:="VarChar(50)")>
    Public Property Workstation() As String
        Get
            Return Me._Workstation
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Workstation, value) = False) Then
                Me.SendPropertyChanging()
                Me._Workstation = value
                Me.SendPropertyChanged("Workstation")
            End If
        End Set
    End Property

    <Column(Storage:="_OptionKey", DbType:="VarChar(30)")>
    Public Property OptionKey() As String
        Get
            Return Me._OptionKey
        End Get
        Set(ByVal value As String)
            ' The comparison is ordinal, so a key that differs only in letter case counts as a
            ' change and raises both notices.
            If (String.Equals(Me._OptionKey, value) = False) Then
                Me.SendPropertyChanging()
                Me._OptionKey = value
                Me.SendPropertyChanged("OptionKey")
            End If
        End Set
    End Property

    ''' <summary>
    ''' VarChar(MAX) holds values of any length, while OptionKey is limited by its VarChar(30)
    ''' column type.
    ''' </summary>
    <Column(Storage:="_OptionValue", DbType:="VarChar(MAX)")>
    Public Property OptionValue() As String
        Get
            Return Me._OptionValue
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OptionValue, value) = False) Then
                Me.SendPropertyChanging()
                Me._OptionValue = value
                Me.SendPropertyChanged("OptionValue")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passes the shared empty-named args, and raises nothing when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace
