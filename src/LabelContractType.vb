' Declares a three-member enumeration whose explicit values start at 1, leaving zero unnamed.
Imports BrateNo.DocuCom.ServerConnect
Imports PureComponents.EntrySet
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports DevExpress.Utils

Namespace BrateNo
''' <summary>
''' A variable of this type that is never assigned holds 0, which matches no member.
''' </summary>
Public Enum LabelContractType
    Primary = 1
    Secondary = 2
    Conditional = 3
End Enum


End Namespace
