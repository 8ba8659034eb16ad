Namespace BrateNo
''' <summary>
''' None takes the implicit value 0, so an unassigned ReceiptType field reads as None.
''' </summary>
Public Enum ReceiptType
    None
    Receipt
    POA
    ROA
End Enum
Public Enum ReceiptSectionEnum
    'Receipt Section.
    ReceiptSection
    'Detail Section.
    DetailSection
    'Payments Section.
    PaymentsSection
End Enum

Namespace Automation.Receipts
    ''' <summary>
    ''' State of the receipt. Based upon the state the validations will be set.
    ''' </summary>
    Public Enum ReceiptStateEnum
        ''' <summary>
        ''' Default state.
        ''' </summary>
        Unknown
        ''' <summary>
        ''' New is bracketed because it is a Visual Basic keyword.
        ''' </summary>
        [New]
        Existing
        Suspended
    End Enum
End Namespace
''' <summary>
''' Members take implicit values 0 to 3, so an unset SearchType is Contains.
''' </summary>
Public Enum SearchType
    Contains
    BeginsWith
    EndsWith
    EachWordContained
End Enum
Namespace GridViews
    ''' <summary>
    ''' Types of GridView.
    ''' </summary>
    Public Enum GridViewTypeEnum
        ''' <summary>
        ''' Search GridView.
        ''' </summary>
        Search = 1

        ''' <summary>
        ''' Documents GridView.
        ''' </summary>
        Documents = 2

        ''' <summary>
        ''' Receipts GridView.
        ''' </summary>
        Receipts = 3
    End Enum
End Namespace
End Namespace
