' Maps one row of the dbo.EventLog table to an object for LINQ to SQL and reports every property
' change to listeners. Each public property is bound through its Column attribute to a private
' field, which LINQ to SQL fills directly when reading rows, so loading raises no events.
' Assignments through a property run in a fixed order: equality check, SendPropertyChanging, field
' write, then SendPropertyChanged. A tracking DataContext needs the changing notice before the
' field alters. EntryID is generated by the database and read back after insert.
Imports System.Security.Cryptography.DES
Imports System.Security.Cryptography.RijndaelManaged
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.EventLog")>
Public Class EventLog
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' These backing fields are the Storage targets of the Column attributes. Nullable types mirror
    ''' columns that allow NULL, and plain Integer fields mirror NOT NULL columns.
    ''' </summary>
    Private _EntryID As Integer
    Private _Title As String
    Private _UserID As Nullable(Of Integer)
    Private _EventDateTime As Nullable(Of DateTime)
    Private _Details As String
    Private _ItemType As Integer
    Private _ItemID As Integer
    Private _Workstation As String
    Private _DueDateTime As Nullable(Of DateTime)
    Private _WorkflowTaskID As Nullable(Of Integer)
    Private _EntryDateTime As Nullable(Of DateTime)

    ''' <summary>
    ''' One shared instance serves every changing notice, because that notice carries an empty
    ''' property name instead of naming the property, so nothing is allocated per assignment.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IDENTITY key: LINQ to SQL leaves it out of the INSERT and, through AutoSync.OnInsert, copies
    ''' the generated value back into _EntryID afterwards, so on a new entity it reads 0 until the
    ''' row is submitted.
    ''' </summary>
    <Column(Storage:="_EntryID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property EntryID() As Integer
        Get
            Return Me._EntryID
        End Get
        Set(ByVal value As Integer)
            ' The guard skips both notices when the value is unchanged, so reassigning the same
            ' number neither marks the entity modified nor wakes listeners.
            If ((Me._EntryID = value) = False) Then
                Me.SendPropertyChanging()
                Me._EntryID = value
                Me.SendPropertyChanged("EntryID")
            End If
        End Set
    End Property

    <Column(Storage:="_Title", DbType:="VarChar(255)")>
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals compares ordinally and accepts Nothing on either side.
            ' Going from Nothing to Nothing is a no-op, while going from Nothing to an empty
            ' string counts as a change.
            If (String.Equals(Me._Title, value) = False) Then
                Me.SendPropertyChanging()
                Me._Title = value
                Me.SendPropertyChanged("Title")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int")>
    Public Property UserID() As Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable Equals treats two empty values as equal and an empty value as unequal to
            ' any number. So changing UserID from Nothing to 5 raises both notices, but Nothing to
            ' Nothing raises neither.
            If (Me._UserID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_EventDateTime", DbType:="DateTime")>
    Public Property EventDateTime() As Nullable(Of DateTime)
        Get
            Return Me._EventDateTime
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (Me._EventDateTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._EventDateTime = value
                Me.SendPropertyChanged("EventDateTime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateCheck.Never leaves Details out of the optimistic concurrency comparison on update, so
    ''' a concurrent change to this column alone does not produce a conflict.
    ''' </summary>
    <Column(Storage:="_Details", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>
    Public Property Details() As String
        Get
            Return Me._Details
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Details, value) = False) Then
                Me.SendPropertyChanging()
                Me._Details = value
                Me.SendPropertyChanged("Details")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NOT NULL maps to a plain Integer, so a new entity saves 0 here unless a value is assigned.
    ''' </summary>
    <Column(Storage:="_ItemType", DbType:="Int NOT NULL")>
    Public Property ItemType() As Integer
        Get
            Return Me._ItemType
        End Get
        Set(ByVal value As Integer)
            If ((Me._ItemType = value) = False) Then
                Me.SendPropertyChanging()
                Me._ItemType = value
                Me.SendPropertyChanged("ItemType")
            End If
        End Set
    End Property

    <Column(Storage:="_ItemID", DbType:="Int NOT NULL")>
    Public Property ItemID() As Integer
        Get
            Return Me._ItemID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ItemID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ItemID = value
                Me.SendPropertyChanged("ItemID")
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

    <Column(Storage:="_DueDateTime", DbType:="DateTime")>
    Public Property DueDateTime() As Nullable(Of DateTime)
        Get
            Return Me._DueDateTime
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (Me._DueDateTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DueDateTime = value
                Me.SendPropertyChanged("DueDateTime")
            End If
        End Set
    End Property

    <Column(Storage:="_WorkflowTaskID", DbType:="Int")>
    Public Property WorkflowTaskID() As Nullable(Of Integer)
        Get
            Return Me._WorkflowTaskID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._WorkflowTaskID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._WorkflowTaskID = value
                Me.SendPropertyChanged("WorkflowTaskID")
            End If
        End Set
    End Property

    <Column(Storage:="_EntryDateTime", DbType:="DateTime")>
    Public Property EntryDateTime() As Nullable(Of DateTime)
        Get
            Return Me._EntryDateTime
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (Me._EntryDateTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._EntryDateTime = value
                Me.SendPropertyChanged("EntryDateTime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs before every field write. When no handler is attached, such as when nothing tracks the
    ''' entity, nothing is raised. It is Overridable so a subclass can hook in.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Raised after the write with the property's name, so bound listeners can refresh just that
    ''' property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace
