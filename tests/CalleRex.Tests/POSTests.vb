Imports System.IO
Imports System.Reflection
Imports CalleRex
Imports DBClasses
Imports Xunit

''' <summary>
''' The point of sale's invoice, the web orders, the invoices: driven on CalleRex's own
''' screens as a user does, RenleTra answering through VelsaTor.
''' </summary>
<Collection(CalleRexSession.Name)>
Public Class POSTests

    Private ReadOnly Session As CalleRexSession

    Public Sub New(ByVal TempSession As CalleRexSession)
        Session = TempSession
    End Sub

#Region "Helpers"
    Private Function POS() As conPOS
        Return Session.Invoke(Function() CType(Session.FlowMenu("POS"), conPOS))
    End Function

    ''' <summary>
    ''' The POS section's invoice, shown and emptied as a new invoice.
    ''' </summary>
    Private Function NewInvoice() As conPOSInvoice
        Return Session.Invoke(Function()
                                  Session.FlowMenu.SelectButton("POS")
                                  POS.MyFlowMenu.SelectButton("Invoice")
                                  Dim TempInvoice As conPOSInvoice = POS.MyFlowMenu("Invoice")
                                  TempInvoice.NewInvoice()
                                  Return TempInvoice
                              End Function)
    End Function

    ''' <summary>
    ''' A product added and edited as the product editors send it: its name and its price.
    ''' </summary>
    Private Function AddProduct(ByVal TempName As String, ByVal TempPrice As String) As ProductClass
        Return Session.Invoke(Function()
                                  Dim TempUID As Long = Session.Prg.DB.RequestNewWorkUIDs(1)
                                  Session.Prg.DB.AddObject(Session.Prg.DB.Business.WorkUID, "Product", "Products", TempUID)
                                  Dim TempProduct As ProductClass = Session.Prg.DB.ProcessDataRequestGetProduct(TempUID)
                                  Session.Prg.DB.ModifyObject(TempProduct, "Name", ModGeneral.General.EncodeMessage(New List(Of String) From {TempName}))
                                  Session.Prg.DB.ModifyObject(TempProduct.Price, "Price", TempPrice)
                                  Return TempProduct
                              End Function)
    End Function

    ''' <summary>
    ''' The product search's "add to invoice"; waits for its line.
    ''' </summary>
    Private Sub AddToInvoice(ByVal TempInvoice As conPOSInvoice, ByVal TempProduct As ProductClass)
        Session.Invoke(Sub() Session.Prg.UI.UIAddProductToInvoice(TempProduct.ID))
        Session.WaitUntil(Function() Lines(TempInvoice).Any(Function(l) l.ProductID = TempProduct.ID), "the line of " & TempProduct.ID)
    End Sub

    Private Function Lines(ByVal TempInvoice As conPOSInvoice) As List(Of InvoiceProductItemClass)
        Return Session.Invoke(Function() TempInvoice.flowInvoiceItems.Controls.Cast(Of InvoiceItemControl).Select(Function(c) c.GetInvoiceItem(0)).ToList())
    End Function

    ''' <summary>
    ''' Opens an editor of the POS (discounts, payments) past the demo screen, lets TempEdit fill it
    ''' and presses its OK.
    ''' </summary>
    Private Sub Edit(Of T As Control)(ByVal TempButton As Button, ByVal TempEdit As Action(Of T))
        Session.Invoke(Sub()
                           TempButton.PerformClick()
                           Session.Prg.DemoObject.bContinue.PerformClick()
                           Dim TempEditor As T = Find(Of T)(POS)
                           TempEdit(TempEditor)
                           CType(TempEditor.Controls.Find("bOK", True)(0), Button).PerformClick()
                       End Sub)
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal TempRoot As Control) As T
        If TypeOf TempRoot Is T Then Return TempRoot
        For Each TempChild As Control In TempRoot.Controls
            Dim TempFound As T = Find(Of T)(TempChild)
            If TempFound IsNot Nothing Then Return TempFound
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Confirms the invoice; RenleTra numbers it, and the print prompt is answered No, or OK with
    ''' TempPrint: the store's invoice template then goes through SimplePrint to the default printer
    ''' (stubs/printer), and a print error's message box fails the test. Returns the invoice as it
    ''' was confirmed.
    ''' </summary>
    Private Function Confirm(ByVal TempInvoice As conPOSInvoice, Optional ByVal TempPrint As Boolean = False) As InvoiceClass
        Dim TempField As FieldInfo = GetType(conPOSInvoice).GetField("CurrentInvoice", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim TempConfirmed As InvoiceClass = Session.Invoke(Function()
                                                               TempInvoice.bConfirmInvoice.PerformClick()
                                                               Return TempField.GetValue(TempInvoice)
                                                           End Function)
        Dim TempPrompt As conMsgBox = Nothing
        Session.WaitUntil(Function()
                              TempPrompt = Session.Invoke(Function() Session.Main.Controls.OfType(Of conMsgBox).FirstOrDefault())
                              Return TempPrompt IsNot Nothing
                          End Function, "the print prompt")
        Session.Invoke(Sub() If TempPrint Then TempPrompt.bOK.PerformClick() Else TempPrompt.bCancel.PerformClick())
        Return TempConfirmed
    End Function

    Private ReadOnly Property SoldItemsFile As String
        Get
            Return Session.Servers.Folder & "site/TempFiles/SoldItems.txt"
        End Get
    End Property

    ''' <summary>
    ''' The web site's SoldItems.txt written with TempLines, the web orders refreshed as a user does
    ''' once new orders came in, and the order shown: its page once the order is loaded.
    ''' </summary>
    Private Function ShowWebOrder(ByVal TempOrderNumber As String, ByVal TempLines As String()) As tabPageWebOrder
        Directory.CreateDirectory(Path.GetDirectoryName(SoldItemsFile))
        File.WriteAllText(SoldItemsFile, String.Join(vbLf, TempLines))
        Dim TempOrders As conPOSWebOrders = Session.Invoke(Function()
                                                               POS.MyFlowMenu.SelectButton("WebOrders")
                                                               Dim TempFound As conPOSWebOrders = POS.MyFlowMenu("WebOrders")
                                                               TempFound.bPriceRefresh.PerformClick()
                                                               Return TempFound
                                                           End Function)
        Session.WaitUntil(Function() Session.Invoke(Function() TempOrders.comboOrderNumbers.Items.Contains(TempOrderNumber)), "the order in the list")

        Session.Invoke(Sub() Session.Prg.UI.UIShowWebOrder(TempOrderNumber, True))
        Dim TempPage As tabPageWebOrder = Session.Invoke(Function() TempOrders.tabWebOrders.SelectedTab.Controls(0))
        Session.WaitUntil(Function() Session.Invoke(Function() TempPage.CurrentWebOrder IsNot Nothing), "the order")
        Return TempPage
    End Function
#End Region

    ''' <summary>
    ''' Two products, a customer, a discount and the payment the payments editor proposes: RenleTra
    ''' numbers the invoice, and its totals and taxes (InvoiceClass) are those the screen showed.
    ''' </summary>
    <Fact>
    Public Sub Invoice_TwoItemsDiscountAndPayment_IsConfirmedAndNumbered()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        AddToInvoice(TempInvoice, AddProduct("Widget", "10"))
        AddToInvoice(TempInvoice, AddProduct("Gadget", "5"))
        Dim TempCustomer As PersonClass = Session.Invoke(Function()
                                                             Dim TempUID As Long = Session.Prg.DB.RequestNewWorkUIDs(1)
                                                             Session.Prg.DB.AddObject(Session.Prg.DB.Business.WorkUID, "Person", "Persons", TempUID)
                                                             Session.Prg.UI.UIAddPersonToInvoice(TempUID)
                                                             Return Session.Prg.DB.ProcessDataRequestGetPerson(TempUID)
                                                         End Function)
        Edit(Of conPOSDiscountsEditor)(TempInvoice.bDiscounts, Sub(e) e.flowDiscounts.Controls.OfType(Of DiscountEditItemControl).First.tAmount.Text = "2")
        Edit(Of conPOSPaymentsEditor)(TempInvoice.bPayments, Sub(e)
                                                                 End Sub)
        Assert.Equal("$ 14.95", Session.Invoke(Function() TempInvoice.lTotal.Text))

        Dim TempConfirmed As InvoiceClass = Confirm(TempInvoice, True)

        Assert.Matches("^" & Format(Now, "yyyyMMdd") & "-\d+$", TempConfirmed.InvoiceNumber)
        Assert.Equal(TempCustomer.ID, TempConfirmed.CustomerID)
        Assert.Equal({"Widget", "Gadget"}, TempConfirmed.InvoiceItems.Select(Function(i) i.Description))
        Assert.Equal({0.65D, 1.3D}, TempConfirmed.Taxes.Select(Function(t) t.Amount))
        Assert.Equal(14.95D, TempConfirmed.Total)
        Assert.Equal(0D, TempConfirmed.Change)
        Assert.Empty(Lines(TempInvoice))
    End Sub

    ''' <summary>
    ''' "Item X" adds a line with no product whose price is typed; "Refund" makes the next line a
    ''' refund: its quantity, total and taxes count back.
    ''' </summary>
    <Fact>
    Public Sub GenericItemAndRefund_AreCountedInTheTotals()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        Session.Invoke(Sub()
                           TempInvoice.bAddGenericItem.PerformClick()
                           TempInvoice.flowInvoiceItems.Controls.OfType(Of InvoiceItemControl).First.tPrice.Text = "20"
                           TempInvoice.bRefund.PerformClick()
                       End Sub)
        Assert.Equal("-1", Session.Invoke(Function() TempInvoice.tQuantityToAdd.Text))
        AddToInvoice(TempInvoice, AddProduct("Returned", "4"))

        Dim TempLines As List(Of InvoiceProductItemClass) = Lines(TempInvoice)
        Assert.Equal({"", 1, 20D}, {TempLines(0).ProductID, TempLines(0).Quantity, TempLines(0).Price})
        Assert.Equal({-1, 4D}, {TempLines(1).Quantity, TempLines(1).Price})
        Assert.Equal("1", Session.Invoke(Function() TempInvoice.tQuantityToAdd.Text))
        ' 20 - 4 = 16, taxes 0.80 and 1.60.
        Assert.Equal("$ 18.40", Session.Invoke(Function() TempInvoice.lTotal.Text))
        NewInvoice()
    End Sub

    ''' <summary>
    ''' A discount of -2 on a line of 20 is taken as it is, not as the whole line: the taxes count
    ''' on 22.
    ''' </summary>
    <Fact>
    Public Sub Discount_SmallNegative_OnALine_IsTakenAsItIs()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        Session.Invoke(Sub()
                           TempInvoice.bAddGenericItem.PerformClick()
                           TempInvoice.flowInvoiceItems.Controls.OfType(Of InvoiceItemControl).First.tPrice.Text = "20"
                       End Sub)
        Edit(Of conPOSDiscountsEditor)(TempInvoice.bDiscounts, Sub(e) e.flowDiscounts.Controls.OfType(Of DiscountEditItemControl).First.tAmount.Text = "-2")

        ' 20 + 2 = 22, taxes 1.10 and 2.19.
        Assert.Equal("$ 25.29", Session.Invoke(Function() TempInvoice.lTotal.Text))
        NewInvoice()
    End Sub

    ''' <summary>
    ''' Invoices > Search finds this month's confirmed invoice; Show opens its tab.
    ''' </summary>
    <Fact>
    Public Sub InvoiceSearch_FindsTheConfirmedInvoice_AndShowsItsTab()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        Session.Invoke(Sub() TempInvoice.bAddGenericItem.PerformClick())
        Dim TempNumber As String = Confirm(TempInvoice).InvoiceNumber

        Dim TempSearch As conInvoicesSearch = Session.Invoke(Function()
                                                                 Session.FlowMenu.SelectButton("Invoices")
                                                                 Find(Of conFlowMenu)(Session.FlowMenu("Invoices")).SelectButton("Search")
                                                                 Dim TempFound As conInvoicesSearch = Find(Of conInvoicesSearch)(Session.FlowMenu("Invoices"))
                                                                 TempFound.bGetAll.PerformClick()
                                                                 Return TempFound
                                                             End Function)
        Session.WaitUntil(Function() Session.Invoke(Function() TempSearch.gridResults.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) TempNumber.Equals(c.Value)))), "the invoice in the results")

        Session.Invoke(Sub() Session.Prg.UI.UIShowInvoice(TempNumber))
        Dim TempPage As tabPageInvoice = Session.Invoke(Function() Find(Of conInvoicesTabs)(Session.FlowMenu("Invoices")).tabControl.SelectedTab.Controls(0))
        Assert.Equal(TempNumber, TempPage.CurrentInvoice.InvoiceNumber)
        Assert.Equal(1, Session.Invoke(Function() TempPage.gridItems.RowCount))
        Session.Invoke(Sub()
                           Dim TempTabs As conInvoicesTabs = Find(Of conInvoicesTabs)(Session.FlowMenu("Invoices"))
                           TempTabs.tabControl.CloseTab(TempTabs.tabControl.SelectedTab)
                           Find(Of conFlowMenu)(Session.FlowMenu("Invoices")).SelectButton("Search")
                           Session.FlowMenu.SelectButton("POS")
                       End Sub)
    End Sub

    ''' <summary>
    ''' An order that the web site's SoldItems.txt holds is listed, shown, added to the invoice, its
    ''' sold quantities booked, marked processed on the site and removed from it.
    ''' </summary>
    <Fact>
    Public Sub WebOrder_ListedShownAddedToInvoiceAndProcessed()
        Dim TempProduct As ProductClass = AddProduct("Web item", "7")
        Dim TempFile As String = SoldItemsFile
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        Dim TempPage As tabPageWebOrder = ShowWebOrder("9001", {"[OrderNo]", "9001", "[GMTDate]", "2026-12-01 15:30:00", "[ID]", TempProduct.ID, "[Quantities]", "2", "[BundleQuantities]", "1",
                                                               "[Prices]", "7", "[EndProduct]", "[EndOrder]", ""})
        Dim TempOrders As conPOSWebOrders = Session.Invoke(Function() POS.MyFlowMenu("WebOrders"))
        Session.Invoke(Sub() TempPage.bAddToInvoice.PerformClick())
        Assert.Equal({TempProduct.ID, "2", "7"}, Lines(TempInvoice).Select(Function(l) {l.ProductID, l.Quantity.ToString, l.Price.ToString}).Single)

        Session.Invoke(Sub() TempPage.bProcessQuantities.PerformClick())
        Session.WaitUntil(Function() TempPage.CurrentWebOrder.QuantitiesHaveBeenProcessed, "the quantities booked")
        Session.Invoke(Sub() TempPage.bMarkProcessed.PerformClick())
        Session.WaitUntil(Function() File.ReadAllText(TempFile).Contains("[Processed]"), "the order marked on the site")
        Session.Invoke(Sub() TempPage.bRemoveOrder.PerformClick())
        Session.WaitUntil(Function() Session.Invoke(Function() Not TempOrders.comboOrderNumbers.Items.Contains("9001")), "the order removed")
        Assert.DoesNotContain("9001", File.ReadAllText(TempFile))

        Session.Invoke(Sub() TempOrders.tabWebOrders.CloseTab(TempOrders.tabWebOrders.SelectedTab))
        NewInvoice()
    End Sub

    ''' <summary>
    ''' An order marked [Processed] on the site has had its sold quantities booked: its page does not
    ''' offer to book them again.
    ''' </summary>
    <Fact>
    Public Sub WebOrder_Processed_DoesNotOfferToProcessItsQuantities()
        Dim TempProduct As ProductClass = AddProduct("Booked web item", "3")
        Dim TempPage As tabPageWebOrder = ShowWebOrder("9002", {"[OrderNo]", "9002", "[Processed]", "[GMTDate]", "2026-12-02 10:00:00", "[ID]", TempProduct.ID, "[Quantities]", "1",
                                                               "[BundleQuantities]", "1", "[Prices]", "3", "[EndProduct]", "[EndOrder]", ""})

        Assert.True(TempPage.CurrentWebOrder.QuantitiesHaveBeenProcessed)
        Assert.False(Session.Invoke(Function() TempPage.bProcessQuantities.Visible))
        Session.Invoke(Sub() CType(POS.MyFlowMenu("WebOrders"), conPOSWebOrders).tabWebOrders.CloseTab(TempPage.Parent))
        NewInvoice()
    End Sub

    ''' <summary>
    ''' Payments opened again on an invoice that holds a payment show that payment, and OK keeps it.
    ''' </summary>
    <Fact>
    Public Sub Payments_EditedAgain_KeepTheInvoicesPayment()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        AddToInvoice(TempInvoice, AddProduct("Paid item", "20"))
        Edit(Of conPOSPaymentsEditor)(TempInvoice.bPayments, Sub(e)
                                                                 End Sub)
        Dim TempShown As String() = Nothing
        Edit(Of conPOSPaymentsEditor)(TempInvoice.bPayments, Sub(e) TempShown = e.flowPayments.Controls.OfType(Of PaymentEditItemControl).Select(Function(c) c.tAmount.Text).ToArray())

        Assert.Equal({"23.00"}, TempShown)
        Assert.Equal("23.00", Session.Invoke(Function() TempInvoice.lPaidAmount.Text))
        NewInvoice()
    End Sub

    ''' <summary>
    ''' Taxes of a thousand or more show with a group separator ("1,000.00"): the total counts them
    ''' in full, and the confirmed invoice keeps them.
    ''' </summary>
    <Fact>
    Public Sub Invoice_TaxesOfAThousandOrMore_AreCountedAndSaved()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        AddToInvoice(TempInvoice, AddProduct("Piano", "20000"))
        Assert.Equal("$ 22,995.00", Session.Invoke(Function() TempInvoice.lTotal.Text))
        Edit(Of conPOSPaymentsEditor)(TempInvoice.bPayments, Sub(e)
                                                                 End Sub)

        Dim TempConfirmed As InvoiceClass = Confirm(TempInvoice)
        Assert.Equal({1000D, 1995D}, TempConfirmed.Taxes.Select(Function(t) t.Amount))
        Assert.Equal(22995D, TempConfirmed.Total)
    End Sub

    ''' <summary>
    ''' Shipping infos entered with taxes off keep them off when a customer is then added: the
    ''' shipping is not taxed, on the screen nor in the confirmed invoice.
    ''' </summary>
    <Fact>
    Public Sub ShippingWithoutTaxes_StaysUntaxed_WhenACustomerIsAdded()
        Dim TempInvoice As conPOSInvoice = NewInvoice()
        Edit(Of conPOSShippingInfosEditor)(TempInvoice.bAddShippingInfos, Sub(e)
                                                                            e.tShippingHandling.Text = "10"
                                                                            e.chTaxable.Checked = False
                                                                        End Sub)
        Session.Invoke(Sub()
                           Dim TempUID As Long = Session.Prg.DB.RequestNewWorkUIDs(1)
                           Session.Prg.DB.AddObject(Session.Prg.DB.Business.WorkUID, "Person", "Persons", TempUID)
                           Session.Prg.UI.UIAddPersonToInvoice(TempUID)
                       End Sub)
        Session.Invoke(Sub() TempInvoice.bAddGenericItem.PerformClick())
        Assert.Equal("$ 10.00", Session.Invoke(Function() TempInvoice.lTotal.Text))
        Edit(Of conPOSPaymentsEditor)(TempInvoice.bPayments, Sub(e)
                                                                 End Sub)

        Dim TempConfirmed As InvoiceClass = Confirm(TempInvoice)
        Assert.False(TempConfirmed.ShippingInfos.ApplyTaxes)
        Assert.Equal(10D, TempConfirmed.Total)
    End Sub

End Class
