''' <summary>
''' InvoiceClass holds one sales invoice and derives its money figures on demand from its lists of
''' product lines, discounts, taxes, fees, payments and the optional shipping and deposit objects.
''' Every total property calls a private Get* method that walks the current lists, so nothing is
''' cached and changes show on the next read. FillData merges the invoice into per-language text
''' templates, building one block per product, deposit, coupon, tax and payment and then placing
''' those blocks into the main template. GetDemoData fills a blank instance with sample values for
''' previews. The small classes below are the line, discount, fee and payment records that those
''' lists hold.
''' </summary>
<Serializable()> Public Class InvoiceClass
    Inherits StandardClassProceduresClass

    Private _InvoiceNumber As String = ""
    ''' <summary>
    ''' The collections start as empty lists so the totals and FillData can loop over them without a
    ''' null check; the setters store whatever list is passed, and those loops have no guard against
    ''' Nothing.
    ''' </summary>
    Private _OrderNumbers As New List(Of String)
    Private _SellerPersonID As String = ""
    Private _SellerName As String = ""
    ''' <summary>
    ''' Assigning Nothing to a Date gives its default value, so an invoice whose date was never set
    ''' still formats through InvoiceDateYMD and FillData instead of throwing.
    ''' </summary>
    Private _InvoiceDate As Date = Nothing
    Private _CustomerID As String = ""
    Private _CustomerName As String = ""
    ''' <summary>
    ''' Optional: every reader checks IsNothing first, and when it is absent shipping adds nothing
    ''' to the totals and both address placeholders render empty.
    ''' </summary>
    Private _ShippingInfos As InvoiceShippingInfosClass = Nothing
    Private _TaxRegion As String = ""
    Private _InvoiceItems As New List(Of InvoiceProductItemClass)
    Private _Taxes As New List(Of InvoiceTaxItemClass)
    Private _Discounts As New List(Of InvoiceDiscountClass)
    ''' <summary>
    ''' Optional: when set, its Amount is added into every total and rendered as an extra product
    ''' row by FillData.
    ''' </summary>
    Private _Deposit As DepositClass = Nothing
    Private _Payments As New List(Of InvoicePaymentClass)
    Private _Fees As New List(Of InvoiceFeeClass)
    Private _Notes As String = ""
    Private _Canceled As Boolean = False

    Public Property InvoiceNumber As String
        Get
            Return _InvoiceNumber
        End Get
        Set(ByVal value As String)
            _InvoiceNumber = Value
        End Set
    End Property
    Public Property OrderNumbers As List(Of String)
        Get
            Return _OrderNumbers
        End Get
        Set(ByVal value As List(Of String))
            _OrderNumbers = value
        End Set
    End Property
    Public Property InvoiceDate As Date
        Get
            Return _InvoiceDate
        End Get
        Set(ByVal value As Date)
            _InvoiceDate = Value
        End Set
    End Property
    Public Property CustomerID As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As String)
            _CustomerID = Value
        End Set
    End Property
    Public Property CustomerName As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal value As String)
            _CustomerName = Value
        End Set
    End Property
    Public Property SellerPersonID As String
        Get
            Return _SellerPersonID
        End Get
        Set(ByVal value As String)
            _SellerPersonID = Value
        End Set
    End Property
    Public Property SellerName As String
        Get
            Return _SellerName
        End Get
        Set(ByVal value As String)
            _SellerName = Value
        End Set
    End Property
    Public Property ShippingInfos As InvoiceShippingInfosClass
        Get
            Return _ShippingInfos
        End Get
        Set(ByVal value As InvoiceShippingInfosClass)
            _ShippingInfos = Value
        End Set
    End Property
    Public Property TaxRegion As String
        Get
            Return _TaxRegion
        End Get
        Set(ByVal value As String)
            _TaxRegion = Value
        End Set
    End Property
    Public Property InvoiceItems As List(Of InvoiceProductItemClass)
        Get
            Return _InvoiceItems
        End Get
        Set(ByVal value As List(Of InvoiceProductItemClass))
            _InvoiceItems = value
        End Set
    End Property
    Public Property Taxes As List(Of InvoiceTaxItemClass)
        Get
            Return _Taxes
        End Get
        Set(ByVal value As List(Of InvoiceTaxItemClass))
            _Taxes = value
        End Set
    End Property
    Public Property Discounts As List(Of InvoiceDiscountClass)
        Get
            Return _Discounts
        End Get
        Set(ByVal value As List(Of InvoiceDiscountClass))
            _Discounts = value
        End Set
    End Property
    Public Property Fees As List(Of InvoiceFeeClass)
        Get
            Return _Fees
        End Get
        Set(ByVal value As List(Of InvoiceFeeClass))
            _Fees = value
        End Set
    End Property
    Public Property Notes As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = Value
        End Set
    End Property
    Public Property Deposit As DepositClass
        Get
            Return _Deposit
        End Get
        Set(ByVal value As DepositClass)
            _Deposit = Value
        End Set
    End Property
    Public Property Payments As List(Of InvoicePaymentClass)
        Get
            Return _Payments
        End Get
        Set(ByVal value As List(Of InvoicePaymentClass))
            _Payments = value
        End Set
    End Property
    Public Property Canceled As Boolean
        Get
            Return _Canceled
        End Get
        Set(ByVal value As Boolean)
            _Canceled = value
        End Set
    End Property
    ''' <summary>
    ''' Recomputed from the lists on each read, so reading it inside a loop repeats the full walk
    ''' over items, discounts and taxes.
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            Return GetTotal()
        End Get
    End Property
    Public ReadOnly Property DiscountsTotal As Decimal
        Get
            Return GetDiscountsTotal()
        End Get
    End Property
    Public ReadOnly Property TotalBeforeTaxes As Decimal
        Get
            Return GetTotalBeforeTaxes()
        End Get
    End Property
    Public ReadOnly Property TotalBeforeTaxesWithoutShipping As Decimal
        Get
            Return GetTotalBeforeTaxesWithoutShipping()
        End Get
    End Property
    ''' <summary>
    ''' Grand total minus the sum of payments, so it goes negative once the customer has paid more
    ''' than the total: a total of 24.27 with a 30.00 payment gives -5.73.
    ''' </summary>
    Public ReadOnly Property Change As Decimal
        Get
            Return GetTotal() - GetPaidAmount()
        End Get
    End Property
    Public ReadOnly Property PaidAmount As Decimal
        Get
            Return GetPaidAmount()
        End Get
    End Property
    Public ReadOnly Property Profit As Decimal
        Get
            Return GetProfit()
        End Get
    End Property
    ''' <summary>
    ''' Expresses profit as a percentage of item cost plus fee cost; for example, a profit of 5, an
    ''' item cost of 8 and fees of 2 give 5 / 10 * 100 = 50.
    ''' </summary>
    Public ReadOnly Property ProfitPercentage As Decimal
        Get
            Dim InvoiceCost As Decimal = 0
            InvoiceCost = GetCost()
            Dim InvoiceFeeCost As Decimal = 0
            InvoiceFeeCost = GetFeeCost()
            ' Returns 0 instead of dividing when both the item cost and the fee cost are zero, as
            ' on an empty invoice.
            If InvoiceCost <> 0 Or InvoiceFeeCost <> 0 Then
                Return GetProfit() / (InvoiceCost + InvoiceFeeCost) * 100
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property Cost As Decimal
        Get
            Return GetCost()
        End Get
    End Property
    Public ReadOnly Property FeeCost As Decimal
        Get
            Return GetFeeCost()
        End Get
    End Property
    ''' <summary>
    ''' Pads the year to four digits and the month and day to two, so month 3 becomes "03" and the
    ''' string sorts correctly as text.
    ''' </summary>
    Public ReadOnly Property InvoiceDateYMD As String
        Get
            Return Format(_InvoiceDate.Year, "0000") & "/" & Format(_InvoiceDate.Month, "00") & "/" & Format(_InvoiceDate.Day, "00")
        End Get
    End Property
    Public ReadOnly Property InvoiceDateHMS As String
        Get
            Return Format(_InvoiceDate.Hour, "00") & ":" & Format(_InvoiceDate.Minute, "00") & ":" & Format(_InvoiceDate.Second, "00")
        End Get
    End Property

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and stamps its new value into WorkUID; every class in
    ''' this file repeats this in its constructor.
    ''' </summary>
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    ''' <summary>
    ''' Only invoice-level discounts count here; the per-item _Discounts list on
    ''' InvoiceProductItemClass is not read.
    ''' </summary>
    Private Function GetDiscountsTotal() As Decimal
        Dim TempTotal As Decimal = 0S
        For Each DI As InvoiceDiscountClass In _Discounts
            TempTotal += DI.Amount
        Next
        Return TempTotal
    End Function
    ''' <summary>
    ''' Builds the grand total in a fixed sequence: line amounts, plus shipping handling, minus
    ''' discounts, plus tax amounts as stored (not recomputed from percentages), plus the deposit.
    ''' With the demo data, two lines at 9.99 give 19.98, shipping makes 25.77, the 1.50 coupon
    ''' leaves 24.27, and the two demo tax amounts are then added.
    ''' </summary>
    Private Function GetTotal() As Decimal
        Dim TempTotal As Decimal = 0S
        Dim TempSubTotal As Decimal
        For Each TempInvoiceItem In _InvoiceItems
            TempSubTotal = 0S
            ' A line amount is Price × Quantity, so a zero quantity adds nothing and a negative
            ' quantity lowers the total.
            TempSubTotal = TempInvoiceItem.Price * TempInvoiceItem.Quantity
            TempTotal += TempSubTotal
        Next
        If Not IsNothing(_ShippingInfos) Then
            TempTotal += _ShippingInfos.ShippingHandling
        End If
        For Each DI In _Discounts
            TempTotal -= DI.Amount
        Next
        For Each TempTax In _Taxes
            TempTotal += TempTax.Amount
        Next
        If Not IsNothing(_Deposit) Then
            TempTotal += _Deposit.Amount
        End If
        Return TempTotal
    End Function
    ''' <summary>
    ''' Same sequence as GetTotal but without taxes; FillData prints it as [Invoice.Total2], which
    ''' gives 24.27 for the demo invoice.
    ''' </summary>
    Private Function GetTotalBeforeTaxes() As Decimal
        Dim TempTotal As Decimal = 0S
        Dim TempSubTotal As Decimal
        For Each TempInvoiceItem In _InvoiceItems
            TempSubTotal = 0S
            TempSubTotal = TempInvoiceItem.Price * TempInvoiceItem.Quantity
            TempTotal += TempSubTotal
        Next
        If Not IsNothing(_ShippingInfos) Then
            TempTotal += _ShippingInfos.ShippingHandling
        End If
        For Each DI In _Discounts
            TempTotal -= DI.Amount
        Next
        If Not IsNothing(_Deposit) Then
            TempTotal += _Deposit.Amount
        End If
        Return TempTotal
    End Function
    ''' <summary>
    ''' Also leaves out shipping handling; FillData prints it as [Invoice.Total1], which gives 19.98
    ''' - 1.50 = 18.48 for the demo invoice.
    ''' </summary>
    Private Function GetTotalBeforeTaxesWithoutShipping() As Decimal
        Dim TempTotal As Decimal = 0S
        Dim TempSubTotal As Decimal
        For Each TempInvoiceItem In _InvoiceItems
            TempSubTotal = 0S
            TempSubTotal = TempInvoiceItem.Price * TempInvoiceItem.Quantity
            TempTotal += TempSubTotal
        Next
        For Each DI In _Discounts
            TempTotal -= DI.Amount
        Next
        If Not IsNothing(_Deposit) Then
            TempTotal += _Deposit.Amount
        End If
        Return TempTotal
    End Function
    ''' <summary>
    ''' Sums every payment's Amount; an empty payment list yields 0, so Change then equals Total.
    ''' </summary>
    Private Function GetPaidAmount() As Decimal
        Dim TempAmount As Decimal = 0S
        For Each TI In _Payments
            TempAmount += TI.Amount
        Next
        Return TempAmount
    End Function
    ''' <summary>
    ''' Sums each item's Cost, which that class derives as Quantity × Price − Profit; discounts,
    ''' shipping and fees are not part of it.
    ''' </summary>
    Private Function GetCost() As Decimal
        Dim TempAmount As Decimal = 0S
        For Each TP In _InvoiceItems
            TempAmount += TP.Cost
        Next
        Return TempAmount
    End Function
    ''' <summary>
    ''' Fees are internal costs: they reduce profit and feed ProfitPercentage but never enter the
    ''' customer-facing totals.
    ''' </summary>
    Private Function GetFeeCost() As Decimal
        Dim TempAmount As Decimal = 0S
        For Each TP In _Fees
            TempAmount += TP.Amount
        Next
        Return TempAmount
    End Function
    ''' <summary>
    ''' Adds each item's stored Profit, then shipping handling, then subtracts fees. Items with a
    ''' Profit of 0 count their whole line amount, so one line with Profit 6 and another of 9.99
    ''' with Profit 0, plus 5.79 shipping and a 2.00 fee, give 6 + 9.99 + 5.79 − 2 = 19.78.
    ''' </summary>
    Private Function GetProfit()
        Dim TempTotal As Decimal = 0S
        For Each TempInvoiceItem In _InvoiceItems
            ' A zero Profit is read as "not recorded", not as "no profit", which is why the else
            ' branch counts the full line amount.
            If TempInvoiceItem.Profit <> 0 Then
                TempTotal += TempInvoiceItem.Profit
            Else
                TempTotal += (TempInvoiceItem.Price * TempInvoiceItem.Quantity)
            End If
        Next
        If Not IsNothing(_ShippingInfos) Then
            TempTotal += _ShippingInfos.ShippingHandling
        End If
        For Each TF In _Fees
            TempTotal -= TF.Amount
        Next
        Return TempTotal
    End Function

    ''' <summary>
    ''' Unpacks the template object's seven lists in the order the other overload expects them;
    ''' swapping any two would put, for example, tax rows where coupons belong.
    ''' </summary>
    Public Function FillData(ByVal TempLanguage As Integer, ByRef TempTemplate As InvoiceTemplateClass) As String
        Return FillData(TempLanguage, TempTemplate.MainTemplate, TempTemplate.ProductTemplate, TempTemplate.CouponTemplate, TempTemplate.ShippingTemplate, TempTemplate.TaxTemplate, TempTemplate.PaymentTemplate, TempTemplate.ProductNotesTemplate)
    End Function
    ''' <summary>
    ''' Picks one template string per section for the requested language, fills the header fields,
    ''' renders repeated rows for products, deposit, coupons, taxes and payments, and then places
    ''' every block into the main template. It returns the finished text and does not change the
    ''' invoice.
    ''' </summary>
    Public Function FillData(ByVal TempLanguage As Integer, ByVal TempMainTemplateList As List(Of String), ByVal TempProductTemplateList As List(Of String), ByVal TempCouponTemplateList As List(Of String), ByVal TempShippingTemplateList As List(Of String), ByVal TempTaxTemplateList As List(Of String), ByVal TempPaymentTemplateList As List(Of String), ByVal TempProductNotesTemplateList As List(Of String)) As String
        Dim TempMainTemplate As String
        ' Each list must have an entry at index TempLanguage or the indexer throws; an empty or
        ' Nothing entry (VB compares Nothing as "") falls back to entry 0, so every list needs a
        ' usable index 0.
        If TempMainTemplateList(TempLanguage) <> "" Then
            TempMainTemplate = TempMainTemplateList(TempLanguage)
        Else
            TempMainTemplate = TempMainTemplateList(0)
        End If
        Dim TempProductTemplate As String
        If TempProductTemplateList(TempLanguage) <> "" Then
            TempProductTemplate = TempProductTemplateList(TempLanguage)
        Else
            TempProductTemplate = TempProductTemplateList(0)
        End If
        Dim TempCouponTemplate As String
        If TempCouponTemplateList(TempLanguage) <> "" Then
            TempCouponTemplate = TempCouponTemplateList(TempLanguage)
        Else
            TempCouponTemplate = TempCouponTemplateList(0)
        End If
        Dim TempShippingTemplate As String
        If TempShippingTemplateList(TempLanguage) <> "" Then
            TempShippingTemplate = TempShippingTemplateList(TempLanguage)
        Else
            TempShippingTemplate = TempShippingTemplateList(0)
        End If
        Dim TempTaxTemplate As String
        If TempTaxTemplateList(TempLanguage) <> "" Then
            TempTaxTemplate = TempTaxTemplateList(TempLanguage)
        Else
            TempTaxTemplate = TempTaxTemplateList(0)
        End If
        Dim TempPaymentTemplate As String
        If TempPaymentTemplateList(TempLanguage) <> "" Then
            TempPaymentTemplate = TempPaymentTemplateList(TempLanguage)
        Else
            TempPaymentTemplate = TempPaymentTemplateList(0)
        End If
        Dim TempProductNotesTemplate As String
        If TempProductNotesTemplateList(TempLanguage) <> "" Then
            TempProductNotesTemplate = TempProductNotesTemplateList(TempLanguage)
        Else
            TempProductNotesTemplate = TempProductNotesTemplateList(0)
        End If
        ' The year goes in through implicit conversion without padding, while month, day and time
        ' parts are padded to two digits.
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Year]", _InvoiceDate.Year)
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Month]", Format(_InvoiceDate.Month, "00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Day]", Format(_InvoiceDate.Day, "00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Hour]", Format(_InvoiceDate.Hour, "00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Minutes]", Format(_InvoiceDate.Minute, "00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Date.Seconds]", Format(_InvoiceDate.Second, "00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Number]", _InvoiceNumber)
        TempMainTemplate = TempMainTemplate.Replace("[SalesRep.ID]", _SellerPersonID)
        TempMainTemplate = TempMainTemplate.Replace("[SalesRep.Name]", _SellerName)
        If Not IsNothing(_ShippingInfos) Then
            ' Only CRLF pairs in the addresses become <br> tags; a bare line feed passes through
            ' unchanged.
            TempMainTemplate = TempMainTemplate.Replace("[Customer.BillingAddress]", _ShippingInfos.BillingDestination.Replace(vbCrLf, "<br>"))
            TempMainTemplate = TempMainTemplate.Replace("[Customer.ShippingAddress]", _ShippingInfos.ShippingDestination.Replace(vbCrLf, "<br>"))
        Else
            TempMainTemplate = TempMainTemplate.Replace("[Customer.BillingAddress]", "")
            TempMainTemplate = TempMainTemplate.Replace("[Customer.ShippingAddress]", "")
        End If

        Dim TempResultProducts As String = ""
        ' Each product fills its own copy of the product template, and the rows are joined with
        ' CRLF in list order, so an invoice with no items yields an empty [Products] block unless
        ' a deposit exists.
        For Each TempInvoiceItem In _InvoiceItems
            Dim TempResultProduct As String = ""
            TempResultProduct = TempProductTemplate.Replace("[Product.ID]", TempInvoiceItem.ProductID)
            TempResultProduct = TempResultProduct.Replace("[Product.Name]", TempInvoiceItem.Description)
            TempResultProduct = TempResultProduct.Replace("[Product.Quantity]", TempInvoiceItem.Quantity.ToString)
            ' The format groups thousands and keeps two decimals, so 1234.5 prints as "1,234.50"
            ' in the current culture's separators.
            TempResultProduct = TempResultProduct.Replace("[Product.Price]", Format(TempInvoiceItem.Price, "##,###0.00"))
            TempResultProduct = TempResultProduct.Replace("[Product.Total]", Format(TempInvoiceItem.Total, "##,###0.00"))
            ' The product-notes sub-template is inserted only when the item has invoice notes;
            ' otherwise the [ProductNotes] token is removed.
            If TempInvoiceItem.InvoiceNotes <> "" Then
                Dim TempResultProductNotes As String = TempProductNotesTemplate
                TempResultProductNotes = TempResultProductNotes.Replace("[Product.InvoiceNotes]", TempInvoiceItem.InvoiceNotes)
                TempResultProduct = TempResultProduct.Replace("[ProductNotes]", TempResultProductNotes)
            Else
                TempResultProduct = TempResultProduct.Replace("[ProductNotes]", "")
            End If
            TempResultProducts += TempResultProduct & vbCrLf
        Next
        ' Add Deposit
        If Not IsNothing(_Deposit) Then
            ' The deposit is shown as one more product row with an empty ID, quantity 1, and its
            ' amount as both price and total, matching how GetTotal adds it.
            Dim TempResultProduct As String = ""
            TempResultProduct = TempProductTemplate.Replace("[Product.ID]", "")
            TempResultProduct = TempResultProduct.Replace("[Product.Name]", _Deposit.Note)
            TempResultProduct = TempResultProduct.Replace("[Product.Quantity]", "1")
            TempResultProduct = TempResultProduct.Replace("[Product.Price]", Format(_Deposit.Amount, "##,###0.00"))
            TempResultProduct = TempResultProduct.Replace("[Product.Total]", Format(_Deposit.Amount, "##,###0.00"))
            ' Either branch removes the [ProductNotes] token, so a deposit row never shows the
            ' notes sub-template, and its note appears only as the product name.
            If _Deposit.Note <> "" Then
                Dim TempResultProductNotes As String = TempProductNotesTemplate
                TempResultProductNotes = TempResultProductNotes.Replace("[Product.InvoiceNotes]", "")
                TempResultProduct = TempResultProduct.Replace("[ProductNotes]", "")
            Else
                TempResultProduct = TempResultProduct.Replace("[ProductNotes]", "")
            End If
            TempResultProducts += TempResultProduct & vbCrLf
        End If
        Dim TempResultCoupons As String = ""
        ' One coupon row per invoice discount, showing its ReferenceNumber as the code and its
        ' Amount as a positive value.
        If _Discounts.Count > 0 Then
            For Each ID As InvoiceDiscountClass In _Discounts
                Dim TempResultCoupon As String = ""
                TempResultCoupon = TempCouponTemplate
                TempResultCoupon = TempResultCoupon.Replace("[Coupon.Code]", ID.ReferenceNumber)
                TempResultCoupon = TempResultCoupon.Replace("[Coupon.Value]", Format(ID.Amount, "##,##0.00"))
                TempResultCoupons += TempResultCoupon & vbCrLf
            Next
        End If

        Dim TempResultShipping As String = ""
        ' The shipping block is produced only when shipping info exists with a nonzero handling
        ' amount; the value goes in unformatted, so 5.7 prints as "5.7" rather than "5.70".
        If Not IsNothing(_ShippingInfos) AndAlso _ShippingInfos.ShippingHandling <> 0 Then
            TempResultShipping = TempShippingTemplate
            TempResultShipping = TempResultShipping.Replace("[Shipping.Value]", _ShippingInfos.ShippingHandling)
        End If

        Dim TempResultTaxes As String = ""
        ' Tax percentages are inserted unformatted, while the amounts get the two-decimal format.
        If _Taxes.Count > 0 Then
            For Each Tax As InvoiceTaxItemClass In _Taxes
                Dim TempResultTax As String = ""
                TempResultTax = TempTaxTemplate
                TempResultTax = TempResultTax.Replace("[Tax.Name]", Tax.Description)
                TempResultTax = TempResultTax.Replace("[Tax.Percentage]", Tax.Percentage)
                TempResultTax = TempResultTax.Replace("[Tax.Amount]", Format(Tax.Amount, "##,##0.00"))
                TempResultTaxes += TempResultTax & vbCrLf
            Next
        End If

        Dim TempResultPayments As String = ""
        ' One row per payment in list order, with mode, description, reference and the formatted
        ' amount.
        If _Payments.Count > 0 Then
            For Each Pmt As InvoicePaymentClass In _Payments
                Dim TempResultPayment As String = ""
                TempResultPayment = TempPaymentTemplate
                TempResultPayment = TempResultPayment.Replace("[Payment.Mode]", Pmt.PaymentMode)
                TempResultPayment = TempResultPayment.Replace("[Payment.Description]", Pmt.Description)
                TempResultPayment = TempResultPayment.Replace("[Payment.Reference]", Pmt.Reference)
                TempResultPayment = TempResultPayment.Replace("[Payment.Amount]", Format(Pmt.Amount, "##,##0.00"))
                TempResultPayments += TempResultPayment & vbCrLf
            Next
        End If
        ' The shipping template may show the subtotals on either side of shipping, so they are
        ' filled here using the same formulas the main template uses.
        TempResultShipping = TempResultShipping.Replace("[Invoice.Total1]", Format(GetTotalBeforeTaxesWithoutShipping(), "##,##0.00"))
        TempResultShipping = TempResultShipping.Replace("[Invoice.Total2]", Format(GetTotalBeforeTaxes(), "##,##0.00"))

        ' Header tokens were replaced before these blocks were inserted, so header tokens inside a
        ' row stay literal, while the total tokens replaced after this point also reach any that
        ' sit inside inserted rows.
        TempMainTemplate = TempMainTemplate.Replace("[Products]", TempResultProducts)
        TempMainTemplate = TempMainTemplate.Replace("[Shipping]", TempResultShipping)
        TempMainTemplate = TempMainTemplate.Replace("[Taxes]", TempResultTaxes)
        TempMainTemplate = TempMainTemplate.Replace("[Coupon]", TempResultCoupons)
        TempMainTemplate = TempMainTemplate.Replace("[Payments]", TempResultPayments)
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Total1]", Format(GetTotalBeforeTaxesWithoutShipping(), "##,##0.00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Total2]", Format(GetTotalBeforeTaxes(), "##,##0.00"))
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Total]", Format(GetTotal(), "##,##0.00"))
        ' Reads the Change property, so the printed value is the grand total minus all payments at
        ' the moment of the call.
        TempMainTemplate = TempMainTemplate.Replace("[Invoice.Change]", Format(Change, "##,##0.00"))
        Return TempMainTemplate
    End Function

    ''' <summary>
    ''' Fills the invoice with sample values for previews. Lists are appended to, not cleared, so
    ''' calling this twice duplicates the order numbers, items, taxes, discount and payment. The
    ''' invoice number is the current date's digits followed by the literal suffix.
    ''' </summary>
    Public Sub GetDemoData()
        _InvoiceNumber = Format(Now, "yyyyMMdd-005")
        _OrderNumbers.Add("NC0000000001")
        _OrderNumbers.Add("NC0000000002")
        _SellerPersonID = "P1"
        _SellerName = "Sam"
        _InvoiceDate = Now
        _CustomerID = "P1"
        _CustomerName = "John Smith"
        Dim CustomerAddress As New AddressClass()
        ' One formatted address string serves as both shipping and billing destination; FillData
        ' later turns its line breaks into <br>.
        CustomerAddress.GetDemoData()
        Dim TempShippingInformations As New InvoiceShippingInfosClass
        TempShippingInformations.ShippingDestination = CustomerAddress.GetFormattedAddress()
        TempShippingInformations.BillingDestination = CustomerAddress.GetFormattedAddress()
        _ShippingInfos = TempShippingInformations

        ' Two identical demo lines, each 1 × 9.99, giving a 19.98 line subtotal.
        For intI As Integer = 1 To 2
            Dim Item As New InvoiceProductItemClass
            Item.GetDemoData()
            _InvoiceItems.Add(Item)
        Next

        For intI As Integer = 1 To 2
            Dim TItem As New InvoiceTaxItemClass
            TItem.GetDemoData()
            _Taxes.Add(TItem)
        Next

        ' Set after the object was stored in _ShippingInfos; because it is that same object, the
        ' totals read below include the 5.79.
        TempShippingInformations.ShippingHandling = 5.79D

        Dim Discount1 As New InvoiceDiscountClass
        Discount1.Amount = 1.5D
        Discount1.Description = "Coupon"
        Discount1.ReferenceNumber = "CX8E010128"
        _Discounts.Add(Discount1)

        Dim Payment1 As New InvoicePaymentClass
        Payment1.PaymentMode = "Cash"
        ' Snapshots Total at this point, after the items, taxes, shipping and coupon are in place,
        ' so the demo invoice shows zero change; this step must stay last.
        Payment1.Amount = Total
        _Payments.Add(Payment1)

    End Sub

End Class

''' <summary>
''' A single invoice-level discount. Its Amount is subtracted in every total, and its
''' ReferenceNumber is printed as the coupon code.
''' </summary>
<Serializable()> Public Class InvoiceDiscountClass
    Inherits StandardClassProceduresClass

    Private _Description As String = ""
    Private _Amount As Decimal = 0
    Private _ReferenceNumber As String = ""

    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property Amount As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
        End Set
    End Property
    Public Property ReferenceNumber As String
        Get
            Return _ReferenceNumber
        End Get
        Set(ByVal value As String)
            _ReferenceNumber = value
        End Set
    End Property
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' An internal cost line attached to an invoice. Its Amount is summed into FeeCost and subtracted
''' from profit, but never charged to the customer.
''' </summary>
<Serializable()> Public Class InvoiceFeeClass
    Inherits StandardClassProceduresClass

    Private _Description As String = ""
    Private _Amount As Decimal = 0
    Private _IsShipping As Boolean = False
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property Amount As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
        End Set
    End Property
    Public Property IsShipping As Boolean
        Get
            Return _IsShipping
        End Get
        Set(ByVal value As Boolean)
            _IsShipping = value
        End Set
    End Property
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' One payment received against an invoice. Only its Amount enters the calculations, through
''' PaidAmount and Change; the text fields are printed by FillData.
''' </summary>
<Serializable()> Public Class InvoicePaymentClass
    Inherits StandardClassProceduresClass

    Private _Description As String = ""
    Private _Amount As Decimal = 0
    Private _PaymentMode As String = ""
    Private _Reference As String = ""
    Private _PaymentDate As Date = Nothing
    Private _IsDeposit As Boolean = False

    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property Amount As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
        End Set
    End Property
    Public Property PaymentMode As String
        Get
            Return _PaymentMode
        End Get
        Set(ByVal value As String)
            _PaymentMode = value
        End Set
    End Property
    Public Property Reference As String
        Get
            Return _Reference
        End Get
        Set(ByVal value As String)
            _Reference = value
        End Set
    End Property
    Public Property PaymentDate As Date
        Get
            Return _PaymentDate
        End Get
        Set(ByVal value As Date)
            _PaymentDate = value
        End Set
    End Property
    Public Property IsDeposit As Boolean
        Get
            Return _IsDeposit
        End Get
        Set(ByVal value As Boolean)
            _IsDeposit = value
        End Set
    End Property
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' One product line on an invoice. Price and Quantity give the line amount, Profit feeds the cost
''' and profit figures, and InvoiceNotes selects the product-notes sub-template in FillData.
''' </summary>
<Serializable()> Public Class InvoiceProductItemClass
    Inherits StandardClassProceduresClass

    Private _ProductID As String = ""
    Private _Description As String = ""
    Private _Quantity As Integer = 0
    Private _Price As Decimal = 0S
    Private _RegularPrice As Decimal = 0S
    Private _Discounts As New List(Of InvoiceDiscountClass)
    Private _ApplicableTaxes As String = ""
    Private _Profit As Decimal = 0S
    Private _BundleQty As Integer = 0
    Private _BundleName As String = ""
    Private _Notes As String = ""
    Private _InvoiceNotes As String = ""

    Public Property ProductID As String
        Get
            Return _ProductID
        End Get
        Set(ByVal value As String)
            _ProductID = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property Quantity As Integer
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Integer)
            _Quantity = value
        End Set
    End Property
    Public Property Price As Decimal
        Get
            Return _Price
        End Get
        Set(ByVal value As Decimal)
            _Price = value
        End Set
    End Property
    Public Property RegularPrice As Decimal
        Get
            Return _RegularPrice
        End Get
        Set(ByVal value As Decimal)
            _RegularPrice = value
        End Set
    End Property

    Public Property ApplicableTaxes As String
        Get
            Return _ApplicableTaxes
        End Get
        Set(ByVal value As String)
            _ApplicableTaxes = value
        End Set
    End Property
    Public Property Profit As Decimal
        Get
            Return _Profit
        End Get
        Set(ByVal value As Decimal)
            _Profit = value
        End Set
    End Property
    Public Property BundleQty As Integer
        Get
            Return _BundleQty
        End Get
        Set(ByVal value As Integer)
            _BundleQty = value
        End Set
    End Property
    Public Property BundleName As String
        Get
            Return _BundleName
        End Get
        Set(ByVal value As String)
            _BundleName = value
        End Set
    End Property
    Public Property Notes As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    Public Property InvoiceNotes As String
        Get
            Return _InvoiceNotes
        End Get
        Set(ByVal value As String)
            _InvoiceNotes = value
        End Set
    End Property
    ''' <summary>
    ''' Cost is what is left of the line amount after the stored profit: quantity 2 at 10.00 with
    ''' Profit 6 gives 20 − 6 = 14; with Profit 0 the whole line amount counts as cost.
    ''' </summary>
    Public ReadOnly Property Cost As Decimal
        Get
            Return _Quantity * Price - Profit
        End Get
    End Property
    ''' <summary>
    ''' Equals the line amount GetTotal adds for this item, and FillData prints it as
    ''' [Product.Total].
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            Return _Quantity * _Price
        End Get
    End Property

    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    ''' <summary>
    ''' A demo line of one unit at 9.99 with Profit left at 0, so InvoiceClass.GetProfit counts its
    ''' full 9.99 as profit.
    ''' </summary>
    Public Sub GetDemoData()
        _ProductID = "P12345"
        _Description = "Product demo"
        _Quantity = 1
        _Price = 9.99D
        _ApplicableTaxes = "A"
    End Sub
End Class
