' Maps one row of dbo.Images to an object for LINQ to SQL and links it to its Document and
' ImageType rows. Each image holds both raw foreign key values, DocID and ImageTypeID, and
' references to the related entities. The association setters keep each key in step with its
' reference and update the Images collection on both the old and the new related entity. Once a
' reference has been loaded or assigned, its key can only change by assigning the reference,
' because the key setters throw. Scalar setters follow the same check, changing notice, write,
' changed notice order as the other entities.
Imports BrateNo.Import
Imports BrateNo.ExportLibrary
Imports System.Security.Cryptography.DES
Imports System.Security.Cryptography.RijndaelManaged
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace BrateNo
<Table(Name:="dbo.Images")>
Public Class Image
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private _ImageID As Integer
    Private _DocID As Nullable(Of Integer)
    Private _RelativePath As String
    Private _Filename As String
    Private _PageNumber As Nullable(Of Integer)
    Private _ImageTypeID As Nullable(Of Integer)
    ''' <summary>
    ''' EntityRef wrappers hold the related entities. LINQ to SQL can load them on first access and
    ''' records whether a value has been loaded or assigned.
    ''' </summary>
    Private _Document As EntityRef(Of Document)
    Private _ImageType As EntityRef(Of ImageType)

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
        ' Both references start as empty EntityRef values with nothing loaded or assigned, which
        ' lets DocID and ImageTypeID be set freely until a reference is used.
        Me._Document = CType(Nothing, EntityRef(Of Document))
        Me._ImageType = CType(Nothing, EntityRef(Of ImageType))
    End Sub

    <Column(Storage:="_ImageID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property ImageID() As Integer
        Get
            Return Me._ImageID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ImageID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ImageID = value
                Me.SendPropertyChanged("ImageID")
            End If
        End Set
    End Property

    <Column(Storage:="_DocID", DbType:="Int")>
    Public Property DocID() As Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._DocID.Equals(value) = False) Then
                ' Once the Document reference is loaded or assigned, changing the key alone would
                ' leave the key and the reference pointing at different rows, so the change is
                ' refused. Reassign Document instead.
                If Me._Document.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks the string length against the VarChar(30) column type; the same holds
    ''' for Filename.
    ''' </summary>
    <Column(Storage:="_RelativePath", DbType:="VarChar(30)")>
    Public Property RelativePath() As String
        Get
            Return Me._RelativePath
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._RelativePath, value) = False) Then
                Me.SendPropertyChanging()
                Me._RelativePath = value
                Me.SendPropertyChanged("RelativePath")
            End If
        End Set
    End Property

    <Column(Storage:="_Filename", DbType:="VarChar(30)")>
    Public Property Filename() As String
        Get
            Return Me._Filename
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Filename, value) = False) Then
                Me.SendPropertyChanging()
                Me._Filename = value
                Me.SendPropertyChanged("Filename")
            End If
        End Set
    End Property

    <Column(Storage:="_PageNumber", DbType:="Int")>
    Public Property PageNumber() As Nullable(Of Integer)
        Get
            Return Me._PageNumber
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._PageNumber.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._PageNumber = value
                Me.SendPropertyChanged("PageNumber")
            End If
        End Set
    End Property

    <Column(Storage:="_ImageTypeID", DbType:="Int")>
    Public Property ImageTypeID() As Nullable(Of Integer)
        Get
            Return Me._ImageTypeID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._ImageTypeID.Equals(value) = False) Then
                If Me._ImageType.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._ImageTypeID = value
                Me.SendPropertyChanged("ImageTypeID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Foreign-key side of the association: DocID on this row matches DocID on the Document.
    ''' </summary>
    <Association(Name:="Document_Image", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=True)>
    Public Property Document() As Document
        Get
            Return Me._Document.Entity
        End Get
        Set(ByVal value As Document)
            Dim previousValue As Document = Me._Document.Entity
            ' The setter proceeds if the entity differs or the reference was never loaded or
            ' assigned. So even assigning Nothing to a fresh image marks the reference as assigned
            ' and locks DocID against direct change.
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._Document.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    ' The reference is cleared before this image is removed from the old
                    ' document's Images. If that removal calls back into this setter, as
                    ' ReportDefinition's detach handler does for its own children, the nested call
                    ' finds Nothing already in place and returns without recursing.
                    Me._Document.Entity = Nothing
                    previousValue.Images.Remove(Me)
                End If
                Me._Document.Entity = value
                If ((value Is Nothing) = False) Then
                    value.Images.Add(Me)
                    ' The key goes straight to the field, not through DocID, because the reference
                    ' is now assigned and DocID would throw. Assigning a document whose DocID is 7
                    ' leaves _DocID = 7; assigning Nothing leaves _DocID empty.
                    Me._DocID = New Nullable(Of Integer)(value.DocID)
                Else
                    Me._DocID = New Nullable(Of Integer)()
                End If
                Me.SendPropertyChanged("Document")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Document, keyed on ImageTypeID and updating the ImageType's Images
    ''' collection.
    ''' </summary>
    <Association(Name:="ImageType_Image", Storage:="_ImageType", ThisKey:="ImageTypeID", OtherKey:="ImageTypeID", IsForeignKey:=True)>
    Public Property ImageType() As ImageType
        Get
            Return Me._ImageType.Entity
        End Get
        Set(ByVal value As ImageType)
            Dim previousValue As ImageType = Me._ImageType.Entity
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._ImageType.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    Me._ImageType.Entity = Nothing
                    previousValue.Images.Remove(Me)
                End If
                Me._ImageType.Entity = value
                If ((value Is Nothing) = False) Then
                    value.Images.Add(Me)
                    Me._ImageTypeID = New Nullable(Of Integer)(value.ImageTypeID)
                Else
                    Me._ImageTypeID = New Nullable(Of Integer)()
                End If
                Me.SendPropertyChanged("ImageType")
            End If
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

End Class
End Namespace
