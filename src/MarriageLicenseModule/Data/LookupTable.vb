Namespace MarriageLicenseModule.Data
    ''' <summary>
    ''' Describes one lookup list (races, end reasons, proof types, states, consideration types):
    ''' its table, key, text column, and the optional Active flag and second value. Both modules
    ''' edit their lookups through one design built on this description.
    ''' </summary>
    Public Class LookupTable

        Public Sub New(ByVal caption As String, ByVal tableName As String, ByVal idColumn As String, ByVal textColumn As String,
                       Optional ByVal activeColumn As String = "", Optional ByVal extraColumn As String = "",
                       Optional ByVal extraCaption As String = "", Optional ByVal extraIsNumber As Boolean = False,
                       Optional ByVal idIsIdentity As Boolean = True)
            Me.Caption = caption
            Me.TableName = tableName
            Me.IdColumn = idColumn
            Me.TextColumn = textColumn
            Me.ActiveColumn = activeColumn
            Me.ExtraColumn = extraColumn
            Me.ExtraCaption = extraCaption
            Me.ExtraIsNumber = extraIsNumber
            Me.IdIsIdentity = idIsIdentity
        End Sub

        Public Property Caption As String
        Public Property TableName As String
        Public Property IdColumn As String
        Public Property TextColumn As String
        Public Property ActiveColumn As String
        Public Property ExtraColumn As String
        Public Property ExtraCaption As String
        Public Property ExtraIsNumber As Boolean
        Public Property IdIsIdentity As Boolean

        Public ReadOnly Property HasActive As Boolean
            Get
                Return Not String.IsNullOrEmpty(ActiveColumn)
            End Get
        End Property

        Public ReadOnly Property HasExtra As Boolean
            Get
                Return Not String.IsNullOrEmpty(ExtraColumn)
            End Get
        End Property

    End Class
End Namespace
