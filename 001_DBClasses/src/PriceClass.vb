''' <summary>
''' Holds a product's price data and works out the selling price from it. The Price getter either
''' returns the stored fixed price or, when weight pricing is on, builds a price from Weight,
''' WeightPercentageToAdd and the WeightUnit's rate and rounding step. GetFinalPrice takes that
''' value, applies an active Discount and, for members, swaps in MemberPrice when it is lower.
''' FinalPrice is the non-member shortcut.
''' </summary>
<System.Serializable()> _
Public Class PriceClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _MSRP As Decimal = 0
    Private _Price As Decimal = 0
    Private _Discount As DiscountClass = Nothing
    Private _MemberPrice As Decimal = 0
    Private _MemberPriceActive As Boolean = False
    Private _UseWeightBasedPrice As Boolean = False
    Private _Weight As Decimal = 0
    Private _WeightUnit As WeightPriceUnitClass = Nothing
    ''' <summary>
    ''' Percent added to the weight before pricing; 10 makes a weight of 1.5 bill as 1.65.
    ''' </summary>
    Private _WeightPercentageToAdd As Decimal = 0

#End Region

#Region " properties "
    Public Property MSRP() As Decimal
        Get
            Return _MSRP
        End Get
        Set(ByVal value As Decimal)
            _MSRP = value
        End Set
    End Property

    Public Property Price() As Decimal
        Get
            ' Weight mode ignores _Price, but the setter still stores it, so turning the flag off
            ' brings the fixed price back.
            If Not (_UseWeightBasedPrice) Then
                Return _Price
            Else
                ' With no unit set, a weight-priced item costs 0.
                If Not IsNothing(_WeightUnit) Then
                    Dim TempPriceDec As Decimal = 0
                    ' Scales the weight by the surcharge, multiplies by the unit rate and drops
                    ' anything below a cent. Example: weight 1.5, 10 percent and rate 4.00 give
                    ' 1.65 × 4.00 = 6.60.
                    TempPriceDec = Int((((_Weight * ((_WeightPercentageToAdd + 100) / 100)) * _WeightUnit.Price) * 100)) / 100
                    TempPriceDec = Math.Round(TempPriceDec, 2)
                    Dim TempRoundNumber As Integer = 0
                    ' Step in cents: a RoundToClosest of 0.25 gives 25, and 0 or less skips
                    ' rounding.
                    TempRoundNumber = CInt(_WeightUnit.RoundToClosest * 100)
                    If TempRoundNumber > 0 Then
                        'Get the two decimals after the dollar for rounding
                        Dim TempDecimalForRounding As Decimal = (TempPriceDec - Int(TempPriceDec)) * 100 '.04 or .43
                        ' A whole-dollar amount is left unchanged.
                        If TempDecimalForRounding > 0 Then
                            Dim TempNumberToAdd As Integer = CInt(Int(TempDecimalForRounding / TempRoundNumber)) '1 or 8
                            ' Cents are always rounded up to the next multiple of the step.
                            ' Continuing the example with step 25, 60/25 floors to 2 and the
                            ' remainder 10 adds 1, so 3 × 25 = 75 cents and the price becomes
                            ' 6.75. Reaching 100 cents raises the dollar part by one.
                            If TempDecimalForRounding Mod TempRoundNumber <> 0 Then TempNumberToAdd += 1 '2 or 9
                            TempDecimalForRounding = (TempNumberToAdd * TempRoundNumber) / 100 '.5 or 5
                            TempPriceDec = Int(TempPriceDec) + TempDecimalForRounding
                        End If
                    End If
                    Return TempPriceDec
                Else
                    Return 0
                End If
            End If
        End Get
        Set(ByVal value As Decimal)
            _Price = value
        End Set
    End Property

    Public Property Discount() As DiscountClass
        Get
            Return _Discount
        End Get
        Set(ByVal value As DiscountClass)
            _Discount = value
        End Set
    End Property

    Public Property MemberPrice() As Decimal
        Get
            Return _MemberPrice
        End Get
        Set(ByVal value As Decimal)
            _MemberPrice = value
        End Set
    End Property

    Public Property MemberPriceActive() As Boolean
        Get
            Return _MemberPriceActive
        End Get
        Set(ByVal value As Boolean)
            _MemberPriceActive = value
        End Set
    End Property

    Public Property UseWeightBasedPrice() As Boolean
        Get
            Return _UseWeightBasedPrice
        End Get
        Set(ByVal value As Boolean)
            _UseWeightBasedPrice = value
        End Set
    End Property

    Public Property Weight() As Decimal
        Get
            Return _Weight
        End Get
        Set(ByVal value As Decimal)
            _Weight = value
        End Set
    End Property

    Public Property WeightUnit() As WeightPriceUnitClass
        Get
            Return _WeightUnit
        End Get
        Set(ByVal value As WeightPriceUnitClass)
            _WeightUnit = value
        End Set
    End Property

    Public Property WeightPercentageToAdd() As Decimal
        Get
            Return _WeightPercentageToAdd
        End Get
        Set(ByVal value As Decimal)
            _WeightPercentageToAdd = value
        End Set
    End Property


    ''' <summary>
    ''' Always the non-member price; members need GetFinalPrice(True).
    ''' </summary>
    Public ReadOnly Property FinalPrice() As Decimal
        Get
            Return GetFinalPrice()
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and stamps the new value on this instance as WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' Starts from the Price property, so a weight-based price replaces the fixed one here too.
    ''' </summary>
    Public Function GetFinalPrice(Optional ByVal BuyerIsMember As Boolean = False) As Decimal
        Dim TempFinalPrice As Decimal = 0
        TempFinalPrice = Price

        'Discount
        If Not (IsNothing(_Discount)) Then
            ' Inactive discounts are skipped, and a type other than the two below leaves the price
            ' unchanged.
            If _Discount.Active = True Then
                Select Case _Discount.DiscountType
                    ' The cut is rounded to cents by formatting before it is subtracted: 15
                    ' percent of 19.99 is 2.9985, formatted as 3.00, leaving 16.99.
                    Case DiscountClass.eDiscountType.Percentage
                        'Percent Discount
                        TempFinalPrice -= CDec(Format((TempFinalPrice * _Discount.Value) / 100, "#0.00"))
                    Case DiscountClass.eDiscountType.FixedAmount
                        'Dollar Discount
                        TempFinalPrice -= _Discount.Value
                End Select
            End If
        End If

        'Member Price
        If (BuyerIsMember) And (_MemberPriceActive) Then
            ' Compared against the already discounted price, so a member pays the lower of the
            ' two.
            If _MemberPrice < TempFinalPrice Then
                TempFinalPrice = _MemberPrice
            End If
        End If

        Return TempFinalPrice
    End Function


End Class
