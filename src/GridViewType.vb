' Maps one row of dbo.GridViewTypes for LINQ to SQL: a named type with a caller-supplied key and
' the set of GridView rows that reference it. The GridViews collection is built with attach and
' detach callbacks. Adding or removing a row therefore also sets or clears that row's
' GridViewType, which in turn updates the row's key.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.GridViewTypes")> _
Partial Public Class GridViewType
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _GridViewTypeID As Integer

    Private _Name As String

    Private _GridViews As EntitySet(Of GridView)

    Public Sub New()
        MyBase.New()
        ' The callbacks run when the collection gains or loses an item and wire the child's
        ' back-reference.
        Me._GridViews = New EntitySet(Of GridView)(AddressOf Me.attach_GridViews, AddressOf Me.detach_GridViews)
    End Sub

    ''' <summary>
    ''' The primary key is not generated by the database, so it must be set before insert.
    ''' </summary>
    <Column(Storage:="_GridViewTypeID", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property GridViewTypeID() As Integer
        Get
            Return Me._GridViewTypeID
        End Get
        Set(ByVal Value As Integer)
            If ((Me._GridViewTypeID = Value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._GridViewTypeID = Value
                Me.SendPropertyChanged("GridViewTypeID")
            End If

        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(25)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal Value As String)
            If (String.Equals(Me._Name, Value) = False) Then
                Me.SendPropertyChanging()
                Me._Name = Value
                Me.SendPropertyChanged("Name")
            End If

        End Set
    End Property

    <Association(Name:="GridViewType_GridView", Storage:="_GridViews", ThisKey:="GridViewTypeID", OtherKey:="GridViewTypeID")> _
    Public Property GridViews() As EntitySet(Of GridView)
        Get
            Return Me._GridViews
        End Get
        Set(ByVal Value As EntitySet(Of GridView))
            ' Assign replaces the current contents with the given items, raising attach and detach
            ' for each change rather than swapping the collection object.
            Me._GridViews.Assign(Value)
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Protected Overridable Sub SendPropertyChanging()
        If ((Not (PropertyChangingEvent) Is Nothing) _
                    AndAlso (PropertyChangingEvent Is Nothing = False)) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (PropertyChangedEvent) Is Nothing) _
                    AndAlso (PropertyChangedEvent Is Nothing = False)) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Raises PropertyChanging on this type, then sets the child's GridViewType, whose setter
    ''' updates the child's key and leaves any previous type's collection.
    ''' </summary>
    Private Sub attach_GridViews(ByVal entity As GridView)
        Me.SendPropertyChanging()
        entity.GridViewType = Me
    End Sub

    ''' <summary>
    ''' Clearing the child's reference through its setter also sets the child's GridViewTypeID to 0.
    ''' </summary>
    Private Sub detach_GridViews(ByVal entity As GridView)
        Me.SendPropertyChanging()
        entity.GridViewType = Nothing
    End Sub
End Class
End Namespace
