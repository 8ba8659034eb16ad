' Names three document sort keys: record date, document number, book page.
Namespace BrateNo
Public Enum DocNavigationSort
    RecordDate
    DocNumber
    BookPage
End Enum
End Namespace
