' Maps one row of dbo.ReportDefinitions for LINQ to SQL and owns the collection of
' ReportSubDefinition rows that reference it by ReportDefinitionID. The collection is an EntitySet
' wired in the constructor to attach and detach handlers. Adding or removing a child through the
' set therefore also sets or clears that child's ReportDefinition reference. Scalar setters use
' the same change check, changing notice, write, changed notice order as the other entities.
Imports BrateNo.ExportLibrary
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.ReportDefinitions")>
Public Class ReportDefinition
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private _ReportDefinitionID As Integer
    Private _Name As String
    Private _Description As String
    Private _ReportType As Integer
    Private _LayoutData As String
    Private _ReportSubDefinitions As EntitySet(Of ReportSubDefinition)

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
        ' The handlers are supplied here at construction, so every instance's set keeps each
        ' child's back reference in step from the start.
        Me._ReportSubDefinitions = New EntitySet(Of ReportSubDefinition)(AddressOf Me.attach_ReportSubDefinitions, AddressOf Me.detach_ReportSubDefinitions)
    End Sub

    ''' <summary>
    ''' IDENTITY key, left out of the INSERT and copied back after insert through AutoSync.OnInsert.
    ''' </summary>
    <Column(Storage:="_ReportDefinitionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property ReportDefinitionID() As Integer
        Get
            Return Me._ReportDefinitionID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ReportDefinitionID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ReportDefinitionID = value
                Me.SendPropertyChanged("ReportDefinitionID")
            End If
        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(50)")>
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Name, value) = False) Then
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
            End If
        End Set
    End Property

    <Column(Storage:="_Description", DbType:="VarChar(1024)")>
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Description, value) = False) Then
                Me.SendPropertyChanging()
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property

    <Column(Storage:="_ReportType", DbType:="Int NOT NULL")>
    Public Property ReportType() As Integer
        Get
            Return Me._ReportType
        End Get
        Set(ByVal value As Integer)
            If ((Me._ReportType = value) = False) Then
                Me.SendPropertyChanging()
                Me._ReportType = value
                Me.SendPropertyChanged("ReportType")
            End If
        End Set
    End Property

    <Column(Storage:="_LayoutData", DbType:="VarChar(MAX)")>
    Public Property LayoutData() As String
        Get
            Return Me._LayoutData
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LayoutData, value) = False) Then
                Me.SendPropertyChanging()
                Me._LayoutData = value
                Me.SendPropertyChanged("LayoutData")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Parent side of the association, with no IsForeignKey. LINQ to SQL can fill the set on first
    ''' enumeration by matching ReportDefinitionID on the children.
    ''' </summary>
    <Association(Name:="ReportDefinition_ReportSubDefinition", Storage:="_ReportSubDefinitions", ThisKey:="ReportDefinitionID", OtherKey:="ReportDefinitionID")>
    Public Property ReportSubDefinitions() As EntitySet(Of ReportSubDefinition)
        Get
            Return Me._ReportSubDefinitions
        End Get
        Set(ByVal value As EntitySet(Of ReportSubDefinition))
            ' Assign loads the given items into the existing set instead of replacing the set
            ' object, so the handlers wired in the constructor stay in place and run for the items
            ' that come and go.
            Me._ReportSubDefinitions.Assign(value)
        End Set
    End Property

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

    Private Sub attach_ReportSubDefinitions(ByVal entity As ReportSubDefinition)
        ' Raises the changing notice on this parent first, then points the child's reference at
        ' this definition.
        Me.SendPropertyChanging()
        entity.ReportDefinition = Me
    End Sub

    Private Sub detach_ReportSubDefinitions(ByVal entity As ReportSubDefinition)
        ' Clearing the child's reference when it leaves the set keeps both sides of the
        ' association consistent.
        Me.SendPropertyChanging()
        entity.ReportDefinition = Nothing
    End Sub

End Class
End Namespace
