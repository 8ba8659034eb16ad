' Names three grid view layouts: party, city and rural.
Namespace BrateNo.GridViews.Converters
    Public Enum ViewTypeEnum
        PartyView
        CityView
        RuralView
    End Enum
End Namespace
