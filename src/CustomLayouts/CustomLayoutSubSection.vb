' Describes a repeating band: the items laid out for one data row, the Top where the band starts,
' and the Height that rendering computes.
Namespace BrateNo.CustomLayouts

    Public Class CustomLayoutSubSection
        Private mName As String
        Private mTop As Integer
        ''' <summary>
        ''' Set by Render to row height times row count; Save does not write it.
        ''' </summary>
        Private _Height As Integer
        Private mItems As List(Of CustomLayoutItem)

        ''' <summary>
        ''' Items starts as an empty list, so loading can add to it directly.
        ''' </summary>
        Public Sub New()
            mItems = New List(Of CustomLayoutItem)
        End Sub

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property
        Public Property Top() As Integer
            Get
                Return mTop
            End Get
            Set(ByVal value As Integer)
                mTop = value
            End Set
        End Property
        Public Property Height() As Integer
            Get
                Return _Height
            End Get
            Set(ByVal value As Integer)
                _Height = value
            End Set
        End Property

        Public Property Items() As List(Of CustomLayoutItem)
            Get
                Return mItems
            End Get
            Set(ByVal value As List(Of CustomLayoutItem))
                mItems = value
            End Set
        End Property
    End Class
End Namespace
