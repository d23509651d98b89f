' Drives the point-of-sale invoice screen's product and person lookups and its money totals. Code
' or ID entries and person criteria become database searches whose results come back through
' delegates. A chosen product lands in AddInvoiceItem, which either merges it into an existing
' item control or adds a new one, then calls ShowTotals. ShowTotals runs in a fixed order:
' discounts are spread over the items, the tax rows are rebuilt from the current location's taxes,
' and only then are items, discounts, shipping, taxes and any deposit summed into the labels and
' the payment panel. Tax amounts are read back from the tax rows' text, so those rows are the
' state shared by the tax display and every total.
Imports DBClasses

Partial Public Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Starts an asynchronous product search by scan code or by product ID. When both are given,
    ''' the ID filter replaces the code filter. The three entry boxes are made read-only before the
    ''' request is sent.
    ''' </summary>
    Private Sub ProcessCodeOrIDSearchRoutine(Optional ByVal TempCode As String = "", Optional ByVal TempID As String = "")

        'Start a search for the product
        tCode.ReadOnly = True
        tID.ReadOnly = True
        tQuantityToAdd.ReadOnly = True

        ' The requested properties decide which product fields come back in the result passed to
        ' the search result delegate.
        Dim TempSearch As New SearchClass

        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("InStock")
        TempSearch.PropertiesToGet.Add("Price")
        TempSearch.PropertiesToGet.Add("Price.Price")
        TempSearch.PropertiesToGet.Add("ScanCodes")
        TempSearch.PropertiesToGet.Add("Costs")
        TempSearch.PropertiesToGet.Add("Pictures")
        TempSearch.PropertiesToGet.Add("Bundles")
        TempSearch.PropertiesToGet.Add("Notes")
        TempSearch.PropertiesToGet.Add("InvoiceNotes")
        TempSearch.PropertiesToGet.Add("DateCreated")
        TempSearch.PropertiesToGet.Add("DateModified")
        TempSearch.PropertiesToGet.Add("PropertyValues")

        ' A new work UID identifies this search. If none is granted, no search starts and the
        ' product name and bundles are left as they are.
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempSearch.WorkUID) Then
            Dim TempScanCodeFilter As Object = Nothing
            If TempCode <> "" Then
                TempScanCodeFilter = New SearchFilterScanCodeClass
                TempScanCodeFilter.ScanCode = TempCode
            End If

            If TempID <> "" Then

                'if ID doesn't start with "P" nothing will be found
                If Not TempID.StartsWith("P") Then
                    ' Product IDs are stored with a leading "P", so "123" becomes "P123" while
                    ' "P123" is left alone. AddProductToInvoice relies on this after stripping the
                    ' first character.
                    TempID = "P" & TempID
                End If

                TempScanCodeFilter = New SearchFilterWithStatementClass
                ' Example: TempID "P123" gives the statement "ID = P123".
                TempScanCodeFilter.Statement = "ID = " & TempID
            End If

            TempSearch.SearchFilters.Add(TempScanCodeFilter)

            ' The result reaches the delegate later, so the name box is cleared and the old bundle
            ' buttons are removed right after dispatch, not when the results arrive.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "Products", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)
            tProductName.Text = ""

            'remove the component flow bundles
            RemoveFlowBundlesButtonHandlers()
            ' The bundle buttons' handlers are detached just before the panel is cleared, so the
            ' removed buttons no longer point at this control's handlers.
            flowBundles.Controls.Clear()
        End If

    End Sub

    Private Sub SetConfirmFocus()
        ' Focus failures are swallowed, so a call made while the button can't take focus has no
        ' effect.
        Try
            bConfirmInvoice.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateDateTime()
        Dim TempDate As DateTime = datetimeInvoiceDate.Value
        ' Only the seconds field is compared, not the full time. A value of 10:15:30 at 10:16:30
        ' is left unchanged, while 10:15:30 at 10:15:31 is set to Now.
        If TempDate.Second <> Now.Second Then
            datetimeInvoiceDate.Value = Now
        End If
    End Sub


    ''' <summary>
    ''' Read-only is the inverse of the flag and is applied to both fields of each tax row now in
    ''' the panel. Rows built later by ShowTaxesTotals take their mode from Prg.EditMode instead.
    ''' </summary>
    Private Sub SetTaxEditMode(ByVal TempEditEnabled As Boolean)
        For Each TempCurrentItem As NameValueItemControl In panelTaxes.Controls
            TempCurrentItem.tAmount.ReadOnly = Not TempEditEnabled
            TempCurrentItem.tDescription.ReadOnly = Not TempEditEnabled
        Next

    End Sub


    ''' <summary>
    ''' Must pair with RemoveTaxHandlers. ShowTaxesTotals detaches before disposing the old rows and
    ''' attaches after building the new ones, so each live row carries one subscription.
    ''' </summary>
    Private Sub AddTaxHandlers()
        For Each TempCurrentItem As NameValueItemControl In panelTaxes.Controls
            AddHandler TempCurrentItem.EnterKeyPressed, AddressOf TaxItemEnterKeyPressed
        Next

    End Sub

    Private Sub RemoveTaxHandlers()
        For Each TempCurrentItem As NameValueItemControl In panelTaxes.Controls
            RemoveHandler TempCurrentItem.EnterKeyPressed, AddressOf TaxItemEnterKeyPressed
        Next

    End Sub
    Private Sub AdjustFlowAdditionnalInfos()
        ' Bottom padding grows from 3 to 18 while the horizontal scroll bar shows, leaving room
        ' for the bar beneath the content.
        If flowAdditionnalInfos.HorizontalScroll.Visible Then
            flowAdditionnalInfos.Padding = New Padding(0, 0, 0, 18)
        Else
            flowAdditionnalInfos.Padding = New Padding(0, 0, 0, 3)
        End If
    End Sub


    ''' <summary>
    ''' Seeds a running value with the invoice's discount total and threads it through the items in
    ''' panel order, each SetDiscount call getting what the previous one returned. ShowTotals and
    ''' ShowFinalTotal call this first, before any item totals are read.
    ''' </summary>
    Private Sub ProcessDiscounts()

        Dim TempTotal As Decimal = 0
        TempTotal = CurrentInvoice.DiscountsTotal

        '1. Object discount
        For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
            TempTotal = TempItem.SetDiscount(TempTotal)
        Next

    End Sub

    Private Sub SetCodeFocusHandler()
        ' Adapter matching the item controls' SetCodeFocus event, wired in AddInvoiceItem.
        SetCodeFocus()
    End Sub


    Private Sub PrintInvoice()
        'load
        If Not IsNothing(CurrentStore) Then
            ' Nothing is printed without a store and a selected template.
            If comboTemplates.SelectedIndex > -1 Then

                Dim TempItem As DBClasses.InvoiceTemplateClass = Nothing
                TempItem = Prg.DB.ProcessDataRequestGetInvoiceTemplate(comboTemplates.SelectedItemWorkUID)

                If Not IsNothing(TempItem) Then

                    Dim TempLang As Integer = 0
                    TempLang = comboLanguage.SelectedIndex

                    '2. Do a print of the currently displayed data on this control
                    Dim TempPrint As New SimplePrint


                    TempPrint.LoadSettings(TempItem)

                    Dim TempResult As String = ""
                    ' The text is filled in layers. The invoice first expands the template's
                    ' sections for the chosen language index. The business and then the store fill
                    ' their own values into the result, each step taking the previous step's
                    ' output.
                    TempResult = CurrentInvoice.FillData(TempLang, TempItem.MainTemplate, TempItem.ProductTemplate, TempItem.CouponTemplate, TempItem.ShippingTemplate, TempItem.TaxTemplate, TempItem.PaymentTemplate, TempItem.ProductNotesTemplate)
                    TempResult = Prg.DB.Business.FillData(TempResult)
                    TempResult = CurrentStore.FillData(TempResult)

                    TempPrint.GetPrintout(TempResult, , False)
                Else
                    Prg.ErrorManager.AddError("conInvoicesTabs->PrintInvoiceHandler: Could not find template: " + comboTemplates.SelectedItem)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Any empty criterion becomes the literal NULL, so the statement always has its three OR
    ''' clauses. A name X alone gives "NameForSearch = X [OR] Phones.Phone = NULL [OR] Emails.Email
    ''' = NULL".
    ''' </summary>
    Private Sub ProcessPersonSearchRoutine(Optional ByVal TempPersonName As String = "", Optional ByVal TempPersonEmail As String = "", Optional ByVal TempPersonPhone As String = "")
        'Start a search for the person
        Dim TempSearch As New SearchClass

        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Street")
        TempSearch.PropertiesToGet.Add("ShippingAddress.City")
        TempSearch.PropertiesToGet.Add("ShippingAddress.State")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Country")
        TempSearch.PropertiesToGet.Add("Phones.Phone")
        TempSearch.PropertiesToGet.Add("Emails.Email")
        TempSearch.PropertiesToGet.Add("DateCreated")
        TempSearch.PropertiesToGet.Add("DateModified")

        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempSearch.WorkUID) Then

            Dim TempPersonFilter As Object = Nothing

            'NameForSearch
            If TempPersonName = "" Then
                TempPersonName = "NULL"
            End If
            If TempPersonPhone = "" Then
                TempPersonPhone = "NULL"
            End If
            If TempPersonEmail = "" Then
                TempPersonEmail = "NULL"
            End If

            TempPersonFilter = New SearchFilterWithStatementClass

            TempPersonFilter.Statement = "NameForSearch = " & TempPersonName & " [OR] Phones.Phone = " & TempPersonPhone & " [OR] Emails.Email = " & TempPersonEmail

            TempSearch.SearchFilters.Add(TempPersonFilter)

            ' Results arrive through the delegate at GotPersonSearchResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "Persons", TempSearch, Me, ObjDelegate_GotPersonSearchResultDelegate)

        End If
    End Sub

    ''' <summary>
    ''' Branches on the result count. No result does nothing, exactly one is added to the invoice by
    ''' its WorkUID, and more than one opens the people search section with the list. Focus returns
    ''' to the code box in every case.
    ''' </summary>
    Private Sub GotPersonSearchResultDelegate(ByRef TempData As Object)


        'Force the adding of first item
        If TempData("Data").Count = 0 Then
            'nothing found
        End If

        'first item
        If TempData("Data").Count = 1 Then
            'get first item
            Dim TempWorkUID As Int64 = TempData("Data")(0)("WorkUID")
            UI.UIAddPersonToInvoice(TempWorkUID)
        End If


        'if we have more then 1, show the moving control and panel of person
        If TempData("Data").Count > 1 Then
            UI.UIShowSection("People", "Search")
            UI.UIShowPersonSearchResults(TempData)
        End If

        SetCodeFocus()

    End Sub

    ''' <summary>
    ''' Both parameters are ByRef. When no invoice item is passed, a generic product and an item
    ''' built from it replace them, and the caller sees the replacements.
    ''' </summary>
    Private Sub AddInvoiceItem(ByRef TempInvoiceItem As DBClasses.InvoiceProductItemClass, ByRef TempProduct As DBClasses.ProductClass)

        If IsNothing(TempInvoiceItem) Then

            TempProduct = GetGenericProduct()
            TempInvoiceItem = GetItemFromProductID(TempProduct)
        End If

        'Add it to the panel. If it already exists, bump the quantity instead
        Dim TempControl As InvoiceItemControl = Nothing

        ' If several controls match, the last one in the panel wins. An empty product ID never
        ' matches, so items without an ID always get their own control.
        For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
            If TempItem.IsItem(TempProduct.ID, TempInvoiceItem.BundleQty) And TempProduct.ID <> "" Then
                TempControl = TempItem
            End If
        Next

        If IsNothing(TempControl) Then
            AddedItem = True
            Dim TempInvoiceItemControl As New InvoiceItemControl(TempInvoiceItem, TempProduct, CurrentLocation, IsPersonMember)
            TempInvoiceItemControl.Width = flowInvoiceItems.Width - 30
            flowInvoiceItems.Controls.Add(TempInvoiceItemControl)

            ' Each new control's events are wired once here. The item raises them to refocus the
            ' code box, to remove itself, after it moves, or after its applicable taxes change.
            AddHandler TempInvoiceItemControl.SetCodeFocus, AddressOf SetCodeFocusHandler
            AddHandler TempInvoiceItemControl.RemoveInvoiceItem, AddressOf RemoveFlowInvoiceItemHandler
            AddHandler TempInvoiceItemControl.EnterKeyPressed, AddressOf ItemEnterKeyPressed
            AddHandler TempInvoiceItemControl.ItemMoved, AddressOf SetMoveButtons
            AddHandler TempInvoiceItemControl.ApplicableTaxesModified, AddressOf ItemTaxEnabledModified

            ' Move buttons are refreshed because the new control changes the panel's order.
            SetMoveButtons()
            TempInvoiceItemControl.FlashMe()
        Else
            Dim TempQty As Integer = 0
            ' Val reads the leading number in the box, so "3" adds 3, "2abc" adds 2, and text
            ' without leading digits adds 0.
            TempQty = Val(tQuantityToAdd.Text)
            TempControl.AddItemQuantity(TempQty)

            'If the item is not visible, scroll to it
            flowInvoiceItems.ScrollControlIntoView(TempControl)

            TempControl.FlashMe()
        End If


        ' The quantity box resets to 1 after each add, whether the product was new or merged.
        tQuantityToAdd.Text = "1"

        ' Totals are recomputed after every add, so the labels follow the panel's contents.
        ShowTotals()
    End Sub

#Region "Totals"
    ''' <summary>
    ''' Order matters here. ProcessDiscounts sets the item discounts, ShowTaxesTotals rebuilds the
    ''' tax rows from the discounted items, and GetTaxesTotal then sums those rows' text; swapping
    ''' the steps would total stale taxes.
    ''' </summary>
    Private Sub ShowTotals()

        ProcessDiscounts()

        ShowTaxesTotals()
        Dim TempDiscount As Decimal = 0
        Dim TempItemsTotal As Decimal = 0
        Dim TempShippingTotal As Decimal = 0
        Dim TempTaxesTotal As Decimal = 0
        TempDiscount = CurrentInvoice.DiscountsTotal
        TempItemsTotal = GetItemsTotal()
        TempShippingTotal = GetShippingTotal()
        TempTaxesTotal = GetTaxesTotal()

        If CurrentInvoice.Discounts.Count > 0 Then
            General.ShowControls(panelDiscounts.Controls)
        Else
            General.HideControls(panelDiscounts.Controls)
        End If

        If Not IsNothing(CurrentInvoice.ShippingInfos) Then
            General.ShowControls(panelShipping.Controls)
        Else
            General.HideControls(panelShipping.Controls)
        End If

        ' Example with items 100, discounts 10, shipping 5 and taxes 14.25. Before discounts shows
        ' 100.00, discounts -10.00, before shipping 90.00, before taxes 95.00 and the total $
        ' 109.25. A deposit of 20 raises the total to $ 129.25.
        lTotalBeforeShipping.Text = Format(TempItemsTotal - TempDiscount, "##,##0.00")
        lShipping.Text = Format(TempShippingTotal, "##,##0.00")

        lDiscounts.Text = Format(-TempDiscount, "##,##0.00")

        lTotalBeforeDiscounts.Text = Format(TempItemsTotal, "##,##0.00")
        lTotalBeforeTaxes.Text = Format(TempItemsTotal - TempDiscount + TempShippingTotal, "##,##0.00")

        Dim TempTotal As Decimal = 0

        TempTotal = TempItemsTotal - TempDiscount + TempShippingTotal + TempTaxesTotal

        If Not IsNothing(CurrentInvoice.Deposit) Then
            ' The deposit amount is added to the total, as GetFinalTotal also does.
            TempTotal += CurrentInvoice.Deposit.Amount
        End If

        ' The pattern groups thousands and keeps two decimals, so 1234.5 shows as "$ 1,234.50".
        lTotal.Text = Format(TempTotal, "$ ##,##0.00")

        ShowPaymentsTotal()
    End Sub

    ''' <summary>
    ''' Shows either the deposit panel, with its translated label and amount, or the add button,
    ''' never both.
    ''' </summary>
    Private Sub ShowDeposit()
        If Not IsNothing(CurrentInvoice.Deposit) Then
            Dim TempDeposit As DBClasses.DepositClass = CurrentInvoice.Deposit
            lDeposit.Text = Prg.Language.Translate("Deposit") & " $ " & Format(TempDeposit.Amount, "##,##0.00")
            panelDeposit.Visible = True
            bAddDeposit.Visible = False
        Else
            panelDeposit.Visible = False
            bAddDeposit.Visible = True
        End If
    End Sub

    Private Sub ShowShippingInfos()
        If Not IsNothing(CurrentInvoice.ShippingInfos) Then
            ' Destination lines are joined with "; " and one trailing separator is cut. For
            ' example, "Line1" CRLF "Line2" CRLF becomes "Line1; Line2".
            lShippingInfos.Text = CurrentInvoice.ShippingInfos.ShippingDestination.Replace(vbCrLf, "; ")
            If lShippingInfos.Text.EndsWith("; ") Then
                lShippingInfos.Text = lShippingInfos.Text.Substring(0, lShippingInfos.Text.Length - 2)
            End If
            bAddShippingInfos.Visible = False
            panelShippingInfos.Visible = True
            panelShipping.Visible = True
        Else
            panelShippingInfos.Visible = False
            bAddShippingInfos.Visible = True
            panelShipping.Visible = False
        End If

        ' Panel visibility changes can show or hide the horizontal scroll bar, so the padding is
        ' re-adjusted afterwards.
        AdjustFlowAdditionnalInfos()
    End Sub

    Private Sub ShowPerson()
        If Not IsNothing(CurrentPerson) Then
            lPersonName.Text = CurrentPerson.Name
            bAddPerson.Visible = False

            panelPerson.Visible = True
        Else

            panelPerson.Visible = False
            bAddPerson.Visible = True
        End If

        AdjustFlowAdditionnalInfos()
    End Sub

    Private Sub ShowTaxesTotals()

        ' Old rows are copied into an array before Clear, because Clear only detaches them from
        ' the panel. Each row is then disposed.
        RemoveTaxHandlers()
        Dim TempOldTaxControls(panelTaxes.Controls.Count - 1) As Control
        panelTaxes.Controls.CopyTo(TempOldTaxControls, 0)
        panelTaxes.Controls.Clear()
        For Each TempOldTaxControl As Control In TempOldTaxControls
            TempOldTaxControl.Dispose()
        Next

        ' Tax rows exist only when there are items or shipping and a location is set. Otherwise
        ' the panel stays empty and GetTaxesTotal returns 0.
        If (flowInvoiceItems.Controls.Count > 0 Or Not IsNothing(CurrentInvoice.ShippingInfos)) AndAlso Not IsNothing(CurrentLocation) Then

            Dim TempPreviousTax As TaxClass = Nothing

            Dim TempDiscount As Decimal = 0
            TempDiscount = CurrentInvoice.DiscountsTotal

            ' Taxes are handled in the location's order. TempPreviousTax keeps the tax handled
            ' just before, for compounding.
            For Each TempTax As TaxClass In CurrentLocation.Taxes

                Dim TempAmountForTax As Decimal = 0
                Dim TempIsNegative As Boolean = False

                'Get the amount on which this tax would apply
                For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
                    ' The base is each item's taxable total for this tax, plus shipping and
                    ' handling when shipping is flagged taxable.
                    TempAmountForTax += TempItem.GetTaxableTotal(TempTax)
                Next

                If Not IsNothing(CurrentInvoice.ShippingInfos) AndAlso CurrentInvoice.ShippingInfos.ApplyTaxes Then
                    TempAmountForTax += CurrentInvoice.ShippingInfos.ShippingHandling
                End If
                ' A negative base is made positive so rounding works on its magnitude. The sign is
                ' restored on the tax amount afterwards.
                If TempAmountForTax < 0 Then
                    TempIsNegative = True
                    TempAmountForTax = -TempAmountForTax
                End If

                'Create a visual tax control
                Dim TempNVI As New NameValueItemControl()
                TempNVI.Dock = DockStyle.Bottom
                With TempNVI
                    'Set the edit mode
                    .tDescription.ReadOnly = Not Prg.EditMode
                    .tAmount.ReadOnly = Not Prg.EditMode

                    'Get the amount for the previous tax (if any, otherwise that total = nothing)
                    Dim TempPreviousTaxAmount As Decimal = 0

                    ' For a compounding tax, the previous tax's amount is recomputed on this tax's
                    ' own base and added to it. Example: base 100, previous tax 5 %, this tax
                    ' 9.975 %. Adding 5.00 gives 105, and 105 × 9.975 / 100 = 10.47375 before
                    ' rounding.
                    If TempTax.AddPreviousTaxesToTotal Then
                        Dim TempItemsTotal As Decimal = 0
                        For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
                            TempItemsTotal += TempItem.GetTaxableTotal(TempTax)
                        Next
                        If Not IsNothing(CurrentInvoice.ShippingInfos) AndAlso CurrentInvoice.ShippingInfos.ApplyTaxes Then
                            TempItemsTotal += CurrentInvoice.ShippingInfos.ShippingHandling
                        End If

                        Dim TempAmountToAdd As Decimal = 0
                        TempAmountToAdd = General.GetRounding(TempItemsTotal * TempPreviousTax.Percentage / 100, 2, TempPreviousTax.RoundUpFrom)
                        If TempIsNegative Then
                            TempAmountForTax -= TempAmountToAdd
                        Else
                            TempAmountForTax += TempAmountToAdd
                        End If
                    End If

                    ' Rounded to two decimals by General.GetRounding with this tax's RoundUpFrom
                    ' setting.
                    TempPreviousTaxAmount = General.GetRounding(TempAmountForTax * TempTax.Percentage / 100, 2, TempTax.RoundUpFrom)
                    .tDescription.Text = TempTax.Name(0) & " " & TempTax.Percentage.ToString & " %"
                    If TempIsNegative Then
                        TempPreviousTaxAmount = -TempPreviousTaxAmount
                    End If
                    ' The displayed text is the stored value, because GetTaxesTotal parses it back
                    ' in the current culture.
                    .tAmount.Text = Format(TempPreviousTaxAmount, "###,##0.00")
                End With

                panelTaxes.Controls.Add(TempNVI)

                TempPreviousTax = TempTax

            Next
        End If

        AddTaxHandlers()
    End Sub

    ''' <summary>
    ''' Change is the paid amount minus the final total, and a negative change turns the panel
    ''' yellow. Paying 100 against 109.25 gives -9.25 and yellow. Paying exactly 109.25 gives 0.00
    ''' and restores the original colour.
    ''' </summary>
    Private Sub ShowPaymentsTotal()

        Dim TempTotal As Decimal = 0

        TempTotal = GetFinalTotal()

        'Paid amount
        Dim TempPaidAmount As Decimal = 0

        TempPaidAmount = CurrentInvoice.PaidAmount

        'Change
        Dim TempChangeAmount As Decimal = 0

        TempChangeAmount = GetChangeAmount()


        'Set the paid amount
        lPaidAmount.Text = Format(TempPaidAmount, "##,##0.00")
        lChange.Text = Format(TempChangeAmount, "##,##0.00")

        'Set the color of the change
        If TempChangeAmount < 0 Then
            panelPayments.BackColor = Drawing.Color.Yellow
        Else
            panelPayments.BackColor = PanelPaymentsOriginalBackColor
        End If
    End Sub
    ''' <summary>
    ''' Produces the same label sums as ShowTotals but neither rebuilds the tax rows nor refreshes
    ''' the payment panel. It therefore uses the tax amounts as currently shown, including any
    ''' edited in edit mode.
    ''' </summary>
    Private Sub ShowFinalTotal()

        'This routine shows the final total with everything
        ProcessDiscounts()

        Dim TempDiscount As Decimal = 0
        Dim TempItemsTotal As Decimal = 0
        Dim TempShippingTotal As Decimal = 0
        Dim TempTaxesTotal As Decimal = 0
        Dim TempTotal As Decimal = 0
        TempItemsTotal = GetItemsTotal()
        TempShippingTotal = GetShippingTotal()
        TempTaxesTotal = GetTaxesTotal()
        TempDiscount = CurrentInvoice.DiscountsTotal

        If CurrentInvoice.Discounts.Count > 0 Then
            General.ShowControls(panelDiscounts.Controls)
        Else
            General.HideControls(panelDiscounts.Controls)
        End If

        If Not IsNothing(CurrentInvoice.ShippingInfos) Then
            General.ShowControls(panelShipping.Controls)
        Else
            General.HideControls(panelShipping.Controls)
        End If

        lTotalBeforeShipping.Text = Format(TempItemsTotal - TempDiscount, "##,##0.00")
        lShipping.Text = Format(TempShippingTotal, "##,##0.00")

        lDiscounts.Text = Format(-TempDiscount, "##,##0.00")

        lTotalBeforeDiscounts.Text = Format(TempItemsTotal, "##,##0.00")
        lTotalBeforeTaxes.Text = Format((TempItemsTotal + TempShippingTotal) - TempDiscount, "##,##0.00")
        TempTotal = ((TempItemsTotal + TempShippingTotal + TempTaxesTotal) - TempDiscount)

        If Not IsNothing(CurrentInvoice.Deposit) Then
            TempTotal += CurrentInvoice.Deposit.Amount
        End If

        lTotal.Text = Format(TempTotal, "$ ##,##0.00")

    End Sub

    ''' <summary>
    ''' Adds items, shipping and the tax rows, subtracts discounts, and adds any deposit. The tax
    ''' part depends on the rows ShowTaxesTotals built last.
    ''' </summary>
    Private Function GetFinalTotal() As Decimal
        Dim TempTotal As Decimal = 0

        Dim TempItemsTotal As Decimal = 0
        Dim TempShippingTotal As Decimal = 0
        Dim TempTaxesTotal As Decimal = 0
        TempItemsTotal = GetItemsTotal()
        TempShippingTotal = GetShippingTotal()
        TempTaxesTotal = GetTaxesTotal()

        TempTotal = (TempItemsTotal + TempShippingTotal + TempTaxesTotal) - CurrentInvoice.DiscountsTotal

        If Not IsNothing(CurrentInvoice.Deposit) Then
            TempTotal += CurrentInvoice.Deposit.Amount
        End If

        GetFinalTotal = TempTotal
    End Function

    Private Function GetItemsTotal() As Decimal
        'This function returns only the total of the items
        Dim TempItemsTotal As Decimal = 0

        If flowInvoiceItems.Controls.Count > 0 Then
            For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
                ' Coupon items are left out of the item total.
                If TempItem.ItemType <> InvoiceItemControl.eItemType.Coupon Then
                    TempItemsTotal += TempItem.GetItemTotalBeforeTaxes
                End If
            Next
        End If

        GetItemsTotal = TempItemsTotal
    End Function

    Private Function GetShippingTotal() As Decimal
        'This function returns only the shipping total

        Dim TempShippingTotal As Decimal = 0

        'Find the shipping totals for this invoice
        If Not IsNothing(CurrentInvoice.ShippingInfos) Then
            ' Shipping counts as zero when the invoice has no shipping info.
            TempShippingTotal = CurrentInvoice.ShippingInfos.ShippingHandling
        End If

        GetShippingTotal = TempShippingTotal
    End Function

    Private Function GetTaxesTotal() As Decimal
        Dim TempTaxesTotal As Decimal = 0
        For Each TempControl As NameValueItemControl In panelTaxes.Controls
            Dim TempTaxAmount As Decimal = 0
            ' Each row's text is parsed in the current culture. Text that doesn't parse counts as
            ' 0, since TryParse leaves the out value at 0.
            Decimal.TryParse(TempControl.tAmount.Text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, TempTaxAmount)
            TempTaxesTotal += TempTaxAmount
        Next
        GetTaxesTotal = TempTaxesTotal
    End Function

    ''' <summary>
    ''' Positive results are change owed back; negative results are still due.
    ''' </summary>
    Private Function GetChangeAmount() As Decimal
        Dim TempChangeAmount As Decimal = 0

        Dim TempTotal As Decimal = 0

        TempTotal = GetFinalTotal()

        'Paid amount
        Dim TempPaidAmount As Decimal = 0

        TempPaidAmount = CurrentInvoice.PaidAmount

        'Change
        TempChangeAmount = TempPaidAmount - TempTotal

        GetChangeAmount = TempChangeAmount
    End Function
#End Region

    ''' <summary>
    ''' Accepts either a product WorkUID as Int64, which is resolved to its ID, or an ID string,
    ''' then re-enters the normal ID search.
    ''' </summary>
    Private Sub AddProductToInvoice(ByVal TempWorkUID As Object) Handles UI.AddProductToInvoice
        'Need to find the ID for this workuid first:
        Dim TempID As String = ""
        If TempWorkUID.GetType.ToString = "System.Int64" Then
            TempID = Prg.DB.GetPropertyValue("Product", TempWorkUID, "ID")
        Else
            TempID = TempWorkUID
        End If

        'Cut the first letter from the id
        If TempID <> "" Then
            ' The first character is dropped because ProcessCodeOrIDSearchRoutine adds the "P"
            ' prefix itself. "P123" becomes "123" and is searched as "P123" again.
            TempID = TempID.Substring(1)
        End If
        If TempID <> "" Then
            'Launch a search for this ID
            OverrideSearchFromForID = True
            ' The flag is set and the invoice section is shown before the search starts.
            UI.UIShowSection("POS", "Invoice")
            ProcessCodeOrIDSearchRoutine("", TempID)
        Else
            ' An empty ID, whether from the lookup or from a one-character ID, is logged instead
            ' of searched.
            Prg.ErrorManager.AddError("conPOSInvoice->AddProductToInvoice: Got empty ID with WorkUID: " & TempWorkUID.ToString)
        End If
    End Sub


End Class
