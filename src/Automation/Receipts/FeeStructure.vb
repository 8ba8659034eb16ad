' Loads the fee structure attached to one instrument and copies its ID, name, active flag and fee
' items into plain in-memory objects. All the work happens in the constructor, which reads through
' a data context and fills the fields before that context is disposed. The properties then only
' expose those copies.
Imports BrateNo

Namespace BrateNo.Automation.Receipts
Public Class FeeStructure

    Private _Id As Integer
    Public Property ID As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property

    Private _Name As String
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Dim _Active As Boolean
    Public Property Active As Boolean
        Get
            Return _Active
        End Get
        Set(ByVal value As Boolean)
            _Active = value
        End Set
    End Property

    ''' <summary>
    ''' The list is created at declaration, so the constructor appends to an empty list. If no
    ''' instrument matches, the object keeps ID 0, no name, Active False and this empty list.
    ''' </summary>
    Dim _Items As New List(Of FeeItem)
    Public Property Items As List(Of FeeItem)
        Get
            Return _Items
        End Get
        Set(ByVal value As List(Of FeeItem))
            _Items = value
        End Set
    End Property

    Public Sub New(ByVal instrumentID As Integer)

        Using ctx As New ServerDataDC
            Dim feeStructures = (From i In ctx.Instruments Where i.InstrumentID = instrumentID Select i.FeeStructure)
            ' The match is checked before First is called, so an unknown instrument ID leaves the
            ' defaults in place instead of throwing.
            If feeStructures.Any Then
                With feeStructures.First
                    _Active = .Active
                    _Id = .FeeStructureID
                    _Name = .Name
                    ' Each fee item is copied field by field into a new FeeItem while the context
                    ' is still open, because the context is disposed when the Using block ends.
                    For Each item In .FeeItems
                        Dim f As New FeeItem
                        f.AccountID = item.AccountID
                        f.Active = item.Active
                        f.FeeItemID = item.FeeItemID
                        f.FeeStructureID = item.FeeStructureID
                        f.Formula = item.Formula
                        f.LabelCode = item.LabelCode
                        f.Name = item.Name
                        _Items.Add(f)
                    Next
                End With
            End If
        End Using

    End Sub

End Class
End Namespace
