' Runs the product-entry and checkout steps of the point-of-sale invoice screen. Initialise sets
' up the combos and timer once, and NewInvoice resets the screen for each sale. A product lookup
' result reaches GotSearchResultDelegate. It builds a ProductClass from the returned data,
' rebuilds the bundle buttons in flowBundles, keeps a short history of recent products, and adds
' an invoice line priced from the product or a matching bundle, using member pricing when the
' customer has an activated login. ProcessConfirmedInvoice then reads the tax rows and item
' controls back into CurrentInvoice and passes it to the database.
Imports DBClasses

Partial Public Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

    Public Sub Initialise()
        ' The Initialised flag makes every call after the first do nothing, so the Tick handler
        ' below is attached only once and the timer never fires UpdateDateTime twice per tick.
        If Initialised Then Exit Sub

        Initialised = True


        ShowPerson()
        ShowShippingInfos()
        ShowDeposit()

        ' Records the payments panel colour as it stands at setup, before anything else on the
        ' screen has changed it.
        PanelPaymentsOriginalBackColor = panelPayments.BackColor

        'Clear the default tax rows
        panelTaxes.Controls.Clear()

        ' Locations and languages come from the business record, while the store list is tied to
        ' the current sales rep's record.
        comboLocations.SetObjectToMonitor(Prg.DB.Business.WorkUID, "ShippingLocations", "Name")

        comboStores.SetObjectToMonitor(Prg.CurrentSalesRep.WorkUID, "Stores", "Address.Street")

        comboLanguage.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Tongues", "Name")

        AddHandler DateTimeUpdaterTimer.Tick, AddressOf UpdateDateTime
        DateTimeUpdaterTimer.Enabled = True

        ShowTotals()
    End Sub

    Public Sub SetEditControlsVisibility(ByVal TempVisible As Boolean) Handles UI.EditModeChanged
        ' Forwards the shared edit-mode switch to the tax rows only; no other control on this
        ' screen reacts to it here.
        SetTaxEditMode(TempVisible)
    End Sub

    Public Sub NewInvoice(Optional ByRef TempInvoiceData As Collection = Nothing)

        ' Bundle button and tax handlers are detached before their controls are cleared, so the
        ' discarded controls no longer call back into this form.
        RemoveFlowBundlesButtons()
        RemoveTaxHandlers()

        'Clear the default tax rows
        panelTaxes.Controls.Clear()

        CurrentPerson = Nothing

        ' A fresh InvoiceClass replaces the previous one; ProcessConfirmedInvoice later fills it
        ' from the controls rather than building it up as lines are added.
        CurrentInvoice = New InvoiceClass

        RemoveFlowInvoiceItems()

        ' The first template is selected as a fallback, then replaced by the store default when
        ' one is set. If the default is not in the list, the combo's own selection rules decide
        ' what stays selected.
        If comboTemplates.Items.Count > 0 Then
            comboTemplates.SelectedIndex = 0

            If CurrentStore.DefaultInvoiceTemplate <> "" Then
                comboTemplates.SelectedItem = CurrentStore.DefaultInvoiceTemplate
            End If
        End If

        comboLanguage.SelectedIndex = 0

        comboStores.SelectedIndex = 0

        Dim TempDefaultLocation As String = ""
        ' Both Address and its DefaultShippingLocation may be missing; the target location then
        ' stays an empty string. Only the first entry of the location's Name list is used.
        If Not IsNothing(CurrentStore.Address) AndAlso Not IsNothing(CurrentStore.Address.DefaultShippingLocation) Then
            TempDefaultLocation = CurrentStore.Address.DefaultShippingLocation.Name(0)
        End If

        ' The selection is assigned only when it differs, so a location that is already correct is
        ' not set again.
        If comboLocations.SelectedItem <> TempDefaultLocation Then
            comboLocations.SelectedItem = TempDefaultLocation
        End If

        If Not IsNothing(TempInvoiceData) Then
            'populate the invoice
            MsgBox("conPOSInvoice->NewInvoice: Implement data retrieval")

        End If

        ' The person, shipping, deposit and total views are redrawn last so they reflect the
        ' cleared CurrentPerson and the new invoice.
        ShowPerson()
        ShowShippingInfos()
        ShowDeposit()
        ShowTotals()
    End Sub

    Public Sub SetCodeFocus()

        ' Any exception from selecting or focusing the box is swallowed, so a failed focus never
        ' interrupts the search flow that calls this.
        Try
            Select Case SearchFrom
                Case eSearchFrom.eCode
                    tCode.SelectAll()
                    tCode.Focus()
                Case eSearchFrom.eID
                    tID.SelectAll()
                    tID.Focus()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub
    Private Sub ProcessConfirmedInvoice()
        ''#1 save the whole invoice to the database
        With CurrentInvoice
            ' The seller comes from the logged-in sales rep, not from anything entered on the
            ' invoice.
            .SellerName = Prg.CurrentSalesRep.Person.GetFirstName
            .SellerPersonID = Prg.CurrentSalesRep.Person.ID
            .OrderNumbers = New List(Of String)

            .InvoiceDate = datetimeInvoiceDate.Value
            ' With no customer chosen, CustomerID and CustomerName keep whatever the new
            ' InvoiceClass started with.
            If Not IsNothing(CurrentPerson) Then
                .CustomerID = CurrentPerson.ID
                .CustomerName = CurrentPerson.Name
            End If
            .Fees = New List(Of InvoiceFeeClass)
            ' The tax region is the shipping location name selected in the combo, matching the
            ' location whose taxes GetInvoiceTaxes reads.
            .TaxRegion = comboLocations.SelectedItem
            .Notes = ""
            .OrderNumbers = New List(Of String)
            .Taxes = GetInvoiceTaxes()
            .InvoiceItems = GetInvoiceItems()

            ' The database replies with a dictionary. An "Error" key means failure, and then
            ' nothing further happens here. Otherwise the "InvoiceNumber" entry is stored and the
            ' user is asked whether to print, with the answer returned through the OK and Cancel
            ' delegates.
            Dim TempData As Dictionary(Of String, Object) = Prg.DB.ConfirmInvoice(CurrentInvoice)
            If Not TempData.ContainsKey("Error") Then
                .InvoiceNumber = CStr(TempData("InvoiceNumber"))

                UI.UIShowMsgBox(Prg.Language.Translate("Print the invoice?"), eMsgBoxEvent.RequestPrintInvoice, Me, ObjDelegate_MsgBoxOKDelegate, ObjDelegate_MsgBoxCancelDelegate)

            End If
        End With

    End Sub

    Private Function GetGenericProduct() As ProductClass
        ' Builds a placeholder product whose only name is the translated word "Item" and whose
        ' price is zero.
        Dim TempProduct As New ProductClass
        TempProduct.Name.Add(Prg.Language.Translate("Item"))
        TempProduct.Price = New PriceClass
        TempProduct.Price.Price = 0
        Return TempProduct
    End Function
    Private Function GetInvoiceTaxes() As List(Of InvoiceTaxItemClass)
        Dim TempTaxes As New List(Of InvoiceTaxItemClass)

        ' The loop walks CurrentLocation.Taxes by index and takes the panel row at the same index.
        ' It relies on panelTaxes holding one NameValueItemControl per location tax, in the same
        ' order. An empty panel yields an empty list.
        If panelTaxes.Controls.Count > 0 Then
            For i As Integer = 0 To CurrentLocation.Taxes.Count - 1
                Dim TempLocationTax As TaxClass = CurrentLocation.Taxes(i)
                Dim TempControl As NameValueItemControl = panelTaxes.Controls(i)

                Dim TempTax As New InvoiceTaxItemClass
                TempTax.AddPreviousTaxToTotal = TempLocationTax.AddPreviousTaxesToTotal
                TempTax.Amount = Val(TempControl.tAmount.Text)
                If Not IsNothing(TempLocationTax.TaxAlias) Then TempTax.TaxAlias = TempLocationTax.TaxAlias.Name(0)

                'need to take apart the description
                Dim TempDescription As String = TempControl.lDescription.Text
                ' The label is split into a name and a percentage. For example "GST 5 %" becomes
                ' "GST 5", the text before the last space gives "GST", and Val of "5" gives 5.
                ' "State Tax 7.5 %" gives "State Tax" and 7.5.
                TempDescription = TempDescription.Replace(" %", "")
                Dim TempNewDescription As String = ""
                Dim TempNewPercentage As Decimal = 0

                ' Any label containing a space takes this branch, even without a number; Val then
                ' reads the last word as 0 if it is not numeric.
                If TempDescription.Contains(" ") Then
                    'this is name + number format (percentage display)
                    TempNewDescription = TempDescription.Substring(0, TempDescription.LastIndexOf(" "))
                    TempNewPercentage = Val(TempDescription.Substring(TempDescription.LastIndexOf(" ") + 1))
                Else
                    ' A label without a space is treated as a typed entry: its description comes
                    ' from the row's text box and its percentage stays 0.
                    TempNewDescription = TempControl.tDescription.Text
                End If

                TempTax.Description = TempNewDescription
                TempTax.Percentage = TempNewPercentage
                ' The final Amount comes from the row's amount label, parsed with the current
                ' culture, so 1,234.50 is read as 1234.5 where comma groups thousands. When
                ' parsing fails, TryParse writes zero, replacing the value read from tAmount
                ' earlier.
                Decimal.TryParse(TempControl.lAmount.Text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, TempTax.Amount)


                TempTaxes.Add(TempTax)
            Next
        End If

        Return TempTaxes
    End Function

    Private Function GetInvoiceItems() As List(Of InvoiceProductItemClass)
        Dim TempItems As New List(Of InvoiceProductItemClass)

        ' One invoice line is produced per item control, in the order they appear in
        ' flowInvoiceItems. The selected language index picks which name each control reports.
        For Each TempControl As InvoiceItemControl In flowInvoiceItems.Controls
            TempItems.Add(TempControl.GetInvoiceItem(comboLanguage.SelectedIndex))
        Next

        Return TempItems
    End Function
    Private Sub InitialiseCurrentStore()

        Dim TempStore As StoreClass = Nothing

        ' The store is looked up by the WorkUID behind the selected store entry. If the lookup
        ' returns Nothing, CurrentStore and the template and location combos are left as they
        ' were.
        TempStore = Prg.DB.ProcessDataRequestGetStore(comboStores.SelectedItemWorkUID)

        If Not IsNothing(TempStore) Then
            CurrentStore = TempStore
            'populate the store specific items: templates ect
            comboTemplates.SetObjectToMonitor(CurrentStore.WorkUID, "InvoiceTemplates", "Name")
            ' The store's default template wins; the first template is used only when no default
            ' is set.
            If CurrentStore.DefaultInvoiceTemplate <> "" Then
                comboTemplates.SelectedItem = CurrentStore.DefaultInvoiceTemplate
            ElseIf comboTemplates.Items.Count > 0 Then
                comboTemplates.SelectedIndex = 0
            End If

            'select the default store location 
            If Not IsNothing(CurrentStore.Address) AndAlso Not IsNothing(CurrentStore.Address.DefaultShippingLocation) Then
                comboLocations.SelectedItem = CurrentStore.Address.DefaultShippingLocation.Name(0)
            End If

        End If

    End Sub
    Private Function IsPersonMember() As Boolean
        Dim TempMember As Boolean = False
        ' Member status requires a customer to be selected and their login to be activated.
        ' GetFinalPrice receives this flag whenever an invoice line is priced.
        If Not IsNothing(CurrentPerson) AndAlso CurrentPerson.LoginActivated Then TempMember = True
        Return TempMember
    End Function
    Private Sub GotSearchResultDelegate(ByRef TempData As Object)

        ' The handling depends on how many products came back: none clears the bundle buttons,
        ' exactly one adds a line, and more than one opens the product search section with the
        ' results.
        If TempData("Data").Count = 0 Then

            tProductName.Text = Prg.Language.Translate("No product found.")
            RemoveFlowBundlesButtonHandlers()
            flowBundles.Controls.Clear()
        End If

        If TempData("Data").Count = 1 Then

            'setup the product information detail controls
            tProductName.Text = TempData("Data")(0)("Name")(0)

            RemoveFlowBundlesButtons()
            AddFlowButtons(TempData("Data")(0))

            Dim TempProduct As ProductClass = GetProductFromData(TempData("Data")(0))

            ' OverrideSearchFromForID forces the ID path for one result and is reset straight
            ' after, so the next search goes back to following SearchFrom.
            If Not OverrideSearchFromForID Then
                Select Case SearchFrom
                    Case eSearchFrom.eCode
                        ' The scanned text in tCode is matched against the product's codes to
                        ' decide whether the base item or a bundle is added.
                        AddInvoiceItem(GetItemFromProductCode(TempProduct, tCode.Text), TempProduct)
                    Case eSearchFrom.eID
                        AddInvoiceItem(GetItemFromProductID(TempProduct), TempProduct)

                End Select
            Else
                AddInvoiceItem(GetItemFromProductID(TempProduct), TempProduct)
                OverrideSearchFromForID = False
            End If

        End If

        If TempData("Data").Count > 1 Then
            'show the selection screen
            UI.UIShowSection("Products", "Search")

            UI.UIShowProductSearchResults(TempData)
        End If

        ' All three input boxes are made editable again and focus returns to the active search
        ' box, whatever the result count was.
        tCode.ReadOnly = False
        tID.ReadOnly = False
        tQuantityToAdd.ReadOnly = False

        Me.SetCodeFocus()

    End Sub
    Private Function GetProductFromData(ByRef TempData As Collection) As ProductClass
        ' Each field is read by key and cast to its expected type, so a missing key or a value of
        ' another type raises an exception here. Only the first entry of the "Name" list is
        ' carried over.
        Dim TempBundles As List(Of BundleClass) = CType(TempData("Bundles"), List(Of BundleClass))
        Dim TempNewProduct As New ProductClass

        TempNewProduct.WorkUID = CLng(TempData("WorkUID"))
        TempNewProduct.Name.Add(TempData("Name")(0))
        TempNewProduct.ID = CStr(TempData("ID"))
        TempNewProduct.ScanCodes = CType(TempData("ScanCodes"), List(Of String))
        TempNewProduct.Costs = CType(TempData("Costs"), List(Of CostClass))
        TempNewProduct.InStock = CInt(TempData("InStock"))
        TempNewProduct.Price = CType(TempData("Price"), PriceClass)
        TempNewProduct.Notes = CStr(TempData("Notes"))
        TempNewProduct.InvoiceNotes = CStr(TempData("InvoiceNotes"))
        TempNewProduct.Pictures = CType(TempData("Pictures"), List(Of FileClass))
        TempNewProduct.DateCreated = CDate(TempData("DateCreated"))
        TempNewProduct.DateModified = CDate(TempData("DateModified"))
        TempNewProduct.PropertyValues = CType(TempData("PropertyValues"), List(Of PropertyValueClass))

        TempNewProduct.Bundles = TempBundles

        Return TempNewProduct
    End Function
    Private Function GetItemFromProductID(ByRef TempProduct As ProductClass) As InvoiceProductItemClass

        Dim TempInvoiceItem As New InvoiceProductItemClass
        ' A search by ID always adds the base product at a bundle size of 1, never a bundle.
        TempInvoiceItem.Description = TempProduct.Name(0)
        TempInvoiceItem.ProductID = TempProduct.ID
        TempInvoiceItem.BundleQty = 1
        Dim TempQty As Integer = 0
        ' Val reads the leading number from the quantity box, so "3 boxes" gives 3 and an empty or
        ' non-numeric box gives 0.
        TempQty = Val(tQuantityToAdd.Text)
        TempInvoiceItem.Quantity = TempQty
        TempInvoiceItem.BundleName = ""
        ' Price is the final price for this customer, taking membership into account, while
        ' RegularPrice keeps the list price, so the two can differ on the line.
        TempInvoiceItem.Price = TempProduct.Price.GetFinalPrice(IsPersonMember)
        TempInvoiceItem.RegularPrice = TempProduct.Price.Price
        TempInvoiceItem.Notes = TempProduct.Notes
        TempInvoiceItem.InvoiceNotes = TempProduct.InvoiceNotes

        Return TempInvoiceItem
    End Function
    Private Function GetItemFromProductCode(ByRef TempProduct As ProductClass, ByVal TempCode As String) As InvoiceProductItemClass

        Dim TempInvoiceItem As New InvoiceProductItemClass
        ' The line starts as an error line naming the code and product ID. If no code matches, it
        ' is returned like this with no product ID or price set.
        TempInvoiceItem.Description = "Error scan code (" & TempCode & ") not found in product: " & TempProduct.ID

        Dim TempFound As Boolean = False

        ' Matching ignores case. For example, a scanned "ab12x" matches a stored "AB12X".
        TempCode = TempCode.ToLower

        ' The loop does not stop at a match, so if several product codes matched, the last one
        ' would fill the line.
        For Each TempScanCode As String In TempProduct.ScanCodes
        
            If TempScanCode.ToLower = TempCode Then
                TempFound = True
                TempInvoiceItem.Description = TempProduct.Name(0)
                TempInvoiceItem.ProductID = TempProduct.ID
                TempInvoiceItem.BundleQty = 1
                Dim TempQty As Integer = 0
                TempQty = Val(tQuantityToAdd.Text)
                TempInvoiceItem.Quantity = TempQty
                TempInvoiceItem.BundleName = ""
                TempInvoiceItem.Price = TempProduct.Price.GetFinalPrice(IsPersonMember)
                TempInvoiceItem.RegularPrice = TempProduct.Price.Price
                TempInvoiceItem.Notes = TempProduct.Notes
                TempInvoiceItem.InvoiceNotes = TempProduct.InvoiceNotes
            End If
        Next

        ' Bundle codes are checked only when no product-level code matched. A bundle match uses
        ' the bundle's size, name and price but the product's notes.
        If Not TempFound Then
            For Each TempBundle As BundleClass In TempProduct.Bundles
                For Each TempScanCode As String In TempBundle.ScanCodes
                    If TempScanCode.ToLower = TempCode Then

                        TempFound = True
                        TempInvoiceItem.Description = TempProduct.Name(0)
                        TempInvoiceItem.ProductID = TempProduct.ID
                        TempInvoiceItem.BundleQty = TempBundle.Quantity
                        Dim TempQty As Integer = 0
                        TempQty = Val(tQuantityToAdd.Text)
                        TempInvoiceItem.Quantity = TempQty
                        TempInvoiceItem.BundleName = TempBundle.Name(0)
                        TempInvoiceItem.Price = TempBundle.Price.GetFinalPrice(IsPersonMember)
                        TempInvoiceItem.RegularPrice = TempBundle.Price.Price
                        TempInvoiceItem.Notes = TempProduct.Notes
                        TempInvoiceItem.InvoiceNotes = TempProduct.InvoiceNotes
                    End If
                Next
            Next
        End If

        Return TempInvoiceItem
    End Function
    Private Function GetItemFromBundleQuantity(ByRef TempProduct As ProductClass, ByVal TempQty As Integer) As InvoiceProductItemClass

        Dim TempInvoiceItem As New InvoiceProductItemClass
        ' As with code lookup, an unmatched quantity returns a line that holds only the error
        ' description.
        TempInvoiceItem.Description = "Error bundle quantity (" & TempQty.ToString & ") not found in product: " & TempProduct.ID

        Dim TempFound As Boolean = False

        ' A quantity of 1 always means the base product; bundles are not consulted even if one
        ' also has a quantity of 1.
        If TempQty = 1 Then
            TempFound = True
            TempInvoiceItem.Description = TempProduct.Name(0)
            TempInvoiceItem.ProductID = TempProduct.ID
            TempInvoiceItem.BundleQty = 1
            Dim TempQuantity As Integer = 0
            TempQuantity = Val(tQuantityToAdd.Text)
            TempInvoiceItem.Quantity = TempQuantity
            TempInvoiceItem.BundleName = ""
            TempInvoiceItem.Price = TempProduct.Price.GetFinalPrice(IsPersonMember)
            TempInvoiceItem.RegularPrice = TempProduct.Price.Price
            TempInvoiceItem.Notes = TempProduct.Notes
            TempInvoiceItem.InvoiceNotes = TempProduct.InvoiceNotes
        End If

        If Not TempFound Then
            For Each TempBundle As BundleClass In TempProduct.Bundles
                ' For any other quantity, the last bundle whose Quantity equals the requested
                ' number fills the line. For example, asking for 12 picks a 12-count bundle with
                ' its own price.
                If TempBundle.Quantity = TempQty Then
                    TempFound = True
                    TempInvoiceItem.Description = TempProduct.Name(0)
                    TempInvoiceItem.ProductID = TempProduct.ID
                    TempInvoiceItem.BundleQty = TempBundle.Quantity
                    Dim TempQuantity As Integer = 0
                    TempQuantity = Val(tQuantityToAdd.Text)
                    TempInvoiceItem.Quantity = TempQuantity
                    TempInvoiceItem.BundleName = TempBundle.Name(0)
                    TempInvoiceItem.Price = TempBundle.Price.GetFinalPrice(IsPersonMember)
                    TempInvoiceItem.RegularPrice = TempBundle.Price.Price
                    TempInvoiceItem.Notes = TempProduct.Notes
                    TempInvoiceItem.InvoiceNotes = TempProduct.InvoiceNotes
                End If
            Next
        End If

        Return TempInvoiceItem
    End Function
    Private Sub AddFlowButtons(ByRef TempData As Collection)
        Dim TempProduct As New ProductClass
        TempProduct = GetProductFromData(TempData)

        Dim TempBundles As List(Of BundleClass) = TempProduct.Bundles

        ' The base product button always comes first, with an empty name and a bundle size of 1,
        ' followed by one button per bundle.
        AddFlowBundleItem(TempProduct.WorkUID, "", 1, TempProduct.InStock, TempProduct.Price, TempProduct)
        AddFlowBundles(TempProduct.WorkUID, TempProduct)

        'add this product to the previous flow bundles
        If PreviousFlowBundlesButtons.ContainsKey(TempProduct.Name(0)) Then
            'remove it so it can be readded
            PreviousFlowBundlesButtons.Remove(TempProduct.Name(0))
            PreviousFlowBundlesButtonsKeys.Remove(TempProduct.Name(0))
        End If

        ' The oldest entries are trimmed before the new one is added, so the history holds at most
        ' eleven products once this method finishes.
        While PreviousFlowBundlesButtons.Count > 10
            'remove
            comboPreviousFlowBundles.Items.Remove(PreviousFlowBundlesButtonsKeys(0))
            PreviousFlowBundlesButtons.Remove(PreviousFlowBundlesButtonsKeys(0))
            PreviousFlowBundlesButtonsKeys.RemoveAt(0)
        End While

        Dim TempButtons As New List(Of DataButton)
        ' The history keeps the same button objects that are now in flowBundles, so the current
        ' product's set can be reached again from the history combo.
        For Each TempButton As DataButton In flowBundles.Controls
            TempButtons.Add(TempButton)
        Next

        PreviousFlowBundlesButtons.Add(TempProduct.Name(0), TempButtons)
        PreviousFlowBundlesButtonsKeys.Add(TempProduct.Name(0))

        comboPreviousFlowBundles.Items.Clear()
        ' The combo is rebuilt from the key list in reverse, so the newest product appears first
        ' and is selected.
        For i As Integer = PreviousFlowBundlesButtonsKeys.Count - 1 To 0 Step -1
            comboPreviousFlowBundles.Items.Add(PreviousFlowBundlesButtonsKeys(i))
        Next
        comboPreviousFlowBundles.SelectedItem = TempProduct.Name(0)
    End Sub
    Private Sub AddFlowBundles(ByVal TempProductWorkUID As Long, ByRef TempProduct As ProductClass)

        For Each TempBundle As BundleClass In TempProduct.Bundles
            AddFlowBundleItem(TempProductWorkUID, TempBundle.Name(0), TempBundle.Quantity, TempBundle.InStock, TempBundle.Price, TempProduct)
        Next
    End Sub
    Private Sub AddFlowBundleItem(ByVal TempWorkUID As Long, ByVal TempName As String, ByVal TempBundleQty As Integer, ByVal TempInStock As Integer, ByVal TempPrice As PriceClass, ByRef TempProduct As ProductClass)

        'Create buttons for bundle quantities when selecting the product
        Dim TempButton As New DataButton
        TempButton.AutoSize = True
        TempButton.UseVisualStyleBackColor = True
        TempButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

        'The bundle items
        With TempButton
            ' The button's Data collection carries everything FlowBundlesButtonClicked reads back
            ' by key: product WorkUID, bundle name and size, stock, price, notes and the product
            ' itself.
            .Data.Add(TempWorkUID, "ProductWorkUID")
            .Data.Add(TempName, "Name")
            .Data.Add(TempBundleQty, "BundleQty")
            .Data.Add(TempInStock, "InStock")
            .Data.Add(TempPrice, "Price")
            .Data.Add(TempProduct.Notes, "Notes")
            .Data.Add(TempProduct.InvoiceNotes, "InvoiceNotes")
            .Data.Add(TempProduct, "Product")
            .Font = New Font("Arial", 9)

            Dim TempText As String = ""
            ' The base product button has an empty name and shows just "(1)". A bundle shows its
            ' name and size, such as "Case (12)".
            If TempName <> "" Then
                TempText &= TempName & " " & "(" & TempBundleQty.ToString & ")" & vbNewLine
            Else
                TempText &= "(" & TempBundleQty.ToString & ")" & vbNewLine
            End If

            ' When the final price differs from the list price, both are shown. For example, a
            ' final price of 10 and a list price of 12.5 appear as "$ 10.00 (12.50)". The format
            ' adds group separators, so 1234.5 appears as "1,234.50".
            If TempPrice.FinalPrice <> TempPrice.Price Then
                TempText &= "$ " & Format(TempPrice.FinalPrice, "###,##0.00") & " (" & Format(TempPrice.Price, "###,##0.00") & ")" & vbNewLine
            Else
                TempText &= "$ " & Format(TempPrice.Price, "###,##0.00") & vbNewLine
            End If

            TempText &= Prg.Language.Translate("In stock") & ": " & TempInStock.ToString
            .Text = TempText
            ' The handler is attached as the button is added; RemoveFlowBundlesButtonHandlers
            ' detaches it by walking the same panel.
            flowBundles.Controls.Add(TempButton)
            AddHandler TempButton.Click, AddressOf FlowBundlesButtonClicked
        End With

    End Sub

    Private Sub RemoveFlowBundlesButtons()
        ' Handlers are detached before Clear because the detaching loop walks
        ' flowBundles.Controls; after Clear there would be nothing left to walk.
        RemoveFlowBundlesButtonHandlers()

        flowBundles.Controls.Clear()
    End Sub
    Private Sub RemoveFlowBundlesButtonHandlers()
        For Each TempItem As DataButton In flowBundles.Controls
            RemoveHandler TempItem.Click, AddressOf FlowBundlesButtonClicked
        Next

    End Sub

    Private Sub ProcessCodeOrIDSearch(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only one box is searched at a time: text from tCode goes in as the code with an empty
        ' ID, and text from tID goes in as the ID with an empty code.
        If sender Is tCode Then
            ProcessCodeOrIDSearchRoutine(sender.text, "")
        End If

        If sender Is tID Then
            ProcessCodeOrIDSearchRoutine("", sender.text)
        End If
    End Sub


End Class
