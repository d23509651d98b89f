''' <summary>
''' Builds report data as nested string-keyed dictionaries, chosen by a command decoded from a
''' search object's custom parameter. The inventory report walks products and their bundles to total
''' stock units, cost and sell value. The taxes report builds twelve monthly sales and purchase
''' summaries from data read through the DB field, folds each into four quarters, and subtracts
''' purchases from sales per month and per quarter. Every summary uses one key layout, "SubTotal",
''' then "Tax:&lt;name&gt;" entries, then "Total", and the quarter and difference builders depend on
''' it. DB must be set before the taxes report is requested.
''' </summary>
Public Class ReportsDataClass
    Public DB As DBClass = Nothing
    ''' <summary>
    ''' TempSearch must not be Nothing, since its CustomSearchParameter is read directly. The
    ''' decoded list holds the command first and the year second, so either known command needs at
    ''' least two items.
    ''' </summary>
    Public Function GetData(Optional ByRef TempSearch As DBClasses.SearchClass = Nothing)
        Dim TempCD As Object = Nothing

        Dim TempList As List(Of String) = General.DecodeMessage(TempSearch.CustomSearchParameter)

        Dim TempCommand = TempList(0)
        ' An unrecognised command leaves TempCD as Nothing, and the caller gets Nothing back.
        Select Case TempCommand
            Case "[ReportTaxesYear]"
                TempCD = GetReportTaxesYear(TempList(1))
            Case "[ReportInventoryYear]"
                TempCD = GetReportInventoryYear(TempList(1))
        End Select

        Return TempCD
    End Function

    ''' <summary>
    ''' Reads the product list through Prg.DB.Business.Products rather than the DB field. Returns
    ''' grand totals plus one entry for each product that has stock or damaged units, on itself or
    ''' on any bundle.
    ''' </summary>
    Private Function GetReportInventoryYear(ByVal TempYear As String) As Dictionary(Of String, Object)
        Dim TempReportData As New Dictionary(Of String, Object)

        Dim TotalCost As Decimal = 0
        Dim TotalSellValue As Decimal = 0
        Dim TotalItems As Long = 0
        Dim TotalItemsDamaged As Long = 0
        Dim InStockProducts As New Dictionary(Of String, Dictionary(Of String, Object))

        For Each TempProduct As DBClasses.ProductClass In Prg.DB.Business.Products
            Dim IsProductInStock As Boolean = False

            ' Loose units count one each, and damaged units go to their own total instead of
            ' TotalItems.
            If TempProduct.InStock > 0 Or TempProduct.Damaged > 0 Then
                IsProductInStock = True
                TotalItems += TempProduct.InStock
                TotalItemsDamaged += TempProduct.Damaged
            End If

            For Each TempBundle As DBClasses.BundleClass In TempProduct.Bundles
                If TempBundle.InStock > 0 Or TempBundle.Damaged > 0 Then
                    IsProductInStock = True
                    ' Bundle stock is counted in single units. A bundle with InStock 2 and
                    ' Quantity 6 adds 12 to TotalItems.
                    TotalItems += (TempBundle.InStock * TempBundle.Quantity)
                    TotalItemsDamaged += (TempBundle.Damaged * TempBundle.Quantity)
                End If
            Next

            ' A product with zero loose stock is still listed if any of its bundles has stock or
            ' damaged units.
            If IsProductInStock = True Then
                Dim TempInvProdData As New Dictionary(Of String, Object)
                TempInvProdData.Add("WorkUID", TempProduct.WorkUID)
                TempInvProdData.Add("ID", TempProduct.ID)
                TempInvProdData.Add("Name", TempProduct.Name(0))
                TempInvProdData.Add("TotalInStock", TempProduct.TotalInStock)
                TempInvProdData.Add("Price.Price", TempProduct.Price.FinalPrice)

                Dim TempCost As Decimal = 0
                Dim TempSellValue As Decimal = 0

                ' Cost and sell value come from the product's own TotalCost and TotalSellValue
                ' properties, not from the unit counts summed above.
                TempCost = TempProduct.TotalCost

                TempSellValue = TempProduct.TotalSellValue

                TempInvProdData.Add("Cost", TempCost)
                TempInvProdData.Add("SellValue", TempSellValue)

                Dim TempProfit As Decimal = 0
                ' Profit is sell value minus cost, so 150 and 90 give 60. It is negative when cost
                ' exceeds sell value.
                TempProfit = (TempSellValue - TempCost)
                TempInvProdData.Add("Profit", TempProfit)

                ' Entries are keyed by product ID, and Dictionary.Add throws if two products share
                ' an ID.
                InStockProducts.Add(TempProduct.ID, TempInvProdData)

                TotalCost += TempCost
                TotalSellValue += TempSellValue
            End If
        Next

        TempReportData.Add("TotalCost", TotalCost)
        TempReportData.Add("TotalSellValue", TotalSellValue)
        TempReportData.Add("TotalItems", TotalItems)
        TempReportData.Add("TotalItemsDamaged", TotalItemsDamaged)
        Dim TempInStk As Long = 0
        ' This report-level TotalInStock adds damaged units to sound ones, so 40 sound and 3
        ' damaged give 43. The per-product TotalInStock is the product's own property instead.
        TempInStk = (TotalItems + TotalItemsDamaged)
        TempReportData.Add("TotalInStock", TempInStk)
        TempReportData.Add("InStockProducts", InStockProducts)

        Return TempReportData
    End Function

    Private Function GetReportTaxesYear(ByVal TempYear As String) As Dictionary(Of String, Object)
        Dim ReportData As New Dictionary(Of String, Object)

        'Sales
        Dim SalesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing
        ' The monthly sales report is built once and passed to the quarter builder, so the year's
        ' invoices are not queried a second time.
        SalesReport = GetSalesReport(TempYear)

        Dim QuarterSalesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = GetQuarterReport(TempYear, SalesReport)

        ReportData.Add("SalesReport", SalesReport)
        ReportData.Add("QuarterSalesReport", QuarterSalesReport)
        ' Sales tax names are filtered and ordered by the business tax list.
        ReportData.Add("TaxNames", GetTaxNames(TempYear))

        'Purchases
        Dim PurchasesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing
        PurchasesReport = GetPurchasesReport(TempYear)

        ' The purchases side mirrors the sales side, passing the monthly report so the quarters
        ' reuse it.
        Dim QuarterPurchasesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = GetPurchasesQuarterReport(TempYear, PurchasesReport)

        ReportData.Add("PurchasesReport", PurchasesReport)
        ReportData.Add("QuarterPurchasesReport", QuarterPurchasesReport)
        ' Purchase tax names keep first-seen order and are not filtered against the business
        ' taxes.
        ReportData.Add("PurchasesTaxNames", GetPurchasesTaxNames(TempYear))

        ' One combined name list feeds both the monthly and the quarterly difference, so the two
        ' tables share the same tax columns. Building it calls both name builders again, which
        ' reloads the year's invoices and purchases.
        Dim TempTaxNames As List(Of String) = GetTaxesDifferenceTaxNames(TempYear)
        ReportData.Add("TaxesDifferenceReport", GetTaxesDifferenceReport(SalesReport, PurchasesReport, TempTaxNames))
        ReportData.Add("TaxesDifferenceQuarterReport", GetTaxesDifferenceReport(QuarterSalesReport, QuarterPurchasesReport, TempTaxNames))
        ReportData.Add("TaxesDifferenceTaxNames", TempTaxNames)

        Return ReportData
    End Function
    ''' <summary>
    ''' Works for any number of periods because it loops from 1 to the sales report's Count, which
    ''' is 12 for months and 4 for quarters. The purchases report must hold the same integer keys,
    ''' or the indexer throws. Example: sales SubTotal 1000 and Tax:VAT 50, with purchases SubTotal
    ''' 400 and Tax:VAT 20, give SubTotal 600, Tax:VAT 30 and Total 30.
    ''' </summary>
    Private Function GetTaxesDifferenceReport(ByRef TempSalesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)), ByRef TempPurchasesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)), TempTaxNames As List(Of String)) As Dictionary(Of Integer, Dictionary(Of String, Decimal))
        Dim DifR As New Dictionary(Of Integer, Dictionary(Of String, Decimal))

        For i As Integer = 1 To TempSalesReport.Count
            Dim MSubTotal As Decimal = (TempSalesReport(i)("SubTotal") - TempPurchasesReport(i)("SubTotal"))
            Dim MTotal As Decimal = 0
            DifR.Add(i, New Dictionary(Of String, Decimal))
            DifR(i).Add("SubTotal", MSubTotal)

            ' A tax is written only when the sales period has it, so a tax found only in purchases
            ' gets no entry for that period. A sales tax whose name is missing from TempTaxNames
            ' is skipped as well.
            For Each TempTaxName As String In TempTaxNames
                If TempSalesReport(i).ContainsKey("Tax:" & TempTaxName) Then
                    Dim MTax As Decimal = TempSalesReport(i)("Tax:" & TempTaxName)

                    If TempPurchasesReport(i).ContainsKey("Tax:" & TempTaxName) Then
                        MTax = (MTax - TempPurchasesReport(i)("Tax:" & TempTaxName))
                    End If

                    DifR(i).Add("Tax:" & TempTaxName, MTax)
                    MTotal += MTax
                End If
            Next

            ' Total is the sum of the tax differences only; the SubTotal difference is not added
            ' in.
            DifR(i).Add("Total", MTotal)
        Next

        Return DifR
    End Function
    ''' <summary>
    ''' Sales names come first in their ordered form, and purchase-only names are appended in
    ''' first-seen order. A linear Contains check drops duplicates.
    ''' </summary>
    Private Function GetTaxesDifferenceTaxNames(ByVal TempYear As String) As List(Of String)
        Dim TempTaxNames As New List(Of String)

        Dim SalesTaxNames As List(Of String) = GetTaxNames(TempYear)
        Dim PurchasesTaxNames As List(Of String) = GetPurchasesTaxNames(TempYear)

        For Each TempSTN As String In SalesTaxNames
            TempTaxNames.Add(TempSTN)
        Next

        For Each TempPTN As String In PurchasesTaxNames
            If TempTaxNames.Contains(TempPTN) = False Then
                TempTaxNames.Add(TempPTN)
            End If
        Next

        Return TempTaxNames
    End Function
    ''' <summary>
    ''' The inner call may fill a report that was Nothing. Both parameters are ByRef, so quarters 2
    ''' to 4 reuse that fill and it also reaches the caller's variable.
    ''' </summary>
    Private Function GetQuarterReport(ByVal TempYear As String, Optional ByRef TempSalesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing) As Dictionary(Of Integer, Dictionary(Of String, Decimal))
        Dim TempQuarterReport As New Dictionary(Of Integer, Dictionary(Of String, Decimal))

        For iQuarter As Integer = 1 To 4
            TempQuarterReport.Add(iQuarter, GetQuarterReport(TempYear, iQuarter, TempSalesReport))
        Next

        Return TempQuarterReport
    End Function
    Private Function GetQuarterReport(ByVal TempYear As String, ByVal TempQuarter As Integer, Optional ByRef TempSalesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing) As Dictionary(Of String, Decimal)
        Dim TempReport As New Dictionary(Of String, Decimal)

        ' All twelve months are loaded only when no report was supplied.
        If IsNothing(TempSalesReport) Then
            TempSalesReport = GetSalesReport(TempYear)
        End If

        ' Quarter 1 starts at month 1, and quarter 3 starts at (3-1)*3+1 = 7, covering months 7 to
        ' 9. A quarter outside 1 to 4 indexes a month key that does not exist and throws.
        Dim StartMonth As Integer = (((TempQuarter - 1) * 3) + 1)
        Dim SubTotal As Decimal = 0
        Dim Total As Decimal = 0

        Dim Taxes As New Dictionary(Of String, Decimal)

        For m As Integer = StartMonth To (StartMonth + 2)
            SubTotal += TempSalesReport(m)("SubTotal")
            ' The "Tax:" prefix test sums tax keys while skipping SubTotal and Total. A tax
            ' present in any one of the three months therefore appears in the quarter.
            For Each TempKeyPair As KeyValuePair(Of String, Decimal) In TempSalesReport(m)
                If TempKeyPair.Key.StartsWith("Tax:") Then
                    If Taxes.ContainsKey(TempKeyPair.Key) = False Then
                        Taxes.Add(TempKeyPair.Key, 0)
                    End If
                    Taxes(TempKeyPair.Key) += TempKeyPair.Value
                End If
            Next
            Total += TempSalesReport(m)("Total")
        Next

        ' The output keeps the month layout: SubTotal, then taxes in first-seen order, then Total.
        TempReport.Add("SubTotal", SubTotal)
        For Each TempKeyPair As KeyValuePair(Of String, Decimal) In Taxes
            TempReport.Add(TempKeyPair.Key, TempKeyPair.Value)
        Next
        TempReport.Add("Total", Total)

        Return TempReport
    End Function
    ''' <summary>
    ''' Returns keys 1 to 12, each from a separate query for that month. The month is passed as an
    ''' unpadded string such as "3".
    ''' </summary>
    Private Function GetSalesReport(ByVal TempYear As String) As Dictionary(Of Integer, Dictionary(Of String, Decimal))
        Dim TempReport As New Dictionary(Of Integer, Dictionary(Of String, Decimal))

        For iMonth As Integer = 1 To 12
            Dim TempMonthSales As New Dictionary(Of String, Decimal)
            TempMonthSales = GetSalesReport(TempYear, iMonth.ToString)
            TempReport.Add(iMonth, TempMonthSales)
        Next

        Return TempReport
    End Function
    ''' <summary>
    ''' Tax lines are grouped under TaxAlias when it is non-empty and under Description otherwise,
    ''' so two taxes with the same alias merge into one entry. A month with no invoices still
    ''' returns SubTotal 0 and Total 0 with no tax keys, so the quarter and difference code find
    ''' both keys.
    ''' </summary>
    Private Function GetSalesReport(ByVal TempYear As String, ByVal TempMonth As String) As Dictionary(Of String, Decimal)
        Dim TempReport As New Dictionary(Of String, Decimal)

        Dim TempInvoices As New Dictionary(Of String, DBClasses.InvoiceClass)
        TempInvoices = DB.InvoicesData.GetInvoices(TempYear, TempMonth)

        Dim SubTotal As Decimal = 0
        Dim Total As Decimal = 0
        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempInvoiceKP As KeyValuePair(Of String, DBClasses.InvoiceClass) In TempInvoices
            Dim TempInvoice As DBClasses.InvoiceClass = TempInvoiceKP.Value

            SubTotal += TempInvoice.TotalBeforeTaxes
            Total += TempInvoice.Total

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempInvoice.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                Taxes(TempName) += TempTax.Amount
            Next
        Next

        TempReport.Add("SubTotal", SubTotal)
        For Each TempTax As KeyValuePair(Of String, Decimal) In Taxes
            ' The prefix separates tax entries from SubTotal and Total, and the quarter builder
            ' relies on that prefix.
            TempReport.Add("Tax:" & TempTax.Key, TempTax.Value)
        Next
        TempReport.Add("Total", Total)

        Return TempReport
    End Function

    ''' <summary>
    ''' Collects the distinct tax names for the whole year, using the same alias-or-description rule
    ''' as the monthly summary.
    ''' </summary>
    Private Function GetTaxNames(ByVal TempYear As String) As List(Of String)
        Dim TempTaxNames As New List(Of String)

        Dim TempInvoices As New Dictionary(Of String, DBClasses.InvoiceClass)
        TempInvoices = DB.InvoicesData.GetInvoices(TempYear)

        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempInvoiceKP As KeyValuePair(Of String, DBClasses.InvoiceClass) In TempInvoices
            Dim TempInvoice As DBClasses.InvoiceClass = TempInvoiceKP.Value

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempInvoice.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                If TempTaxNames.Contains(TempName) = False Then
                    TempTaxNames.Add(TempName)
                End If
            Next
        Next

        ' Because the names pass through the business tax list, any name that matches no business
        ' tax name is dropped here.
        TempTaxNames = GetOrderedTaxNames(TempTaxNames)

        Return TempTaxNames
    End Function
    ''' <summary>
    ''' Same as the yearly version, restricted to one month's invoices.
    ''' </summary>
    Private Function GetTaxNames(ByVal TempYear As String, ByVal TempMonth As String) As List(Of String)
        Dim TempTaxNames As New List(Of String)

        Dim TempInvoices As New Dictionary(Of String, DBClasses.InvoiceClass)
        TempInvoices = DB.InvoicesData.GetInvoices(TempYear, TempMonth)

        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempInvoiceKP As KeyValuePair(Of String, DBClasses.InvoiceClass) In TempInvoices
            Dim TempInvoice As DBClasses.InvoiceClass = TempInvoiceKP.Value

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempInvoice.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                If TempTaxNames.Contains(TempName) = False Then
                    TempTaxNames.Add(TempName)
                End If
            Next
        Next

        TempTaxNames = GetOrderedTaxNames(TempTaxNames)

        Return TempTaxNames
    End Function
    ''' <summary>
    ''' Returns the distinct first names of DB.Business.Taxes, in that list's order, keeping only
    ''' those the given list contains. Example: business taxes A, B, C and a given list C, X, A
    ''' yield A, C, and X is dropped because no business tax has that name. The argument is only
    ''' read.
    ''' </summary>
    Private Function GetOrderedTaxNames(ByRef TempTaxList As List(Of String)) As List(Of String)
        Dim TempReturnList As New List(Of String)

        Dim TotalTaxNamesList As New List(Of String)

        For Each TempTax As DBClasses.TaxClass In DB.Business.Taxes
            If TotalTaxNamesList.Contains(TempTax.Name(0)) = False Then
                TotalTaxNamesList.Add(TempTax.Name(0))
            End If
        Next

        Dim TempTaxGivenList As New List(Of String)

        For Each TempTaxName As String In TotalTaxNamesList
            If TempTaxList.Contains(TempTaxName) = False Then
                TempTaxGivenList.Add(TempTaxName)
            End If
        Next

        ' Removal runs backwards so that RemoveAt does not shift the indices still to be visited.
        For i As Integer = (TotalTaxNamesList.Count - 1) To 0 Step -1
            If TempTaxGivenList.Contains(TotalTaxNamesList(i)) = True Then
                TotalTaxNamesList.RemoveAt(i)
            End If
        Next

        ' The working list itself is returned, not the argument passed in.
        TempReturnList = TotalTaxNamesList

        Return TempReturnList
    End Function

    'Purchases
    Private Function GetPurchasesReport(ByVal TempYear As String) As Dictionary(Of Integer, Dictionary(Of String, Decimal))
        Dim TempReport As New Dictionary(Of Integer, Dictionary(Of String, Decimal))

        ' Mirrors the sales version, with one query to DB.PurchasesData per month, giving keys 1
        ' to 12.
        For iMonth As Integer = 1 To 12
            Dim TempMonthPurchases As New Dictionary(Of String, Decimal)
            TempMonthPurchases = GetPurchasesReport(TempYear, iMonth.ToString)
            TempReport.Add(iMonth, TempMonthPurchases)
        Next

        Return TempReport
    End Function
    ''' <summary>
    ''' Uses the same grouping and key layout as the sales month summary. Purchase tax lines are
    ''' invoice tax items, so the alias-or-description rule is identical.
    ''' </summary>
    Private Function GetPurchasesReport(ByVal TempYear As String, ByVal TempMonth As String) As Dictionary(Of String, Decimal)
        Dim TempReport As New Dictionary(Of String, Decimal)

        Dim TempPurchases As New Dictionary(Of String, DBClasses.PurchaseClass)
        TempPurchases = DB.PurchasesData.GetPurchases(TempYear, TempMonth)

        Dim SubTotal As Decimal = 0
        Dim Total As Decimal = 0
        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempPurchaseKP As KeyValuePair(Of String, DBClasses.PurchaseClass) In TempPurchases
            Dim TempPurchase As DBClasses.PurchaseClass = TempPurchaseKP.Value

            SubTotal += TempPurchase.TotalBeforeTaxes
            Total += TempPurchase.Total

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempPurchase.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                Taxes(TempName) += TempTax.Amount
            Next
        Next

        TempReport.Add("SubTotal", SubTotal)
        For Each TempTax As KeyValuePair(Of String, Decimal) In Taxes
            TempReport.Add("Tax:" & TempTax.Key, TempTax.Value)
        Next
        TempReport.Add("Total", Total)

        Return TempReport
    End Function

    ''' <summary>
    ''' Unlike the sales version, these names are not passed through GetOrderedTaxNames. They stay
    ''' in first-seen order and can include names with no matching business tax.
    ''' </summary>
    Private Function GetPurchasesTaxNames(ByVal TempYear As String) As List(Of String)
        Dim TempTaxNames As New List(Of String)

        Dim TempPurchases As New Dictionary(Of String, DBClasses.PurchaseClass)
        TempPurchases = DB.PurchasesData.GetPurchases(TempYear)

        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempPurchaseKP As KeyValuePair(Of String, DBClasses.PurchaseClass) In TempPurchases
            Dim TempPurchase As DBClasses.PurchaseClass = TempPurchaseKP.Value

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempPurchase.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                If TempTaxNames.Contains(TempName) = False Then
                    TempTaxNames.Add(TempName)
                End If
            Next
        Next

        Return TempTaxNames
    End Function
    ''' <summary>
    ''' Same as the yearly version, restricted to one month's purchases.
    ''' </summary>
    Private Function GetPurchasesTaxNames(ByVal TempYear As String, ByVal TempMonth As String) As List(Of String)
        Dim TempTaxNames As New List(Of String)

        Dim TempPurchases As New Dictionary(Of String, DBClasses.PurchaseClass)
        TempPurchases = DB.PurchasesData.GetPurchases(TempYear, TempMonth)

        Dim Taxes As New Dictionary(Of String, Decimal)

        For Each TempPurchaseKP As KeyValuePair(Of String, DBClasses.PurchaseClass) In TempPurchases
            Dim TempPurchase As DBClasses.PurchaseClass = TempPurchaseKP.Value

            For Each TempTax As DBClasses.InvoiceTaxItemClass In TempPurchase.Taxes
                Dim TempName As String = ""
                If TempTax.TaxAlias <> "" Then
                    TempName = TempTax.TaxAlias
                Else
                    TempName = TempTax.Description
                End If
                If Taxes.ContainsKey(TempName) = False Then
                    Taxes.Add(TempName, 0)
                End If
                If TempTaxNames.Contains(TempName) = False Then
                    TempTaxNames.Add(TempName)
                End If
            Next
        Next

        Return TempTaxNames
    End Function

    ''' <summary>
    ''' Uses the same ByRef fill-and-reuse as the sales quarter builder, so the twelve months are
    ''' loaded at most once here.
    ''' </summary>
    Private Function GetPurchasesQuarterReport(ByVal TempYear As String, Optional ByRef TempPurchasesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing) As Dictionary(Of Integer, Dictionary(Of String, Decimal))
        Dim TempQuarterReport As New Dictionary(Of Integer, Dictionary(Of String, Decimal))

        For iQuarter As Integer = 1 To 4
            TempQuarterReport.Add(iQuarter, GetPurchasesQuarterReport(TempYear, iQuarter, TempPurchasesReport))
        Next

        Return TempQuarterReport
    End Function
    Private Function GetPurchasesQuarterReport(ByVal TempYear As String, ByVal TempQuarter As Integer, Optional ByRef TempPurchasesReport As Dictionary(Of Integer, Dictionary(Of String, Decimal)) = Nothing) As Dictionary(Of String, Decimal)
        Dim TempReport As New Dictionary(Of String, Decimal)

        ' The monthly purchases report is loaded only when none was supplied.
        If IsNothing(TempPurchasesReport) Then
            TempPurchasesReport = GetPurchasesReport(TempYear)
        End If

        ' Quarter 4 gives (4-1)*3+1 = 10, covering months 10 to 12.
        Dim StartMonth As Integer = (((TempQuarter - 1) * 3) + 1)
        Dim SubTotal As Decimal = 0
        Dim Total As Decimal = 0

        Dim Taxes As New Dictionary(Of String, Decimal)

        For m As Integer = StartMonth To (StartMonth + 2)
            SubTotal += TempPurchasesReport(m)("SubTotal")
            For Each TempKeyPair As KeyValuePair(Of String, Decimal) In TempPurchasesReport(m)
                ' As on the sales side, only "Tax:" keys are merged, so a tax present in any month
                ' of the quarter is kept.
                If TempKeyPair.Key.StartsWith("Tax:") Then
                    If Taxes.ContainsKey(TempKeyPair.Key) = False Then
                        Taxes.Add(TempKeyPair.Key, 0)
                    End If
                    Taxes(TempKeyPair.Key) += TempKeyPair.Value
                End If
            Next
            Total += TempPurchasesReport(m)("Total")
        Next

        TempReport.Add("SubTotal", SubTotal)
        For Each TempKeyPair As KeyValuePair(Of String, Decimal) In Taxes
            TempReport.Add(TempKeyPair.Key, TempKeyPair.Value)
        Next
        TempReport.Add("Total", Total)

        Return TempReport
    End Function
End Class
