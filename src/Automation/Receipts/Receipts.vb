' Holds plain data for receipt fees: FeeInput describes one named, coded input with an untyped
' value, and FeeItem describes one account-linked fee line with a formula, label code and total.
Namespace BrateNo.Automation.Receipts
    Public Class FeeInput
        Public Property FeeInputID As Integer
        Public Property Name As String
        Public Property Code As String
        Public Property Type As String
        Public Property InternalType As String
        ''' <summary>
        ''' Nullable, so Nothing means no sort position or length limit was given.
        ''' </summary>
        Public Property SortOrder As Integer?
        Public Property MaxLength As Integer?
        ''' <summary>
        ''' Typed as Object, so any value fits and readers must cast it.
        ''' </summary>
        Public Property Value As Object
    End Class

    Public Class FeeItem
        Public Property AccountID As Integer
        Public Property Active As Boolean
        Public Property FeeItemID As Integer
        Public Property FeeStructureID As Integer
        Public Property Formula As String
        Public Property LabelCode As String
        Public Property Name As String
        Public Property Total As Decimal
    End Class
End Namespace
