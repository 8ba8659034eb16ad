' Maps one row of dbo.GridViews for LINQ to SQL: a named block of view data with a user number,
' linked to a GridViewType. Setters skip equal values and otherwise raise PropertyChanging, then
' PropertyChanged, around the store. GridViewTypeID and the GridViewType association are kept in
' step. The association setter also keeps the type's GridViews collection consistent through that
' class's attach and detach callbacks.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace BrateNo
<Table(Name:="dbo.GridViews")> _
Partial Public Class GridView
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A shared, empty-named argument reused for every PropertyChanging event on any instance.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _GridViewID As Integer

    Private _Name As String

    Private _UserID As Integer

    Private _GridViewTypeID As Integer

    Private _ViewData As String

    Private _GridViewType As EntityRef(Of GridViewType)

    ''' <summary>
    ''' The type reference starts unassigned, so GridViewTypeID can be set directly until
    ''' GridViewType is set or loaded.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me._GridViewType = New EntityRef(Of GridViewType)()
    End Sub

    ''' <summary>
    ''' Database-generated identity, copied back into the field after insert by AutoSync.OnInsert.
    ''' </summary>
    <Column(Storage:="_GridViewID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property GridViewID() As Integer
        Get
            Return Me._GridViewID
        End Get
        Set(ByVal value As Integer)
            If ((Me._GridViewID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._GridViewID = value
                Me.SendPropertyChanged("GridViewID")
            End If

        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(50)")> _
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

    ''' <summary>
    ''' Plain required integer; no association checks or synchronisation apply here.
    ''' </summary>
    <Column(Storage:="_UserID", DbType:="Int NOT NULL")> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Integer)
            If ((Me._UserID = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If

        End Set
    End Property

    <Column(Storage:="_GridViewTypeID", DbType:="Int NOT NULL")> _
    Public Property GridViewTypeID() As Integer
        Get
            Return Me._GridViewTypeID
        End Get
        Set(ByVal value As Integer)

            If ((Me._GridViewTypeID = value) _
                        = False) Then
                ' Once GridViewType is loaded or assigned, changing the key here throws
                ' ForeignKeyReferenceAlreadyHasValueException; assign GridViewType instead.
                If Me._GridViewType.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._GridViewTypeID = value
                Me.SendPropertyChanged("GridViewTypeID")
            End If

        End Set
    End Property

    <Column(Storage:="_ViewData", DbType:="VarChar(MAX)")> _
    Public Property ViewData() As String
        Get
            Return Me._ViewData
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ViewData, value) = False) Then
                Me.SendPropertyChanging()
                Me._ViewData = value
                Me.SendPropertyChanged("ViewData")
            End If

        End Set
    End Property

    <Association(Name:="GridViewType_GridView", Storage:="_GridViewType", ThisKey:="GridViewTypeID", OtherKey:="GridViewTypeID", IsForeignKey:=True)> _
    Public Property GridViewType() As GridViewType
        Get
            Return Me._GridViewType.Entity
        End Get
        Set(ByVal value As GridViewType)

            Dim previousValue As GridViewType = Me._GridViewType.Entity
            ' The OrElse makes the first assignment run even when the value matches, so assigning
            ' Nothing on a fresh instance still marks the reference assigned and sets the key to
            ' 0.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._GridViewType.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing first matters: Remove triggers GridViewType.detach_GridViews, which
                    ' sets this property to Nothing again, and because the reference is already
                    ' Nothing and assigned, that nested call does nothing instead of removing a
                    ' second time.
                    Me._GridViewType.Entity = Nothing
                    previousValue.GridViews.Remove(Me)
                End If
                Me._GridViewType.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Add triggers attach_GridViews, which assigns this same type back; the
                    ' reference already holds value, so the nested call is a no-op. A type with
                    ' GridViewTypeID 4 leaves the key at 4.
                    value.GridViews.Add(Me)
                    Me._GridViewTypeID = value.GridViewTypeID
                Else
                    ' CType(Nothing, Integer) is 0, because the key column is non-nullable.
                    Me._GridViewTypeID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("GridViewType")
            End If

        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' PropertyChangingEvent is the generated backing delegate, Nothing when no handler is
    ''' attached.
    ''' </summary>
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
End Class
End Namespace
