' Event handlers for a point-of-sale invoice control: they add a customer or a whole web order to
' the invoice, react to shortcut keys in the code, ID and quantity boxes, and open edit flows for
' payments, discounts, shipping infos and a deposit. Each edit flow is started by packing this
' control, an OK delegate, a cancel delegate and the current value into a Collection handed to
' Prg.UI.StartFlowEdit; the OK delegate later reads the edited value back under the same key,
' stores it in CurrentInvoice and refreshes the display, while cancel only moves focus. The
' handlers share CurrentInvoice, CurrentPerson, CurrentLocation and the line controls in
' flowInvoiceItems, whose event subscriptions are detached when a line is removed. Many handlers
' end by recomputing totals and returning focus to the code box so scanning can continue.
Imports DBClasses

Partial Public Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

#Region "Delegates"
#End Region

    ''' <summary>
    ''' Loads the person by work UID and makes them the invoice customer, rebuilding the shipping
    ''' infos from their addresses. If the lookup returns nothing, only an error is logged and the
    ''' invoice is left as it was.
    ''' </summary>
    Private Sub AddPersonToInvoice(ByVal TempWorkUID As Long) Handles UI.AddPersonToInvoice
        Dim CurrentPerson = CType(Prg.DB.ProcessDataRequestGetPerson(TempWorkUID), PersonClass)

        If Not IsNothing(CurrentPerson) Then
            Me.CurrentPerson = CurrentPerson

            ShowPerson()

            ' Defaults used when the invoice has no shipping infos yet: no handling charge and
            ' taxes applied.
            Dim OldHandling As Decimal = 0
            Dim OldApplyTaxes = True

            If Not IsNothing(CurrentInvoice.ShippingInfos) Then
                OldHandling = CurrentInvoice.ShippingInfos.ShippingHandling
                OldApplyTaxes = CurrentInvoice.ShippingInfos.ApplyTaxes
            End If

            ' The new shipping infos carry only destinations from the person's addresses; the next
            ' two lines put back the handling and tax flag, so switching customer keeps a handling
            ' charge already entered.
            CurrentInvoice.ShippingInfos = GetInvoiceShippingInfosFromPerson()

            CurrentInvoice.ShippingInfos.ShippingHandling = OldHandling
            CurrentInvoice.ShippingInfos.ApplyTaxes = OldApplyTaxes

            ShowShippingInfos()

            If Not IsNothing(Me.CurrentPerson.ShippingAddress) Then
                If Not IsNothing(Me.CurrentPerson.ShippingAddress.DefaultShippingLocation) Then
                    ' Setting the selection fires comboLocations_SelectedIndexChanged, which
                    ' pushes the location into every line and recomputes totals.
                    comboLocations.SelectedItem = Me.CurrentPerson.ShippingAddress.DefaultShippingLocation.Name(0)
                End If
            End If

            UI.UIShowSection({"POS", "Invoice"})

            SetCodeFocus()
        Else
            Prg.ErrorManager.AddError("conPOSInvoice->AddPersonToInvoice:Could not get Person data with WorkUID: " & TempWorkUID.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Each product of the web order becomes one invoice line per quantity entry, priced at the web
    ''' order's unit price; then the customer is resolved by member ID or by a contact search, and
    ''' finally the web order's shipping amount is applied.
    ''' </summary>
    Private Sub AddWebOrderToInvoice(ByVal TempWebOrder As WebOrderClass) Handles UI.AddWebOrderToInvoice
        For Each TempProduct In TempWebOrder.Products
            Dim CurrentProduct = CType(DB.GetObjectFromID("Product", TempProduct.ID), ProductClass)

            If Not IsNothing(CurrentProduct) Then
                ' Two-step lookup: the ID gives an object whose WorkUID fetches the full product.
                ' If either step returns nothing, the product is reported and all its quantities
                ' are skipped.
                CurrentProduct = DB.ProcessDataRequestGetProduct(CurrentProduct.WorkUID)
            End If

            If Not IsNothing(CurrentProduct) Then
                For Each TempQuantity In TempProduct.Quantities
                    ' The product's price is reset to this entry's unit price before the line is
                    ' built, so a product ordered in two bundle sizes yields two lines, each with
                    ' its own price.
                    CurrentProduct.Price = New PriceClass
                    CurrentProduct.Price.Price = TempQuantity.UnitPrice

                    Dim TempItem = GetItemFromBundleQuantity(CurrentProduct, TempQuantity.BundleQuantity)

                    TempItem.Price = TempQuantity.UnitPrice
                    TempItem.Quantity = TempQuantity.Quantity
                    TempItem.BundleQty = TempQuantity.BundleQuantity
                    TempItem.BundleName = TempQuantity.BundleName

                    AddInvoiceItem(TempItem, CurrentProduct)
                Next
            Else
                Prg.ErrorManager.AddError(Prg.Language.Translate("Could not find product from ID: ") & TempProduct.ID)
            End If
        Next

        ' With a member ID the customer is found by login name; without one, the name, email and
        ' phone from the order are handed to the person search instead.
        If TempWebOrder.MemberID <> "" Then
            Dim TempPerson = CType(Prg.DB.GetObjectFromID("PersonFromLoginName", TempWebOrder.MemberID), PersonClass)
            If Not IsNothing(TempPerson) Then
                AddPersonToInvoice(TempPerson.WorkUID)
            Else
                Prg.ErrorManager.AddError(Prg.Language.Translate("conPOSInvoice->AddWebOrderToInvoice: Could not find the person from MemberID: ") & TempWebOrder.MemberID)
            End If
        Else
            ProcessPersonSearchRoutine(TempWebOrder.Name, TempWebOrder.Email, TempWebOrder.Phone)
        End If

        ' Runs after the customer step, so the web order's shipping amount overrides any handling
        ' carried over by AddPersonToInvoice: a carried 5 with a ShippingAmount of 12 leaves 12,
        ' and taxes are forced on.
        If TempWebOrder.ShippingDestination <> "" Then

            comboLocations.SelectedItem = TempWebOrder.ShippingDestination

            If IsNothing(CurrentInvoice.ShippingInfos) Then
                CurrentInvoice.ShippingInfos = New InvoiceShippingInfosClass
            End If

            CurrentInvoice.ShippingInfos.ShippingHandling = TempWebOrder.ShippingAmount
            CurrentInvoice.ShippingInfos.ApplyTaxes = True
            ShowShippingInfos()
            ShowTotals()
        End If

        UI.UIShowSection({"POS", "Invoice"})
    End Sub

    Private Sub RemoveFlowInvoiceItems()
        ' The loop walks an ArrayList snapshot of the controls because each call removes its
        ' control from the live flowInvoiceItems.Controls collection.
        For Each TempInvoiceItem As InvoiceItemControl In New System.Collections.ArrayList(flowInvoiceItems.Controls)
            RemoveFlowInvoiceItemHandler(TempInvoiceItem)
        Next

        flowInvoiceItems.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Detaches the five handlers attached to a line so a removed control no longer calls back into
    ''' this one, then removes it and refreshes. It is also the target of the line's own
    ''' RemoveInvoiceItem event, so a line deleting itself takes this same path.
    ''' </summary>
    Private Sub RemoveFlowInvoiceItemHandler(ByRef TempControl As InvoiceItemControl)
        RemoveHandler TempControl.SetCodeFocus, AddressOf SetCodeFocusHandler
        RemoveHandler TempControl.RemoveInvoiceItem, AddressOf RemoveFlowInvoiceItemHandler
        RemoveHandler TempControl.EnterKeyPressed, AddressOf ItemEnterKeyPressed
        RemoveHandler TempControl.ItemMoved, AddressOf SetMoveButtons
        RemoveHandler TempControl.ApplicableTaxesModified, AddressOf ItemTaxEnabledModified

        flowInvoiceItems.Controls.Remove(TempControl)

        ' SetMoveButtons already calls ShowTotals and SetCodeFocus, so both run twice on removal.
        SetMoveButtons()
        ShowTotals()
        SetCodeFocus()
    End Sub

    ''' <summary>
    ''' Every remaining line updates its own move buttons, since adding, removing or moving a line
    ''' changes which lines sit first and last.
    ''' </summary>
    Private Sub SetMoveButtons()
        For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
            TempItem.SetMoveButtons()
        Next

        ShowTotals()
        SetCodeFocus()
    End Sub

    Private Sub ItemEnterKeyPressed()
        ShowTotals()

        SetCodeFocus()
    End Sub

    ''' <summary>
    ''' Refreshes only the final total, not the per-item totals that ShowTotals recomputes.
    ''' </summary>
    Private Sub TaxItemEnterKeyPressed()
        ShowFinalTotal()
    End Sub

    ''' <summary>
    ''' Each bundle button stores its product and bundle quantity in Data; a click adds a line for
    ''' that product in that bundle size.
    ''' </summary>
    Private Sub FlowBundlesButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurrentButton = CType(sender, DataButton)

        Dim CurrentProduct = CType(CurrentButton.Data("Product"), ProductClass)

        Dim TempBundleQty As Integer = 0
        ' The stored value is converted implicitly to Integer here.
        TempBundleQty = CurrentButton.Data("BundleQty")

        AddInvoiceItem(GetItemFromBundleQuantity(CurrentProduct, TempBundleQty), CurrentProduct)

        SetCodeFocus()
    End Sub

    Private Sub ItemTaxEnabledModified()
        ShowTotals()

        SetCodeFocus()
    End Sub

    ''' <summary>
    ''' OK delegates read the edited value from the returned collection under the same key that was
    ''' sent to StartFlowEdit. Discounts and payments return focus to the confirm button, where
    ''' Enter clicks it.
    ''' </summary>
    Private Sub DiscountsEditOKDelegate(ByRef TempData As Object)
        CurrentInvoice.Discounts = TempData("Discounts")

        ShowTotals()

        SetConfirmFocus()
    End Sub

    Private Sub DiscountsEditCancelDelegate(ByRef TempData As Object)
        SetConfirmFocus()
    End Sub

    ''' <summary>
    ''' Refreshes only the payments total; the amount due shown by ShowTotals is not recomputed
    ''' here.
    ''' </summary>
    Private Sub PaymentsEditOKDelegate(ByRef TempData As Object)
        CurrentInvoice.Payments = TempData("Payments")

        ShowPaymentsTotal()

        SetConfirmFocus()
    End Sub

    Private Sub PaymentsEditCancelDelegate(ByRef TempData As Object)
        SetConfirmFocus()
    End Sub

    ''' <summary>
    ''' Shipping and deposit changes alter the amount due, so both OK delegates call ShowTotals
    ''' before focus goes back to the code box.
    ''' </summary>
    Private Sub ShippingInfosEditOKDelegate(ByRef TempData As Object)
        CurrentInvoice.ShippingInfos = TempData("ShippingInfos")

        ShowShippingInfos()
        ShowTotals()
        SetCodeFocus()
    End Sub

    Private Sub ShippingInfosEditCancelDelegate(ByRef TempData As Object)
        SetCodeFocus()
    End Sub

    Private Sub DepositEditOKDelegate(ByRef TempData As Object)
        CurrentInvoice.Deposit = TempData("Deposit")

        ShowDeposit()
        ShowTotals()

        SetCodeFocus()
    End Sub

    Private Sub DepositEditCancelDelegate(ByRef TempData As Object)
        SetCodeFocus()
    End Sub

    ''' <summary>
    ''' Dispatches on which message box was answered: OK on ConfirmedInvoice confirms despite the
    ''' shortfall; OK on RequestPrintInvoice prints, then clears for a new invoice.
    ''' </summary>
    Private Sub MsgBoxOKDelegate(ByVal TempMsgboxEvent As eMsgBoxEvent)
        Select Case TempMsgboxEvent
            Case eMsgBoxEvent.ConfirmedInvoice
                ProcessConfirmedInvoice()
            Case eMsgBoxEvent.RequestPrintInvoice
                PrintInvoice()

                NewInvoice(Nothing)

                SetCodeFocus()
            Case Else
                Prg.ErrorManager.AddError("conPOSInvoice->MsgBoxOKDelegate: Unknown msgbox event")
        End Select
    End Sub

    ''' <summary>
    ''' Cancel on ConfirmedInvoice does nothing, leaving the invoice open for more payment. Cancel
    ''' on RequestPrintInvoice skips printing but still starts a new invoice.
    ''' </summary>
    Private Sub MsgboxCancelDelegate(ByVal TempMsgboxEvent As eMsgBoxEvent)
        Select Case TempMsgboxEvent
            Case eMsgBoxEvent.ConfirmedInvoice
            Case eMsgBoxEvent.RequestPrintInvoice
                NewInvoice(Nothing)

                SetCodeFocus()
            Case Else
                Prg.ErrorManager.AddError("conPOSInvoice->MsgBoxCancelDelegate: Unknown msgbox event")
        End Select
    End Sub

    ''' <summary>
    ''' Registers the split container with the UI, clears the product name, then pumps messages
    ''' until the code box is visible, because focus cannot be set on a hidden control.
    ''' </summary>
    Private Sub conPOSInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UI.AddSplitContainerHandler(Me)

        tProductName.Text = ""

        While Not tCode.Visible
            Application.DoEvents()
        End While

        If tCode.Visible Then
            Try
                tCode.Focus()
            Catch ex As Exception
                Prg.ErrorManager.AddError("conPOSInvoice->Initialise: Could not set focus to tCode")
            End Try
        End If
    End Sub

    Private Sub chAutomaticallyUpdateDateTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAutomaticallyUpdateDateTime.CheckedChanged
        ' The timer runs only while the checkbox is ticked.
        DateTimeUpdaterTimer.Enabled = chAutomaticallyUpdateDateTime.Checked
    End Sub

    ''' <summary>
    ''' "+" in the code box jumps to the quantity box with its text selected, so a typed number
    ''' replaces the old quantity. Focus errors are ignored.
    ''' </summary>
    Private Sub tCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tCode.KeyPress
        Select Case e.KeyChar
            Case "+"
                Try
                    tQuantityToAdd.Focus()
                    tQuantityToAdd.SelectAll()
                    e.KeyChar = ""
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub tCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tCode.KeyUp
        ' Enter with text starts a search; SearchFrom is set first to record which box the text
        ' came from. tID_KeyUp does the same with eID.
        If e.KeyValue = Keys.Enter And sender.Text <> "" Then
            SearchFrom = eSearchFrom.eCode
            ProcessCodeOrIDSearch(sender, e)
        End If
    End Sub

    Private Sub tID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tID.KeyPress
        Select Case e.KeyChar
            Case "+"
                Try
                    tQuantityToAdd.Focus()
                    tQuantityToAdd.SelectAll()
                    e.KeyChar = ""
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub tID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tID.KeyUp
        If e.KeyValue = Keys.Enter And sender.Text <> "" Then
            SearchFrom = eSearchFrom.eID
            ProcessCodeOrIDSearch(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' "+" in the quantity box opens payments, so "+" pressed twice from the code box goes straight
    ''' to payment.
    ''' </summary>
    Private Sub tQuantityToAdd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tQuantityToAdd.KeyPress
        If e.KeyChar = "+" Then
            e.Handled = True
            bPayments.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter keeps the typed quantity and returns to the code box for the next scan.
    ''' </summary>
    Private Sub tQuantityToAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tQuantityToAdd.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
                SetCodeFocus()
        End Select
    End Sub

    Private Sub bProductSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bProductSearch.Click
        UI.UIShowSection({"Products", "Search"})
    End Sub

    Private Sub bPersonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPerson.Click
        UI.UIShowSection({"People", "Search"})
    End Sub

    Private Sub bAddGenericItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAddGenericItem.Click
        ' No invoice item: AddInvoiceItem adds a generic product line, whose name and price are typed
        ' in the line.
        AddInvoiceItem(Nothing, Nothing)
        SetCodeFocus()
    End Sub

    Private Sub bRefund_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRefund.Click
        ' The next item added is a refund line: its quantity is negative, and the totals and taxes
        ' count it back.
        tQuantityToAdd.Text = (-Math.Abs(Val(tQuantityToAdd.Text))).ToString
        SetCodeFocus()
    End Sub

    Private Sub comboStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboStores.SelectedIndexChanged
        ' SelectedIndex is -1 when the selection is cleared, which must not trigger store
        ' initialisation.
        If comboStores.SelectedIndex > -1 Then
            InitialiseCurrentStore()
        End If
    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        Try
            tCode.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub comboPreviousFlowBundles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboPreviousFlowBundles.SelectedIndexChanged
        ' Buttons come from the cache keyed by the selected product name. The outgoing buttons'
        ' handlers are detached through RemoveFlowBundlesButtonHandlers before the panel is
        ' cleared and the new buttons get one Click handler each.
        Dim TempButtons = PreviousFlowBundlesButtons(comboPreviousFlowBundles.SelectedItem)

        tProductName.Text = comboPreviousFlowBundles.SelectedItem

        RemoveFlowBundlesButtonHandlers()
        flowBundles.Controls.Clear()

        For Each TempButton In TempButtons
            flowBundles.Controls.Add(TempButton)
            AddHandler TempButton.Click, AddressOf FlowBundlesButtonClicked
        Next

        Try
            tCode.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub flowInvoiceItems_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles flowInvoiceItems.ControlAdded
        ' Only additions flagged through AddedItem scroll the panel, to the last control, which is
        ' the one just appended; the flag is reset so other control additions do not scroll.
        If AddedItem = True Then
            flowInvoiceItems.ScrollControlIntoView(flowInvoiceItems.Controls.Item(flowInvoiceItems.Controls.Count - 1))
            AddedItem = False
        End If
    End Sub

    Private Sub flowInvoiceItems_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flowInvoiceItems.SizeChanged
        ' The panel is hidden while every line is resized, then shown once. Each line gets the
        ' panel width less 30, e.g. 600 gives 570.
        flowInvoiceItems.Visible = False

        For Each TempControl In flowInvoiceItems.Controls
            TempControl.Width = flowInvoiceItems.Width - 20 - 10 'Remove Vertical Scroll Bar
        Next

        flowInvoiceItems.Visible = True
    End Sub

    Private Sub comboLocations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboLocations.SelectedIndexChanged
        ' The selected location is loaded by its work UID and given to every line before totals
        ' are recomputed; a failed lookup logs an error and leaves the lines unchanged.
        CurrentLocation = CType(Prg.DB.ProcessDataRequestGetShippingLocation(comboLocations.SelectedItemWorkUID), ShippingLocationClass)

        If Not IsNothing(CurrentLocation) Then
            For Each TempItem As InvoiceItemControl In flowInvoiceItems.Controls
                TempItem.SetShippingLocation(CurrentLocation)
            Next

            ShowTotals()
        Else
            Prg.ErrorManager.AddError("ConPOSInvoice->comboLocations_SelectedIndexChanged: Could not find location in DB.")
        End If
    End Sub

    Private Sub bConfirmInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bConfirmInvoice.Click
        ' A negative change amount means underpayment, e.g. a total of 50 with 40 paid gives -10
        ' and asks first; zero or more confirms at once.
        If GetChangeAmount() >= 0 Then
            ProcessConfirmedInvoice()
        Else
            UI.UIShowMsgBox(Prg.Language.Translate("The amount paid is not enough, continue confirming the invoice?"), eMsgBoxEvent.ConfirmedInvoice, Me, ObjDelegate_MsgBoxOKDelegate, ObjDelegate_MsgBoxCancelDelegate)
        End If
    End Sub

    Private Sub bConfirmInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bConfirmInvoice.KeyPress
        ' "+" on the confirm button goes back to the code box; Enter on it clicks it through
        ' bConfirmInvoice_KeyUp.
        If e.KeyChar = "+" Then
            SetCodeFocus()
        End If
    End Sub

    Private Sub bConfirmInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bConfirmInvoice.KeyUp
        If e.KeyValue = Keys.Enter Then
            bConfirmInvoice.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The payments flow receives the final total as "Amount" plus the current payments, store and
    ''' customer; PaymentsEditOKDelegate stores the returned "Payments".
    ''' </summary>
    Private Sub bPayments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPayments.Click
        Dim TempCollection As New Collection
        TempCollection.Add(Me, "ControlToInvoke")
        TempCollection.Add(ObjDelegate_PaymentsEditOKDelegate, "DelegateToCallForOK")
        TempCollection.Add(ObjDelegate_PaymentsEditCancelDelegate, "DelegateToCallForCancel")
        TempCollection.Add(GetFinalTotal, "Amount")
        TempCollection.Add(CurrentInvoice.Payments, "Payments")
        TempCollection.Add(CurrentStore, "CurrentStore")
        TempCollection.Add(CurrentPerson, "CurrentPerson")

        Dim Inputs As New Collection
        Inputs.Add("Invoice Payments", "Object")
        Inputs.Add(TempCollection, "SubObject")

        Prg.UI.StartFlowEdit(Me, Inputs)
    End Sub

    Private Sub bDiscounts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDiscounts.Click
        Dim TempCollection As New Collection
        TempCollection.Add(Me, "ControlToInvoke")
        TempCollection.Add(ObjDelegate_DiscountsEditOKDelegate, "DelegateToCallForOK")
        TempCollection.Add(ObjDelegate_DiscountsEditCancelDelegate, "DelegateToCallForCancel")

        TempCollection.Add(CurrentInvoice.Discounts, "Discounts")

        Dim Inputs As New Collection
        Inputs.Add("Invoice Discounts", "Object")
        Inputs.Add(TempCollection, "SubObject")

        Prg.UI.StartFlowEdit(Me, Inputs)
    End Sub

    Private Sub bAddShippingInfos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAddShippingInfos.Click
        ' With no shipping infos yet, they are built from the customer's addresses, or left empty
        ' without a customer, and taxes default to on. Existing shipping infos are passed as they
        ' are, which is why the edit button reuses this handler. Cancel does not undo a newly
        ' created object.
        If IsNothing(CurrentInvoice.ShippingInfos) Then
            If Not IsNothing(CurrentPerson) Then
                CurrentInvoice.ShippingInfos = GetInvoiceShippingInfosFromPerson()
            End If

            If IsNothing(CurrentInvoice.ShippingInfos) Then
                CurrentInvoice.ShippingInfos = New InvoiceShippingInfosClass
            End If

            CurrentInvoice.ShippingInfos.ApplyTaxes = True
        End If

        Dim TempCollection As New Collection
        TempCollection.Add(Me, "ControlToInvoke")
        TempCollection.Add(ObjDelegate_ShippingInfosEditOKDelegate, "DelegateToCallForOK")
        TempCollection.Add(ObjDelegate_ShippingInfosEditCancelDelegate, "DelegateToCallForCancel")
        TempCollection.Add(CurrentInvoice.ShippingInfos, "ShippingInfos")
        TempCollection.Add(CurrentStore, "CurrentStore")
        TempCollection.Add(CurrentPerson, "CurrentPerson")

        Dim Inputs As New Collection
        Inputs.Add("Invoice Shipping Infos", "Object")
        Inputs.Add(TempCollection, "SubObject")

        Prg.UI.StartFlowEdit(Me, Inputs)
    End Sub

    ''' <summary>
    ''' Requires CurrentPerson to be set; both callers ensure it. When an address has an empty Name,
    ''' the person's name is put in front of the address text; otherwise the address text is used
    ''' alone.
    ''' </summary>
    Private Function GetInvoiceShippingInfosFromPerson() As InvoiceShippingInfosClass
        Dim ReturnValue As New InvoiceShippingInfosClass

        If Not IsNothing(CurrentPerson.ShippingAddress) Then
            If CurrentPerson.ShippingAddress.Name = "" Then
                ReturnValue.ShippingDestination = CurrentPerson.Name & CurrentPerson.ShippingAddress.GetText
            Else
                ReturnValue.ShippingDestination = CurrentPerson.ShippingAddress.GetText
            End If
        End If

        If Not IsNothing(CurrentPerson.BillingAddress) Then
            If CurrentPerson.BillingAddress.Name = "" Then
                ReturnValue.BillingDestination = CurrentPerson.Name & CurrentPerson.BillingAddress.GetText
            Else
                ReturnValue.BillingDestination = CurrentPerson.BillingAddress.GetText
            End If
        End If

        Return ReturnValue
    End Function

    Private Sub bShowPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bShowPerson.Click
        If Not IsNothing(CurrentPerson) Then
            UI.UIShowPerson(CurrentPerson.WorkUID, True)
        End If
    End Sub

    Private Sub bRemoveShippingInfos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemoveShippingInfos.Click
        ' Removing shipping infos drops the handling charge, so totals are recomputed.
        CurrentInvoice.ShippingInfos = Nothing
        ShowShippingInfos()
        ShowTotals()
        SetCodeFocus()
    End Sub

    Private Sub bRemovePerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemovePerson.Click
        ' Shipping infos are cleared with the person because GetInvoiceShippingInfosFromPerson
        ' built them from that person's addresses.
        CurrentPerson = Nothing
        CurrentInvoice.ShippingInfos = Nothing
        ShowPerson()
        ShowShippingInfos()
        SetCodeFocus()
    End Sub

    Private Sub bEditShippingInfos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEditShippingInfos.Click
        bAddShippingInfos_Click(sender, e)
    End Sub

    Private Sub bAddDeposit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAddDeposit.Click
        ' A new deposit starts at Amount 1 before the edit flow opens; an existing one is passed
        ' for editing. Cancel leaves a newly created deposit on the invoice.
        If IsNothing(CurrentInvoice.Deposit) Then
            Dim TempDeposit As New DepositClass
            TempDeposit.Amount = 1

            CurrentInvoice.Deposit = TempDeposit
        End If


        Dim TempCollection As New Collection

        TempCollection.Add(Me, "ControlToInvoke")
        TempCollection.Add(ObjDelegate_DepositEditOKDelegate, "DelegateToCallForOK")
        TempCollection.Add(ObjDelegate_DepositEditCancelDelegate, "DelegateToCallForCancel")
        TempCollection.Add(CurrentInvoice.Deposit, "Deposit")

        Dim Inputs As New Collection
        Inputs.Add("Invoice Deposit", "Object")
        Inputs.Add(TempCollection, "SubObject")

        Prg.UI.StartFlowEdit(Me, Inputs)
    End Sub

    Private Sub bEditDeposit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEditDeposit.Click
        bAddDeposit_Click(sender, e)
    End Sub

    Private Sub bRemoveDeposit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemoveDeposit.Click
        ' Clearing the deposit changes the amount due, so both the deposit display and the totals
        ' are refreshed.
        CurrentInvoice.Deposit = Nothing

        ShowDeposit()
        ShowTotals()

        SetCodeFocus()
    End Sub
End Class
