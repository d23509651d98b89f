''' <summary>
''' The values of DiscountClass.DiscountType as the price editor names them (the same numbers as
''' DiscountClass.eDiscountType).
''' </summary>
Public Enum DiscountTypes
    NothingApplied = 0
    AmountFromPrice = 1
    Percent = 2
End Enum
