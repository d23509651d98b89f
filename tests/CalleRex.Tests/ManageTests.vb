Imports System.IO
Imports CalleRex
Imports DBClasses
Imports Xunit

''' <summary>
''' Manage. Each screen is opened from the flow menu and its editors are used as a user does
''' (demo panel, editor, OK); RenleTra saves, and its database file is read back.
''' </summary>
<Collection(CalleRexSession.Name)>
Public Class ManageTests

    ''' <summary>
    ''' The same CalleRexSession instance is handed to every test class in this xUnit collection.
    ''' Edit mode, the section shown and the database content therefore carry over from one test to
    ''' the next, which is why several tests here put things back before they end.
    ''' </summary>
    Private ReadOnly Session As CalleRexSession

    Public Sub New(ByVal TempSession As CalleRexSession)
        Session = TempSession
    End Sub

    ''' <summary>
    ''' The add and edit buttons show in edit mode only (the flow menu's edit-mode button).
    ''' </summary>
    Private Sub InEditMode(ByVal TempAction As Action)
        ' Edit mode is switched on through the UI thread. The Finally at the end switches it off
        ' even when TempAction throws or an assertion fails, so the next test on the shared
        ' session starts outside edit mode.
        Session.Invoke(Sub() Session.Prg.UI.SetEditMode(True))
        Try
            TempAction()
        Finally
            Session.Invoke(Sub() Session.Prg.UI.SetEditMode(False))
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first search: each child is tested before its own children, in Controls order, and the
    ''' first match is returned. TempParent itself is never tested, unlike the Find of POSTests.
    ''' When nothing matches, the result is Nothing.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal TempParent As Control) As T
        For Each TempChild As Control In TempParent.Controls
            If TypeOf TempChild Is T Then Return TempChild
            Dim TempFound As T = Find(Of T)(TempChild)
            If TempFound IsNot Nothing Then Return TempFound
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Manage, then one of its buttons (and a button of that screen's own menu, for Reports and Web Site).
    ''' </summary>
    Private Function Screen(Of T As Control)(ByVal ParamArray TempButtons() As String) As T
        ' The whole walk runs in one Invoke on the UI thread. Each name in TempButtons goes one
        ' menu deeper. For example, ("Reports", "Taxes") selects Manage, then Reports in the first
        ' conFlowMenu under Manage's control, then Taxes in the first conFlowMenu under Reports'
        ' control. With no names, Manage's own control is returned.
        Return Session.Invoke(Function()
                                  Session.FlowMenu.SelectButton("Manage")
                                  Dim TempControl As Control = Session.FlowMenu("Manage")
                                  For Each TempButton As String In TempButtons
                                      ' The search starts from the control reached so far, so only
                                      ' menus below it are considered.
                                      Dim TempMenu As conFlowMenu = Find(Of conFlowMenu)(TempControl)
                                      TempMenu.SelectButton(TempButton)
                                      ' Indexing the menu by the button's name gives the control
                                      ' shown for that button. The same pattern is used as
                                      ' Session.FlowMenu("Manage").
                                      TempControl = TempMenu(TempButton)
                                  Next
                                  ' CType throws InvalidCastException when the control reached is
                                  ' not of the type asked for.
                                  Return CType(TempControl, T)
                              End Function)
    End Function

    ''' <summary>
    ''' Starts an edit, passes the demo panel, changes the editor's fields and presses its OK.
    ''' </summary>
    Private Sub Edit(Of T As Control)(ByVal TempStart As Action, ByVal TempChange As Action(Of T))
        ' TempStart runs first, then the demo panel's bContinue is clicked, then the editor is
        ' filled. These are three Invoke calls made in that order.
        Session.Invoke(TempStart)
        Session.Invoke(Sub() Session.Prg.DemoObject.bContinue.PerformClick())
        Session.Invoke(Sub()
                           ' The editor is searched for from the main form, not from the screen
                           ' that started the edit. The first control of the asked type in control
                           ' order is used.
                           Dim TempEditor As Object = Find(Of T)(Session.Main)
                           TempChange(TempEditor)
                           ' bOK is fetched by name through reflection as an instance property,
                           ' public or not. This lets the helper work for whatever editor type it
                           ' is given.
                           CType(TempEditor.GetType.GetProperty("bOK", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(TempEditor), Button).PerformClick()
                       End Sub)
    End Sub

    ''' <summary>
    ''' The Business as RenleTra has saved it, once the condition holds (20 s at most).
    ''' </summary>
    Private Function Saved(ByVal TempCondition As Func(Of BusinessClass, Boolean)) As BusinessClass
        ' The database file is reopened every 500 ms. Once 20 s have passed, the last Business
        ' read is returned even if the condition is false, so the caller's assertion then fails on
        ' the saved values. A condition that holds on the third read returns after about 1 s.
        Dim TempLimit As Date = Now.AddSeconds(20)
        Do
            Dim TempBusiness As BusinessClass = Session.OpenDatabase()
            If TempCondition(TempBusiness) OrElse Now > TempLimit Then Return TempBusiness
            Threading.Thread.Sleep(500)
        Loop
    End Function

    Private Function NewWorkUID() As Long
        ' One new WorkUID is requested on the UI thread and converted with CLng. The Reports test
        ' uses it for a product created straight through DB.
        Return Session.Invoke(Function() CLng(Session.Prg.DB.RequestNewWorkUIDs(1)))
    End Function

    <Fact>
    Public Sub Tax_AddedAndEdited_IsSaved()
        InEditMode(Sub()
            Dim TempTaxes As conManagementTaxes = Screen(Of conManagementTaxes)("Taxes")
            ' The row count is taken before the add. The new row is then found at index TempCount
            ' (for example, 2 rows before means the new row has index 2), and its WorkUID is read
            ' from column 0 of that row.
            Dim TempCount As Integer = Session.Invoke(Function() TempTaxes.gridTaxes.RowCount)
            Session.Invoke(Sub() TempTaxes.bAddTax.PerformClick())
            Session.WaitUntil(Function() Session.Invoke(Function() TempTaxes.gridTaxes.RowCount) = TempCount + 1, "the new tax")
            Dim TempWorkUID As Long = Session.Invoke(Function() CLng(TempTaxes.gridTaxes(0, TempCount).Value))

            ' StartFlowEdit opens the editor for the tax whose WorkUID was just read.
            Edit(Of conTaxEditor)(Sub() Session.Prg.UI.StartFlowEdit(TempTaxes, TempWorkUID),
                                  Sub(e)
                                      ' The rate is typed as the text "2.75". The lookup below
                                      ' matches it as the decimal 2.75D.
                                      e.tPercentage.Text = "2.75"
                                      e.chAddPrevious.Checked = True
                                  End Sub)

            ' WorkUIDs are given anew when a database is opened: the tax is found by its rate.
            Dim TempTax As TaxClass = Saved(Function(b) b.Taxes.Any(Function(x) x.Percentage = 2.75D)).Taxes.Single(Function(x) x.Percentage = 2.75D)
            ' AddPreviousTaxesToTotal is the saved form of the chAddPrevious box checked in the
            ' editor.
            Assert.True(TempTax.AddPreviousTaxesToTotal)
                   End Sub)
    End Sub

    ''' <summary>
    ''' conManagementAddCoupons sends [DBCreateCoupons]: three coupons of 10 % on orders of 50, each
    ''' with a code of its own.
    ''' </summary>
    <Fact>
    Public Sub Coupons_ABatchIsCreated()
        InEditMode(Sub()
            Dim TempCoupons As conManagementCoupons = Screen(Of conManagementCoupons)("Coupons")
            ' The click, the search for the add-coupons control under the coupons screen, the
            ' fields and OK all run in one Invoke, so the form is filled right after it appears.
            Session.Invoke(Sub()
                               TempCoupons.bAddCoupons.PerformClick()
                               Dim TempAdd As conManagementAddCoupons = Find(Of conManagementAddCoupons)(TempCoupons)
                               TempAdd.tValue.Text = "10"
                               TempAdd.chIsPercentage.Checked = True
                               TempAdd.tMinOrder.Text = "50"
                               TempAdd.tQuantity.Text = "3"
                               TempAdd.bOK.PerformClick()
                           End Sub)

            ' The batch is picked out by its minimum order of 50. The wait ends only when exactly
            ' three coupons in the file have that minimum.
            Dim TempBatch As List(Of CouponClass) = Saved(Function(b) b.Coupons.Where(Function(c) c.MinimumOrder = 50D).Count() = 3).Coupons.Where(Function(c) c.MinimumOrder = 50D).ToList()
            Assert.Equal(3, TempBatch.Count)
            Assert.All(TempBatch, Sub(c)
                                      Assert.Equal(10D, c.Value)
                                      Assert.True(c.IsPercentage)
                                  End Sub)
            ' Three distinct codes among three coupons means no two coupons share a code.
            Assert.Equal(3, TempBatch.Select(Function(c) c.Code).Distinct().Count())
                   End Sub)
    End Sub

    ''' <summary>
    ''' The business's foundation date was never set (it lies before the date picker's 1900): OK
    ''' after editing the name alone leaves it unset. The name is put back.
    ''' </summary>
    <Fact>
    Public Sub Business_NameEdited_KeepsTheUnsetFoundationDate()
        ' The same action serves both for the rename and for putting the name back.
        Dim TempRename As Action(Of String) =
            Sub(TempName)
                Dim TempInfos As conManagementGeneralInfos = Screen(Of conManagementGeneralInfos)("Infos")
                Session.Invoke(Sub() TempInfos.bManagementGeneralInfosEdit.PerformClick())
                ' The demo panel's Continue click is queued with BeginInvoke and not awaited. The
                ' editor is then polled for, instead of being assumed present as in Edit.
                Session.Main.BeginInvoke(New Action(Sub() Session.Prg.DemoObject.bContinue.PerformClick()))
                Dim TempEditor As conBusinessEditor = Nothing
                Session.WaitUntil(Function()
                                      ' TempEditor is assigned inside the polled function, so once
                                      ' WaitUntil returns it holds the editor that was found.
                                      TempEditor = Session.Invoke(Function() Find(Of conBusinessEditor)(Session.Main))
                                      Return TempEditor IsNot Nothing
                                  End Function, "the business editor")
                Session.Invoke(Sub()
                                   TempEditor.tName.Text = TempName
                                   TempEditor.bOK.PerformClick()
                               End Sub)
                ' The in-memory Business must show the new name before the action returns, so the
                ' restoring rename starts from the updated state.
                Session.WaitUntil(Function() Session.Invoke(Function() Session.Prg.DB.Business.Name) = TempName, "the name " & TempName)
            End Sub
        InEditMode(Sub()
                       TempRename("Test Shop 2")
                       Try
                           Dim TempSaved As BusinessClass = Saved(Function(b) b.Name = "Test Shop 2")
                           Assert.Equal("Test Shop 2", TempSaved.Name)
                           ' Date.MinValue is the unset date the summary refers to. It must
                           ' survive an OK that touched only the name.
                           Assert.Equal(Date.MinValue, TempSaved.FoundationDate)
                       Finally
                           ' The original name is restored even when an assertion fails.
                           ' ConnectionTests expects "Test Shop" on the same session.
                           TempRename("Test Shop")
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub Store_DefaultPaymentMethod_IsSaved()
        InEditMode(Sub()
            Dim TempStores As conManagementStores = Screen(Of conManagementStores)("Stores")
            Edit(Of conStoreEditor)(Sub()
                                        ' The payment-methods tab is selected first.
                                        ' Button.PerformClick only raises Click when the button
                                        ' can be selected, and a button on a tab that is not shown
                                        ' cannot be.
                                        CType(TempStores.tabPaymentMethods.Parent, TabControl).SelectedTab = TempStores.tabPaymentMethods
                                        TempStores.bEditStoreDefaultPaymentMethod.PerformClick()
                                    End Sub,
                                    Sub(e) e.comboDefaultPaymentMethod.SelectedItem = "Visa")

            ' Only the first store is checked.
            Assert.Equal("Visa", Saved(Function(b) b.Stores(0).DefaultPaymentMethod = "Visa").Stores(0).DefaultPaymentMethod)
                   End Sub)
    End Sub

    ''' <summary>
    ''' The shipping grid (Shipping Rates) as the database holds it: six zones, two rows with their
    ''' costs. A duplicated row keeps the costs of the row it copies; the grid is then put back.
    ''' </summary>
    <Fact>
    Public Sub ShippingGrid_DuplicatedRow_KeepsItsZoneCosts()
        ' The grid's rows are kept as the encoded string so the finally block can write them back
        ' unchanged.
        Dim TempGrid As ShippingGridClass = Session.Prg.DB.Business.ShippingGrid
        Dim TempRows As String = TempGrid.GridRowsData
        Dim TempGeneral As New ClientServerGeneralClass
        ' A row is decoded into its fields. The first nine fields are skipped, and the rest are
        ' taken as that row's costs.
        Dim TempCosts As Func(Of String, List(Of String)) = Function(r) TempGeneral.DecodeMessage(r).Skip(9).ToList()
        InEditMode(Sub()
            Dim TempShipping As conManagementShipping = Screen(Of conManagementShipping)("Shipping")
            Edit(Of conShippingGridEditor)(Sub()
                                               TempShipping.TabControl1.SelectedTab = TempShipping.TabPage5
                                               TempShipping.bShippingGridEdit.PerformClick()
                                           End Sub,
                                           Sub(e)
                                               ' DataGridView.OnCellClick is protected, so it is
                                               ' called through reflection with the arguments of
                                               ' cell (colAddCopy6, row 0). This raises CellClick
                                               ' as a mouse click on the first row's copy cell
                                               ' would.
                                               Dim TempColumn As Integer = e.gridShippingGrid.FindColumnByName("colAddCopy6")
                                               e.gridShippingGrid.CurrentCell = e.gridShippingGrid(TempColumn, 0)
                                               GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(e.gridShippingGrid, New Object() {New DataGridViewCellEventArgs(TempColumn, 0)})
                                           End Sub)
                   End Sub)
        Try
            ' Two rows plus the copy gives three. The copy is expected last, at index 2, with the
            ' same costs as row 0.
            Dim TempSaved As List(Of String) = TempGeneral.DecodeMessage(Saved(Function(b) TempGeneral.DecodeMessage(b.ShippingGrid.GridRowsData).Count = 3).ShippingGrid.GridRowsData)
            Assert.Equal(3, TempSaved.Count)
            Assert.Equal(TempCosts(TempGeneral.DecodeMessage(TempRows)(0)), TempCosts(TempSaved(2)))
        Finally
            ' The kept rows are written back through DB, and the test waits until the file holds
            ' them. Saved returns after 20 s without asserting anything.
            Session.Invoke(Sub() Session.Prg.DB.ModifyObject(TempGrid, "GridRowsData", TempRows))
            Saved(Function(b) b.ShippingGrid.GridRowsData = TempRows)
        End Try
    End Sub

    <Fact>
    Public Sub SalesRep_AccessEdited_IsSaved()
        InEditMode(Sub()
                       Dim TempSalesReps As conManagementSalesReps = Screen(Of conManagementSalesReps)("SalesReps")
                       ' The current sales rep is shown first, so bSalesRepEdit edits that rep.
                       Session.Invoke(Sub() Session.Prg.UI.UIShowSalesRep(Session.Prg.CurrentSalesRep.WorkUID))
                       Edit(Of conSalesRepEditor)(Sub() TempSalesReps.bSalesRepEdit.PerformClick(), Sub(e) e.bAllAccess.PerformClick())

                       ' Single throws unless exactly one saved rep has the session's initials as
                       ' ID.
                       Assert.Contains("All", Saved(Function(b) b.SalesReps.Single(Function(r) r.ID = CalleRexSession.SalesRepInitials).Access.Contains("All")).SalesReps.Single(Function(r) r.ID = CalleRexSession.SalesRepInitials).Access)
                   End Sub)
    End Sub

    ''' <summary>
    ''' A product with 4 in stock, sold once in March 2019 (100 and 5 of TPS) and a purchase of the
    ''' same month (40 and 2 of TPS): the year's totals, the difference and the inventory.
    ''' </summary>
    <Fact>
    Public Sub Reports_TaxesDifferenceAndInventory_OfAYear()
        Dim TempProduct As Long = NewWorkUID()
        Dim TempID As String = Session.Invoke(Function()
                                                  ' The product is built straight through DB, and its
                                                  ' stock is set to 4.
                                                  Session.Prg.DB.AddObject(Session.Prg.DB.Business.WorkUID, "Product", "Products", TempProduct)
                                                  Dim TempObject As ProductClass = Session.Prg.DB.ProcessDataRequestGetProduct(TempProduct)
                                                  Session.Prg.DB.ModifyObject(TempObject, "InStock", "4")
                                                  ' Sale on 10 March 2019: one unit at 100 with 5 of
                                                  ' TPS.
                                                  Dim TempInvoice As New InvoiceClass With {.InvoiceDate = New Date(2019, 3, 10)}
                                                  TempInvoice.InvoiceItems.Add(New InvoiceProductItemClass With {.ProductID = TempObject.ID, .Quantity = 1, .BundleQty = 1, .Price = 100D})
                                                  TempInvoice.Taxes.Add(New InvoiceTaxItemClass With {.Description = "TPS", .Amount = 5D})
                                                  Session.Prg.DB.ConfirmInvoice(TempInvoice)
                                                  ' Purchase on 20 March 2019: 40 with 2 of TPS. It
                                                  ' gets its own WorkUID and is stored under
                                                  ' "Purchases".
                                                  Dim TempPurchase As New PurchaseClass With {.InvoiceDate = New Date(2019, 3, 20), .Amount = 40D, .WorkUID = Session.Prg.DB.RequestNewWorkUIDs(1)}
                                                  TempPurchase.Taxes.Add(New InvoiceTaxItemClass With {.Description = "TPS", .Amount = 2D})
                                                  Session.Prg.DB.ModifyObject(TempPurchase.WorkUID, TempPurchase, "Purchases")
                                                  Return TempObject.ID
                                              End Function)

        Dim TempReports As conManagementReportsTaxes = Screen(Of conManagementReportsTaxes)("Reports", "Taxes")
        ' Reads the before-taxes, TPS and total cells of grid row 2, which this test reads as
        ' March.
        Dim TempMarch As Func(Of DBGrid, Object()) = Function(g) {g(g.FindColumnByName("colTotalBeforeTaxes"), 2).Value, g(g.FindColumnByName("Tax:TPS"), 2).Value, g(g.FindColumnByName("colTotal"), 2).Value}
        ' For each report, the year is set to 2019 and the report's button is found by name among
        ' all descendants and clicked. The year report opens in tab 0 and the difference in tab 1,
        ' following the click order.
        For Each TempButton As String In {"bGetTaxesReport", "bGetTaxesDifferenceReport"}
            Session.Invoke(Sub()
                               TempReports.comboYears.SelectedItem = "2019"
                               TempReports.bSetYear.PerformClick()
                               CType(TempReports.Controls.Find(TempButton, True)(0), Button).PerformClick()
                           End Sub)
        Next
        Dim TempYear As tabReportsTaxesYear = Session.Invoke(Function() TempReports.tabControl.TabPages(0).Controls.OfType(Of tabReportsTaxesYear).Single())
        Dim TempDifference As tabReportsTaxesDifference = Session.Invoke(Function() TempReports.tabControl.TabPages(1).Controls.OfType(Of tabReportsTaxesDifference).Single())
        ' Both reports fill in asynchronously, so the test waits until each grid has rows.
        Session.WaitUntil(Function() Session.Invoke(Function() TempYear.gridPurchases.RowCount > 0 AndAlso TempDifference.gridSales.RowCount > 0), "the reports")
        ' Worked numbers: sales 100 + 5 = 105, purchases 40 + 2 = 42. The difference row gives 100
        ' − 40 = 60 before taxes, and 5 − 2 = 3 in both the TPS and total columns.
        Assert.Equal({100D, 5D, 105D}, Session.Invoke(Function() TempMarch(TempYear.gridSales)))
        Assert.Equal({40D, 2D, 42D}, Session.Invoke(Function() TempMarch(TempYear.gridPurchases)))
        Assert.Equal({60D, 3D, 3D}, Session.Invoke(Function() TempMarch(TempDifference.gridSales)))

        Dim TempInventory As conManagementReportsInventory = Screen(Of conManagementReportsInventory)("Reports", "Inventory")
        Session.Invoke(Sub() TempInventory.bGetInventory.PerformClick())
        Dim TempTab As tabReportsInventoryYear = Session.Invoke(Function() TempInventory.tabControl.TabPages(0).Controls.OfType(Of tabReportsInventoryYear).Single())
        Session.WaitUntil(Function() Session.Invoke(Function() TempTab.gridResults.RowCount > 0), "the inventory")
        ' The inventory row is found by the product's WorkUID as text.
        Dim TempRow As Integer = Session.Invoke(Function() TempTab.gridResults.FindRow("WorkUID", TempProduct.ToString))
        ' The 4 in stock minus the 1 sold gives "3".
        Assert.Equal("3", Session.Invoke(Function() CStr(TempTab.gridResults(TempTab.gridResults.FindColumnByName("colInStock"), TempRow).Value)))
    End Sub

    ''' <summary>
    ''' Update Web Site asks RenleTra to write the web files, and the screen follows its status.
    ''' </summary>
    <Fact>
    Public Sub WebSite_Update_WritesTheWebFiles()
        ' Folder is joined to the path without a separator, so it must end with one. Deleting the
        ' file first means that finding it later proves this update wrote it.
        Dim TempFile As String = Session.Servers.Folder & "db/web/Data/Settings.php"
        If File.Exists(TempFile) Then File.Delete(TempFile)
        Dim TempUpdater As conManagementWebSiteUpdater = Screen(Of conManagementWebSiteUpdater)("WebSite", "Updater")
        Session.Invoke(Sub() TempUpdater.bUpdateWebSite.PerformClick())

        Session.WaitUntil(Function() File.Exists(TempFile), "the web files")
        ' The timer being switched off marks the end of the update, after which the status text is
        ' compared.
        Session.WaitUntil(Function() Not Session.Invoke(Function() TempUpdater.timerUpdateWebSite.Enabled), "the update's end")
        Assert.Equal(Session.Prg.Language.Translate("Ready"), Session.Invoke(Function() TempUpdater.lUpdateWebSiteStatus.Text))
    End Sub

    ''' <summary>
    ''' Remove on one of the sales rep's stores, answered No: the rep and the store are both left
    ''' unlocked, so they can be locked (edited) again.
    ''' </summary>
    <Fact>
    Public Sub SalesRep_StoreRemoveAnsweredNo_LeavesBothUnlocked()
        Dim TempSalesReps As conManagementSalesReps = Screen(Of conManagementSalesReps)("SalesReps")
        Dim TempRep As Long = Session.Prg.CurrentSalesRep.WorkUID
        Session.Invoke(Sub() Session.Prg.UI.UIShowSalesRep(TempRep))
        ' The rep's stores load after UIShowSalesRep, so the test waits for the grid. The store's
        ' WorkUID is then read from column 0 of the first row.
        Session.WaitUntil(Function() Session.Invoke(Function() TempSalesReps.GridStores.RowCount > 0), "the rep's stores")
        Dim TempStore As Long = Session.Invoke(Function() CLng(TempSalesReps.GridStores(0, 0).Value))

        ' The Remove cell click is queued on the UI thread with BeginInvoke and not awaited. The
        ' test thread then answers the message box it raises with No.
        Session.Main.BeginInvoke(New Action(Sub()
                                                Dim TempGrid As DBGrid = TempSalesReps.GridStores
                                                Dim TempColumn As Integer = TempGrid.FindColumnByName("colRemove")
                                                TempGrid.CurrentCell = TempGrid(TempColumn, 0)
                                                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(TempGrid, {New DataGridViewCellEventArgs(TempColumn, 0)})
                                            End Sub))
        Session.AnswerMessageBox("No")

        ' The rep and then the store are each locked as soon as the lock is granted, then unlocked
        ' at once, so later tests find both unlocked.
        For Each TempWorkUID As Long In {TempRep, TempStore}
            ' The unlock goes out as a message of its own: the lock is asked again until it's granted.
            Session.WaitUntil(Function() Session.Invoke(Function() Session.Prg.DB.Lock(TempWorkUID)), "the lock of " & TempWorkUID, 10)
            Session.Invoke(Sub() Session.Prg.DB.UnLock(TempWorkUID))
        Next
    End Sub

End Class
