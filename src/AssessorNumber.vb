' Maps rows of dbo.AssessorNumbers to objects for LINQ to SQL. Each row has an identity key, an
' optional document key, a number string of up to 30 characters and a receipt flag. Each setter
' skips equal values; otherwise it raises PropertyChanging before the write and PropertyChanged
' after it, so a DataContext can record original values and track edits. The Document reference
' and the DocID column are kept in step through the Document setter. DocID cannot be written
' directly once that reference is loaded or assigned.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace BrateNo
<Table(Name:="dbo.AssessorNumbers")> _
Public Class AssessorNumber
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty name serves every PropertyChanging raise, so listeners
    ''' learn only that the object is about to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _AssessorID As Integer

    Private _DocID As Nullable(Of Integer)

    Private _AssessorNumber As String

    Private _FromReceipt As Boolean

    Private _Document As EntityRef(Of Document)

    Public Sub New()
        MyBase.New()
        Me._Document = New EntityRef(Of Document)
    End Sub

    ''' <summary>
    ''' AutoSync.OnInsert copies the identity value the database assigns back into this field after
    ''' an insert, so a new object holds 0 until its changes are submitted.
    ''' </summary>
    <Column(Storage:="_AssessorID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property AssessorID() As Integer
        Get
            Return Me._AssessorID
        End Get
        Set(ByVal value As Integer)
            If ((Me._AssessorID = value) = False) Then
                Me.SendPropertyChanging()
                Me._AssessorID = value
                Me.SendPropertyChanged("AssessorID")
            End If
        End Set
    End Property

    <Column(Storage:="_DocID", DbType:="Int")> _
    Public Property DocID() As Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._DocID.Equals(value) = False) Then
                ' Once the Document reference is loaded or set, changing the key alone would leave
                ' the two disagreeing, so the key has to be changed through Document instead.
                If Me._Document.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging()
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If
        End Set
    End Property

    <Column(Storage:="_AssessorNumber", DbType:="VarChar(30)")> _
    Public Property AssessorNumber() As String
        Get
            Return Me._AssessorNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._AssessorNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._AssessorNumber = value
                Me.SendPropertyChanged("AssessorNumber")
            End If
        End Set
    End Property

    <Column(Storage:="_FromReceipt", DbType:="Bit NOT NULL")> _
    Public Property FromReceipt() As Boolean
        Get
            Return Me._FromReceipt
        End Get
        Set(ByVal value As Boolean)
            If ((Me._FromReceipt = value) = False) Then
                Me.SendPropertyChanging()
                Me._FromReceipt = value
                Me.SendPropertyChanged("FromReceipt")
            End If
        End Set
    End Property

    <Association(Name:="Document_AssessorNumber", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=True)> _
    Public Property Document() As Document
        Get
            Return Me._Document.Entity
        End Get
        Set(ByVal value As Document)
            Dim previousValue As Document = Me._Document.Entity
            ' The second test lets the first assignment through even when it equals the initial
            ' Nothing, so an unloaded reference still ends up marked as assigned.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Document.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before this object is removed from the old parent's
                ' list, so any call back into this setter during Remove finds no previous value
                ' and does nothing.
                If (Not (previousValue) Is Nothing) Then
                    Me._Document.Entity = Nothing
                    previousValue.AssessorNumbers.Remove(Me)
                End If
                Me._Document.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AssessorNumbers.Add(Me)
                    ' The key is copied from the new parent without raising DocID events. For
                    ' example, a parent with DocID 7 sets _DocID to 7, while Nothing leaves the
                    ' key without a value.
                    Me._DocID = value.DocID
                Else
                    Me._DocID = New Nullable(Of Integer)
                End If
                Me.SendPropertyChanged("Document")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
