Namespace BrateNo
''' <summary>
''' Customer account types offered by frmCustomerDetails.
''' </summary>
Public Enum AccountTypes
    Cash
    Credit
    Debit
End Enum
End Namespace
