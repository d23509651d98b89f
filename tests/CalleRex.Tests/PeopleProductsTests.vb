Imports CalleRex
Imports DBClasses
Imports Xunit

''' <summary>
''' People, products, purchases, suppliers and the basket.
''' </summary>
Public Class PeopleProductsTests

    ''' <summary>
    ''' The test output folder plus "Resources", ending with a directory separator so that a file
    ''' name can be appended by plain concatenation, as with "Language.txt" below.
    ''' </summary>
    Private Shared ReadOnly ResourcePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources") & IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' Among the bar's condition controls with the given name, takes the one at position
    ''' TempCondition: 0 for the first condition row, 1 for the second. ElementAt throws when there
    ''' are not that many, and the result is converted to ComboBox on return.
    ''' </summary>
    Private Shared Function Combo(ByVal TempBar As StatementBuilderBP.conSB, ByVal TempName As String, ByVal TempCondition As Integer) As ComboBox
        Return TempBar.flowConditions.Controls.Cast(Of Control).Where(Function(c) c.Name = TempName).ElementAt(TempCondition)
    End Function

    ''' <summary>
    ''' Items are Objects, so i.Text is late bound. First throws when no item has that text, which
    ''' fails the test rather than leaving the old selection in place.
    ''' </summary>
    Private Shared Sub SelectText(ByVal TempCombo As ComboBox, ByVal TempText As String)
        TempCombo.SelectedItem = TempCombo.Items.Cast(Of Object).First(Function(i) i.Text = TempText)
    End Sub

    ''' <summary>
    ''' The people search bar as conPeopleSearch builds it: "eMail / eMail address contains shop",
    ''' then "and Name contains élise"; the statement it gives is the one RenleTra runs through
    ''' SearchClass (GetObjectsByCondition).
    ''' </summary>
    <Fact>
    Public Sub PeopleSearchBar_Statement_FindsThePersonBySubObjectAndName()
        ' The language is loaded before the search control is created, and the connector item
        ' below is matched by its translated text.
        Prg.Language = New LanguageClass
        Prg.Language.Load(ResourcePath & "Language.txt")
        Dim TempSearchControl As New conPeopleSearch
        Dim TempForm As New Form
        TempForm.Controls.Add(TempSearchControl)
        ' The form is shown before the bar is read, so the control has been created and loaded as
        ' it is in the application.
        TempForm.Show()
        ' The bar is taken as the first control of Panel3 and converted to conSB on assignment.
        Dim TempBar As StatementBuilderBP.conSB = TempSearchControl.Panel3.Controls(0)

        ' The field and the sub-field combos both belong to the first condition row, hence index 0
        ' for each.
        SelectText(Combo(TempBar, "comboField", 0), "eMail")
        SelectText(Combo(TempBar, "comboSubField", 0), "eMail address")
        ' The first tValue box is the value of the first condition row.
        TempBar.flowConditions.Controls.Cast(Of Control).First(Function(c) c.Name = "tValue").Text = "shop"
        ' Choosing the translated "and" in the connector combo gives the bar a second condition
        ' row, whose value box is the second tValue below.
        SelectText(Combo(TempBar, "comboAdd", 0), Prg.Language.Translate("and"))
        TempBar.flowConditions.Controls.Cast(Of Control).Where(Function(c) c.Name = "tValue").ElementAt(1).Text = "élise"
        ' The statement is read while the form is still open; closing it comes after.
        Dim TempStatement As String = TempBar.GetStatement()
        TempForm.Close()

        ' The expected text shows the sub-field path written as "Emails.Email" and the name
        ' condition written against NameForSearch. The typed "élise" comes out as "elise", without
        ' its accent.
        Assert.Equal("Emails.Email == shop [AND] NameForSearch == elise", TempStatement)
        ' Both people have the same accented first name and both addresses contain "elise". Only
        ' this one's address contains "shop", so the name condition alone would keep both and the
        ' e-mail condition keeps one.
        Dim TempElise As New PersonClass With {.Name = "Élise Roy"}
        TempElise.Emails.Add(New ContactEmailClass With {.Email = "elise@shop.example"})
        Dim TempEli As New PersonClass With {.Name = "Élise Gagné"}
        TempEli.Emails.Add(New ContactEmailClass With {.Email = "elise@home.example"})
        Dim TempSearch As New SearchClass
        ' Only Name is asked for, so each result row is a Collection read by the key "Name".
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.SearchFilters.Add(New SearchFilterWithStatementClass With {.Statement = TempStatement})
        ' The person who must not match comes first in the list, so the single row has to come
        ' from the statement's filtering and not from taking the first object.
        Dim TempRows As List(Of Collection) = TempSearch.ProcessSearch(New List(Of PersonClass)({TempEli, TempElise}))
        Assert.Single(TempRows)
        Assert.Equal("Élise Roy", TempRows(0)("Name"))
    End Sub

    ''' <summary>
    ''' The tabs of people, products and suppliers close with the button at a tab's left. A click
    ''' on the selected tab, after the last tab was closed while the first was selected, keeps the
    ''' first tab selected.
    ''' </summary>
    <Fact>
    Public Sub Tabs_LastTabClosed_ThenTheSelectedTabClicked_StaysSelected()
        ' Docked to fill the form, so the tab strip has a real size and GetTabRect returns usable
        ' coordinates once the form is shown.
        Dim TempTabs As New tabControlWithCloseButtons With {.Dock = DockStyle.Fill}
        Dim TempForm As New Form
        TempForm.Controls.Add(TempTabs)
        TempTabs.TabPages.Add(New TabPage("Anne Roy") With {.Tag = "1"})
        TempTabs.TabPages.Add(New TabPage("Écrou") With {.Tag = "2"})
        TempForm.Show()
        ' Calls the control's protected OnMouseDown and then OnMouseUp through reflection, with a
        ' single left-button click at the given point and a wheel delta of 0. No real mouse input
        ' is involved, so the click does not depend on window focus or position.
        Dim TempClick As Action(Of Point) = Sub(TempPoint)
                                                For Each TempEvent As String In {"OnMouseDown", "OnMouseUp"}
                                                    GetType(Control).GetMethod(TempEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(TempTabs, New Object() {New MouseEventArgs(MouseButtons.Left, 1, TempPoint.X, TempPoint.Y, 0)})
                                                Next
                                            End Sub
        Try
            ' A point 10 pixels right of and 5 pixels below the second tab's top-left corner,
            ' where the close button at the tab's left lies. Clicking it closes the last tab while
            ' the first stays selected.
            TempClick(TempTabs.GetTabRect(1).Location + New Size(10, 5))
            Assert.Equal(1, TempTabs.TabCount)
            ' A point 5 pixels inside the right edge of the remaining tab, away from its close
            ' button, so this is a click on the selected tab itself.
            TempClick(TempTabs.GetTabRect(0).Location + New Size(TempTabs.GetTabRect(0).Width - 5, 5))
            ' The click on the already selected tab must neither close it nor change the
            ' selection.
            Assert.Equal(0, TempTabs.SelectedIndex)
        Finally
            ' Runs even when an assertion fails, so no form stays open after the test.
            TempForm.Close()
        End Try
    End Sub

End Class

''' <summary>
''' People, products, purchases, suppliers and the basket from CalleRex's flow menu, as a user clicks them in edit mode, with RenleTra
''' answering through VelsaTor. Each test closes what it opened and leaves the section it found.
''' </summary>
<Collection(CalleRexSession.Name)>
Public Class PeopleProductsSessionTests
    Implements IDisposable

    ''' <summary>
    ''' Injected by xUnit for the collection. Every test in it drives the same running CalleRex,
    ''' which is why the constructor records the section and edit mode that Dispose puts back.
    ''' </summary>
    Private ReadOnly Session As CalleRexSession
    ''' <summary>
    ''' Name of the selected big flow button with its "Big" suffix removed, so that Click can add
    ''' "Big" or "Mini" again when the section is restored.
    ''' </summary>
    Private ReadOnly SectionBefore As String
    Private ReadOnly EditModeBefore As Boolean

    Public Sub New(ByVal TempSession As CalleRexSession)
        Session = TempSession
        ' First throws when no BackButton in flowBig is selected. The read runs on the UI thread
        ' through Session.Invoke, like every access to controls in this class.
        SectionBefore = Session.Invoke(Function() Session.FlowMenu.flowBig.Controls.OfType(Of BackButton).First(Function(b) b.Selected).Name.Replace("Big", ""))
        EditModeBefore = Session.Prg.EditMode
        ' The edit-mode button toggles, so it is clicked only when edit mode was off. Dispose
        ' clicks it again under the same condition to turn it back off.
        If Not EditModeBefore Then Session.Invoke(Sub() Session.FlowMenu.bEditMode.PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Edit mode is restored first, then the section found at construction is clicked.
        If Not EditModeBefore Then Session.Invoke(Sub() Session.FlowMenu.bEditMode.PerformClick())
        Click(Session.FlowMenu, SectionBefore)
    End Sub

    ''' <summary>
    ''' Depth first, each control followed by all its descendants, so the order is that of a
    ''' pre-order walk. It reads Controls, so callers run it on the UI thread.
    ''' </summary>
    Private Shared Function All(ByVal TempRoot As Control) As IEnumerable(Of Control)
        Return TempRoot.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal TempRoot As Control) As T
        ' Visible is false for a control whose parent is hidden. Controls on unselected tab pages
        ' or hidden sections are therefore skipped, and Nothing comes back when no visible control
        ' of type T exists.
        Return All(TempRoot).OfType(Of T).FirstOrDefault(Function(c) c.Visible)
    End Function

    Private Function Menu(ByVal TempSection As String) As conFlowMenu
        ' Finds the visible flow menu inside what Session.FlowMenu returns for that section.
        Return Session.Invoke(Function() Find(Of conFlowMenu)(Session.FlowMenu(TempSection)))
    End Function

    ''' <summary>
    ''' A flow button as a user clicks it (the big one or the small one, whichever the style shows);
    ''' with an answer, the message box it opens is answered. A button takes clicks once it shows.
    ''' </summary>
    Private Sub Click(ByVal TempMenu As conFlowMenu, ByVal TempName As String, Optional ByVal TempAnswer As String = Nothing)
        ' The Func picks the big or the mini button each time it is called. A style change while
        ' Click waits is therefore seen, and the name gets the matching suffix.
        Click(Function() If(TempMenu.flowBig.Visible, TempMenu.flowBig.Controls(TempName & "Big"), TempMenu.flowMini.Controls(TempName & "Mini")), TempAnswer)
    End Sub

    Private Sub Click(ByVal TempButton As Func(Of Button), Optional ByVal TempAnswer As String = Nothing)
        ' CanSelect needs the button visible and enabled, so the wait covers buttons that only
        ' appear or enable after a load. The Func is evaluated again at every poll.
        Session.WaitUntil(Function() Session.Invoke(Function() TempButton().CanSelect), "a button to click")
        If TempAnswer Is Nothing Then
            ' Without an answer the click runs to its end on the UI thread before Invoke returns.
            Session.Invoke(Sub() TempButton().PerformClick())
        Else
            ' With an answer, the click is posted with BeginInvoke and not waited for. The message
            ' box it opens would otherwise block Session.Invoke until closed; AnswerMessageBox
            ' then answers it from the test thread.
            Session.Main.BeginInvoke(New Action(Sub() TempButton().PerformClick()))
            Session.AnswerMessageBox(TempAnswer)
        End If
    End Sub

    ''' <summary>
    ''' The section's Add, answered Yes: the page of the new object, in the tab it opens, once
    ''' loaded (the person's and product's pages end their Load with their flow menu; their Load
    ''' asks the database, and CalleRex runs other messages while it waits).
    ''' </summary>
    Private Function Add(Of T As Control)(ByVal TempSection As String) As T
        ' The section is opened first so that its tab pages exist before their tags are read.
        Click(Session.FlowMenu, TempSection)
        ' A Func, so that each poll walks the section's current tab pages and not a list taken
        ' once.
        Dim TempTabs As Func(Of IEnumerable(Of TabPage)) = Function() All(Session.FlowMenu(TempSection)).OfType(Of TabPage)
        ' Tags of the pages present before Add; the new page is then the one whose Tag is not in
        ' this list. Contains compares with Equals, so a new page reusing an existing tag would
        ' not be found.
        Dim TempBefore As List(Of Object) = Session.Invoke(Function() TempTabs().Select(Function(p) p.Tag).ToList())
        Click(Menu(TempSection), "Add", "Yes")
        Dim TempPage As T = Nothing
        Session.WaitUntil(Function()
                              ' The first control of type T on any page that was not there before
                              ' Add, or Nothing while none exists yet.
                              TempPage = Session.Invoke(Function() TempTabs().Where(Function(p) Not TempBefore.Contains(p.Tag)).SelectMany(Function(p) p.Controls.OfType(Of T)).FirstOrDefault())
                              ' A person or product page counts as loaded only once it is created
                              ' and its flow menu is found, since the flow menu is added at the
                              ' end of its Load. Supplier pages skip the flow-menu check through
                              ' the short-circuiting OrElse.
                              Return TempPage IsNot Nothing AndAlso Session.Invoke(Function() TempPage.Created AndAlso (TypeOf TempPage Is tabPageSupplier OrElse Find(Of conFlowMenu)(TempPage) IsNot Nothing))
                          End Function, "the new " & GetType(T).Name)
        Return TempPage
    End Function

    ''' <summary>
    ''' An edit button, past the demo screen that comes first: the editor it opens under TempRoot.
    ''' </summary>
    Private Function Edit(Of T As Control)(ByVal TempEditButton As Button, ByVal TempRoot As Control) As T
        ' The button is already known, so the Func only hands it back; Click still waits until it
        ' can be selected.
        Click(Function() TempEditButton)
        ' The demo screen comes first, and its Continue must be clicked before the editor shows.
        Click(Function() Session.Prg.DemoObject.bContinue)
        ' There is no wait here, so Nothing comes back if the editor is not visible under TempRoot
        ' by this point.
        Return Session.Invoke(Function() Find(Of T)(TempRoot))
    End Function

    ''' <summary>
    ''' The section's search bar as a user fills it, "Name contains TempName", then Search: the
    ''' rows of the results grid once one shows TempName.
    ''' </summary>
    Private Function SearchByName(ByVal TempSection As String, ByVal TempName As String) As List(Of String)
        Click(Menu(TempSection), "Search")
        ' The section's search page is read through the flow menu's indexer after Search has been
        ' clicked.
        Dim TempSearch As Control = Session.Invoke(Function() Menu(TempSection)("Search"))
        ' The whole condition is filled and Search clicked in one Invoke, so the UI thread sees
        ' the complete statement before the click.
        Session.Invoke(Sub()
                           Dim TempBar As StatementBuilderBP.conSB = Find(Of StatementBuilderBP.conSB)(TempSearch)
                           ' Controls by key returns the first control with that name, which is
                           ' the only condition row here.
                           Dim TempField As ComboBox = TempBar.flowConditions.Controls("comboField")
                           ' The field is matched by the translated "Name", so the helper works
                           ' with whichever language is loaded.
                           TempField.SelectedItem = TempField.Items.Cast(Of Object).First(Function(i) i.Text = Session.Prg.Language.Translate("Name"))
                           TempBar.flowConditions.Controls("tValue").Text = TempName
                           ' Find searches all descendants; index 0 throws when no
                           ' bSearchStatement exists.
                           CType(TempSearch.Controls.Find("bSearchStatement", True)(0), Button).PerformClick()
                       End Sub)
        Dim TempRows As List(Of String) = Nothing
        Session.WaitUntil(Function()
                              ' Each grid row is flattened to its cell values joined by "|", with
                              ' empty cells joining as empty text.
                              TempRows = Session.Invoke(Function() CType(TempSearch.Controls.Find("gridResults", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList())
                              ' Results arrive after Search, so the wait lasts until some row
                              ' contains the name. The list returned holds all rows at that
                              ' moment, and callers check how many there are.
                              Return TempRows.Any(Function(r) r.Contains(TempName))
                          End Function, TempName & " in the search results")
        Return TempRows
    End Function

    ''' <summary>
    ''' Remove in the page's flow menu, answered Yes: RenleTra's removed event closes the tab.
    ''' </summary>
    Private Sub Remove(ByVal TempPage As Control)
        ' Remove belongs to the page's own visible flow menu, and the "Yes" answer goes to the
        ' message box it opens.
        Click(Function() Find(Of conFlowMenu)(TempPage).bRemove, "Yes")
        ' The tab counts as closed once the page is disposed, or is detached from its tab page, or
        ' its tab page is detached from the tab control.
        Session.WaitUntil(Function() Session.Invoke(Function() TempPage.IsDisposed OrElse TempPage.Parent Is Nothing OrElse TempPage.Parent.Parent Is Nothing), "the tab to close")
    End Sub

    <Fact>
    Public Sub Person_Added_Modified_FoundByStatement_SavedByRenleTra_Removed()
        Dim TempPerson As tabPagePerson = Add(Of tabPagePerson)("People")
        Dim TempInfos As conPersonGeneralInfos = Session.Invoke(Function() Find(Of conPersonGeneralInfos)(TempPerson))
        Dim TempEditor As conPersonEditor = Edit(Of conPersonEditor)(TempInfos.bPersonEdit, TempPerson)
        Session.Invoke(Sub()
                           TempEditor.tName.Text = "Zoé Tremblay"
                           TempEditor.bOK.PerformClick()
                       End Sub)
        ' The page's info panel shows the new name only after the change has come back to it, so
        ' the wait covers the round trip.
        Session.WaitUntil(Function() Session.Invoke(Function() TempInfos.tName.Text) = "Zoé Tremblay", "the person modified")

        ' Single requires exactly one row with that name in the results.
        Assert.Single(SearchByName("People", "Zoé Tremblay"))
        ' Read straight from the database, so Single fails unless the person was saved exactly
        ' once. The UID is kept to check the removal below.
        Dim TempSaved As PersonClass = Session.OpenDatabase().Persons.Single(Function(p) p.Name = "Zoé Tremblay")

        ' Goes back to the person's own page, whose flow menu holds Remove; Find skips controls
        ' that are hidden.
        Click(Menu("People"), "Person")
        Remove(TempPerson)
        Assert.DoesNotContain(Session.OpenDatabase().Persons, Function(p) p.UID = TempSaved.UID)
    End Sub

    <Fact>
    Public Sub Product_Added_Modified_FoundByStatement_SavedByRenleTra_Removed()
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        Dim TempInfos As conProductGeneralInfos = Session.Invoke(Function() Find(Of conProductGeneralInfos)(TempProduct))
        Dim TempEditor As conProductEditor = Edit(Of conProductEditor)(TempInfos.bProductEdit, TempProduct)
        Session.Invoke(Sub()
                           TempEditor.tName.Text = "Écrou à oreilles"
                           TempEditor.bOK.PerformClick()
                       End Sub)
        Session.WaitUntil(Function() Session.Invoke(Function() TempInfos.tName.Text) = "Écrou à oreilles", "the product modified")

        Assert.Single(SearchByName("Products", "Écrou à oreilles"))
        ' Products are matched on Name(0), the first entry of their names.
        Dim TempSaved As ProductClass = Session.OpenDatabase().Products.Single(Function(p) p.Name(0) = "Écrou à oreilles")

        Click(Menu("Products"), "Product")
        Remove(TempProduct)
        Assert.DoesNotContain(Session.OpenDatabase().Products, Function(p) p.UID = TempSaved.UID)
    End Sub

    ''' <summary>
    ''' A property value edited from the product's Properties grid: once RenleTra's modified event
    ''' has refilled the row (UpdatedGrid), the grid paints the new value in the row's Value cell.
    ''' </summary>
    <Fact>
    Public Sub Product_PropertyValueEdited_IsPaintedInItsGridRow()
        ' A property definition is added before the product, so the definitions combo has at least
        ' one item to choose.
        Session.Invoke(Sub() Session.Prg.DB.AddObject(Session.Prg.DB.Business.WorkUID, "PropertyDefinition", "PropertyDefinitions", Session.Prg.DB.RequestNewWorkUIDs(1)))
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        Click(Session.Invoke(Function() Find(Of conFlowMenu)(TempProduct)), "Properties")
        Dim TempProperties As conProductProperties = Session.Invoke(Function() Find(Of conProductProperties)(TempProduct))
        ' The definitions fill in after Properties opens, so the test waits for at least one.
        Session.WaitUntil(Function() Session.Invoke(Function() TempProperties.comboPropertyDefinitions.Items.Count) > 0, "the property definitions")
        Session.Invoke(Sub()
                           TempProperties.comboPropertyDefinitions.SelectedIndex = 0
                           TempProperties.bAddProperty.PerformClick()
                       End Sub)
        Dim TempGrid As DBGrid = TempProperties.gridProperties
        ' The property added above must show up as the grid's only row.
        Session.WaitUntil(Function() Session.Invoke(Function() TempGrid.RowCount) = 1, "the property's row")
        Dim TempRefilled As Boolean = False
        Dim TempPainted As New List(Of String)
        Session.Invoke(Sub()
                           ' Paints are recorded only after UpdatedGrid has fired, so the old
                           ' value painted before the refill is never counted.
                           AddHandler TempGrid.UpdatedGrid, Sub() TempRefilled = True
                           ' Only paints of row 0's Value cell whose clip rectangle actually
                           ' covers the cell are recorded.
                           AddHandler TempGrid.CellPainting, Sub(s, e) If TempRefilled AndAlso e.RowIndex = 0 AndAlso e.ColumnIndex = TempGrid.Columns("Value").Index AndAlso e.ClipBounds.IntersectsWith(e.CellBounds) Then TempPainted.Add(CStr(e.FormattedValue))
                           ' The first cell of row 0 holds the property's id, converted to Long
                           ' for the editor.
                           Session.Prg.UI.StartFlowEdit(TempProperties, CLng(TempGrid(0, 0).Value))
                       End Sub)
        ' As with Edit, the demo screen must be passed before the value editor shows.
        Click(Function() Session.Prg.DemoObject.bContinue)
        Session.Invoke(Sub()
                           Dim TempEditor As conPropertyValueEditor = Find(Of conPropertyValueEditor)(TempProduct)
                           TempEditor.tValue.Text = "Laiton"
                           TempEditor.bOK.PerformClick()
                           ' Refresh forces a repaint; the refill may come later, and the wait
                           ' below covers that.
                           TempGrid.Refresh()
                       End Sub)

        ' WaitUntil gets a limit of 20 here, for the refill and the repaint to both happen.
        Session.WaitUntil(Function() Session.Invoke(Function() TempPainted.Contains("Laiton")), "the new value painted in the grid row", 20)
        Click(Menu("Products"), "Product")
        Remove(TempProduct)
    End Sub

    <Fact>
    Public Sub Purchase_AddedForASupplier_IsInTheSuppliersPurchases()
        Dim TempSupplier As tabPageSupplier = Add(Of tabPageSupplier)("Suppliers")
        ' The supplier editor is looked up under the supplier page's parent tab page, not under
        ' the page itself.
        Dim TempEditor As conSupplierEditor = Edit(Of conSupplierEditor)(TempSupplier.bEditSupplier, TempSupplier.Parent)
        Session.Invoke(Sub()
                           TempEditor.tName.Text = "Quincaillerie Côté"
                           TempEditor.bOK.PerformClick()
                       End Sub)
        Session.WaitUntil(Function() Session.Invoke(Function() TempSupplier.tName.Text) = "Quincaillerie Côté", "the supplier modified")

        Click(Session.FlowMenu, "Purchases")
        ' No answer is passed, so Add in Purchases is expected to open no message box.
        Click(Menu("Purchases"), "Add")
        Dim TempPurchase As conPurchaseEditor = Session.Invoke(Function() Find(Of conPurchaseEditor)(Session.FlowMenu("Purchases")))
        ' The suppliers combo fills after the editor opens, and it must already hold the renamed
        ' supplier.
        Session.WaitUntil(Function() Session.Invoke(Function() TempPurchase.comboSuppliers.Items.Contains("Quincaillerie Côté")), "the suppliers")
        Session.Invoke(Sub()
                           ' Items are strings, so the supplier is selected by its name.
                           TempPurchase.comboSuppliers.SelectedItem = "Quincaillerie Côté"
                           TempPurchase.tInvoiceNumber.Text = "F-2041"
                           TempPurchase.tAmount.Text = "250.40"
                           TempPurchase.bOK.PerformClick()
                       End Sub)

        Click(Session.FlowMenu, "Suppliers")
        Click(Menu("Suppliers"), "Supplier")
        ' Shows the purchases of this supplier in the page's results grid; they arrive later,
        ' hence the wait.
        Session.Invoke(Sub() TempSupplier.bShowInvoices.PerformClick())
        Session.WaitUntil(Function() Session.Invoke(Function() TempSupplier.gridResults.RowCount) > 0, "the supplier's purchases")
        Dim TempRow As String = Session.Invoke(Function() String.Join("|", TempSupplier.gridResults.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
        Assert.Equal(1, Session.Invoke(Function() TempSupplier.gridResults.RowCount))
        ' The "|" on both sides make these two values whole cells, the invoice number directly
        ' followed by the amount.
        Assert.Contains("|F-2041|250.40|", TempRow)
        Assert.Contains("|Quincaillerie Côté|", TempRow)
        ' The supplier's tab is closed through its tab control; the supplier itself is not
        ' removed.
        Session.Invoke(Sub() CType(TempSupplier.Parent.Parent, tabControlWithCloseButtons).CloseTab(TempSupplier.Parent))
    End Sub

    <Fact>
    Public Sub Basket_ShowsAMemorizedProduct_AndRemovesItOnceSelected()
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        ' The product's flow menu on its own page holds Memorize.
        Click(Session.Invoke(Function() Find(Of conFlowMenu)(TempProduct)), "Memorize")
        ' The basket, shown for the first time, asks RenleTra for all its items: the event telling
        ' of this one comes first, as it does for a user, or fMain adds the item a second time.
        Session.WaitUntil(Function() Session.Invoke(Function() Session.Prg.DB.Basket.Contains(TempProduct.CurrentProduct.WorkUID.ToString)), "RenleTra's event telling of the product in the basket")

        Click(Session.FlowMenu, "Basket")
        ' Session.FlowMenu("Basket") is taken as the basket control itself.
        Dim TempBasket As conBasket = Session.FlowMenu("Basket")
        Dim TempItem As DataButton = Nothing
        Session.WaitUntil(Function()
                              ' Basket buttons carry the product's WorkUID in their Data, which
                              ' picks out this product's item.
                              TempItem = Session.Invoke(Function() TempBasket.flowBasketItems.Controls.OfType(Of DataButton).FirstOrDefault(Function(b) CLng(b.Data("WorkUID")) = TempProduct.CurrentProduct.WorkUID))
                              Return TempItem IsNot Nothing
                          End Function, "the product in the basket")
        ' Clicking the item selects it, which the assertion checks before Remove from basket is
        ' used.
        Click(Function() TempItem)
        Assert.True(TempItem.Selected)
        ' The action button is found by its translated text, and the message box it opens is
        ' answered Yes.
        Click(Function() TempBasket.flowActions.Controls.OfType(Of Button).First(Function(b) b.Text = Session.Prg.Language.Translate("Remove from basket")), "Yes")
        Session.WaitUntil(Function() Session.Invoke(Function() Not TempBasket.flowBasketItems.Controls.Contains(TempItem)), "the product out of the basket")
        ' The basket holds WorkUIDs as text, hence the ToString in the check.
        Assert.False(Session.Prg.DB.Basket.Contains(TempProduct.CurrentProduct.WorkUID.ToString))

        Click(Session.FlowMenu, "Products")
        Click(Menu("Products"), "Product")
        Remove(TempProduct)
    End Sub

    ''' <summary>
    ''' A product's page is built anew each time its tab opens: its tab closed, opened again and
    ''' closed again, it closes each time.
    ''' </summary>
    <Fact>
    Public Sub Product_TabClosedAndOpenedAgain_ClosesAgain()
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        ' Kept as a number because TempProduct is replaced by each reopened page.
        Dim TempWorkUID As Long = TempProduct.CurrentProduct.WorkUID
        ' The tab control is taken once; every reopened page is looked for in it.
        Dim TempTabs As tabControlWithCloseButtons = Session.Invoke(Function() CType(TempProduct.Parent.Parent, tabControlWithCloseButtons))
        For Each TempTime As Integer In {1, 2}
            ' Each round takes the tab page of the current product page, which is a different one
            ' after a reopen.
            Dim TempPage As TabPage = Session.Invoke(Function() CType(TempProduct.Parent, TabPage))
            Session.Invoke(Sub() TempTabs.CloseTab(TempPage))
            Assert.False(Session.Invoke(Function() TempTabs.TabPages.Contains(TempPage)))
            ' UIShowProduct opens the product's tab again from its WorkUID.
            Session.Invoke(Sub() Session.Prg.UI.UIShowProduct(TempWorkUID, True))
            Session.WaitUntil(Function()
                                  ' The reopened page is found by its tab's Tag matching the
                                  ' WorkUID as text.
                                  TempProduct = Session.Invoke(Function() TempTabs.TabPages.Cast(Of TabPage).Where(Function(p) CStr(p.Tag) = TempWorkUID.ToString).SelectMany(Function(p) p.Controls.OfType(Of tabPageProduct)).FirstOrDefault())
                                  ' The same readiness check as in Add: created, and with its flow
                                  ' menu in place.
                                  Return TempProduct IsNot Nothing AndAlso Session.Invoke(Function() TempProduct.Created AndAlso Find(Of conFlowMenu)(TempProduct) IsNot Nothing)
                              End Function, "the product's tab opened again")
        Next
        Click(Menu("Products"), "Product")
        Remove(TempProduct)
    End Sub

    ''' <summary>
    ''' A new product's release date is not set (the Date default, which the editor's date picker
    ''' can't show): edited without touching the date, the product keeps it.
    ''' </summary>
    <Fact>
    Public Sub Product_EditedWithoutItsReleaseDate_KeepsIt()
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        ' Read from the new product before editing, so it holds whatever default the new product
        ' got.
        Dim TempReleaseDate As Date = TempProduct.CurrentProduct.ReleaseDate
        Dim TempInfos As conProductGeneralInfos = Session.Invoke(Function() Find(Of conProductGeneralInfos)(TempProduct))
        Dim TempEditor As conProductEditor = Edit(Of conProductEditor)(TempInfos.bProductEdit, TempProduct)
        Session.Invoke(Sub()
                           TempEditor.tName.Text = "Boulon à ailettes"
                           TempEditor.bOK.PerformClick()
                       End Sub)
        Session.WaitUntil(Function() Session.Invoke(Function() TempInfos.tName.Text) = "Boulon à ailettes", "the product modified")

        ' The saved product must still carry the same release date after only its name was edited.
        Assert.Equal(TempReleaseDate, Session.OpenDatabase().Products.Single(Function(p) p.Name(0) = "Boulon à ailettes").ReleaseDate)
        Click(Menu("Products"), "Product")
        Remove(TempProduct)
    End Sub

    ''' <summary>
    ''' A picture added to a product while its Pictures page is open: its thumbnail, clicked, shows
    ''' the picture's file name as RenleTra saved it. Removed, its thumbnail goes.
    ''' </summary>
    <Fact>
    Public Sub Product_PictureAddedWhilePicturesShown_ShowsItsFileName()
        Dim TempProduct As tabPageProduct = Add(Of tabPageProduct)("Products")
        Click(Session.Invoke(Function() Find(Of conFlowMenu)(TempProduct)), "Pictures")
        Dim TempPictures As conProductPictures = Session.Invoke(Function() Find(Of conProductPictures)(TempProduct))
        Dim TempFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "callerex-picture.png")
        ' A blank 40 by 30 bitmap saved as PNG. Using disposes it before the file is read back.
        Using TempImage As New Bitmap(40, 30)
            TempImage.Save(TempFile, Imaging.ImageFormat.Png)
        End Using
        ' Only the loaded data is used afterwards, so the temporary file is deleted straight away.
        Dim TempData As String = (New ClientServerGeneralClass).LoadBinaryFile(TempFile)
        IO.File.Delete(TempFile)
        ' The file is added through the database while the Pictures page is open, which is the
        ' case this test covers.
        Session.Invoke(Sub() Session.Prg.DB.AddFileToObject(TempProduct.CurrentProduct.WorkUID, "Pictures", TempData, "png", "Face avant"))
        Dim TempThumbnail As conThumbnail = Nothing
        Session.WaitUntil(Function()
                              ' The thumbnail appears only once the page has reacted to the added
                              ' picture, so the test waits for it.
                              TempThumbnail = Session.Invoke(Function() TempPictures.flowPictures.Controls.OfType(Of conThumbnail).FirstOrDefault())
                              Return TempThumbnail IsNot Nothing
                          End Function, "the picture's thumbnail")
        Session.Invoke(Sub() TempThumbnail.bShowFile.PerformClick())

        ' The product must hold exactly one picture in the database, and its saved file name is
        ' the one the page must show.
        Dim TempSaved As String = Session.OpenDatabase().Products.Single(Function(p) p.UID = TempProduct.CurrentProduct.UID).Pictures.Single().FileName
        Assert.NotEqual("", TempSaved)
        Assert.Equal(TempSaved, Session.Invoke(Function() TempPictures.tFileName.Text))
        ' The thumbnail's Remove asks for confirmation, answered Yes, before the thumbnail goes.
        Click(Function() TempThumbnail.bRemove, "Yes")
        Session.WaitUntil(Function() Session.Invoke(Function() Not TempPictures.flowPictures.Controls.Contains(TempThumbnail)), "the thumbnail removed")
        Click(Menu("Products"), "Product")
        Remove(TempProduct)
    End Sub
End Class
