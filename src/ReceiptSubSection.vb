' Groups receipt layout items under a name and a vertical Top offset.
Namespace BrateNo
<Serializable()> _
Public Class ReceiptSubSection

#Region "Properties"
    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Private mTop As Integer
    Public Property Top() As Integer
        Get
            Return mTop
        End Get
        Set(ByVal value As Integer)
            mTop = value
        End Set
    End Property
#End Region

#Region "Collections"
    Private mItems As New ArrayList()

    ''' <summary>
    ''' Items is an untyped ArrayList, so XmlArrayItem tells the XML serializer to write and read
    ''' each entry as a ReceiptLayoutItem.
    ''' </summary>
    <Xml.Serialization.XmlArrayItem(GetType(ReceiptLayoutItem))> _
    Public Property Items() As ArrayList
        Get
            Return mItems
        End Get
        Set(ByVal value As ArrayList)
            ' The setter replaces the whole list reference rather than copying entries.
            mItems = value
        End Set
    End Property
#End Region

End Class
End Namespace
