' Event-handling half of a store management user control. It renders a store's weekly business
' hours and subscribes to change notifications for the current store, its address and its business
' hours. ModifiedObjectDelegate routes each notification by type name to a handler that swaps the
' new object into CurrentStore and redraws it. Add buttons request one fresh work UID and create a
' child object through Prg.DB. Edit buttons start an edit flow through UI.StartFlowEdit, and grid
' buttons dispatch on the clicked column name. Most handlers dereference CurrentStore, so a store
' must be shown, through ShowStore or a store notification, before those buttons are used.
Imports DBClasses

Partial Public Class conManagementStores
    Inherits System.Windows.Forms.UserControl

    Delegate Sub ObjectEditClickedEventHandler(ByVal TempObject As Object)
    ''' <summary>
    ''' ModifiedObjectDelegate below has exactly this signature, so it fits this delegate type,
    ''' which carries the changed object's type name, property, work UIDs and the new object.
    ''' </summary>
    Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)


    ''' <summary>
    ''' Fills a seven-row grid with one row per day. Column 0 holds the translated weekday name and
    ''' columns 1 and 2 hold the opening and closing hour. WeekdayName counts days from 1 to 7,
    ''' while the grid rows and the BusinessHours arrays count from 0, so w1 - 1 is the shared
    ''' index.
    ''' </summary>
    Private Sub ShowBusinessHours(ByRef TempBusinessHours As BusinessHoursClass)
        Dim w1 As Integer

        ' The row count must be set before any Item(col, row) write, because rows 0 to 6 have to
        ' exist first.
        gridBusinessHours.RowCount = 7
        For w1 = 1 To 7
            ' The labels are written even when TempBusinessHours is Nothing, so the day column is
            ' never blank.
            gridBusinessHours.Item(0, w1 - 1).Value = Prg.Language.Translate(WeekdayName(w1))
        Next

        If Not IsNothing(TempBusinessHours) Then
            For w1 = 1 To 7
                ' A day that is not enabled shows "-" in both hour columns, whatever hour values
                ' are stored for it.
                If TempBusinessHours.Enabled(w1 - 1) = True Then
                    ' For a numeric hour the format puts a literal colon before the last two digit
                    ' places. For example, 930 shows as 9:30, 1730 as 17:30 and 5 as 0:05.
                    gridBusinessHours.Item(1, w1 - 1).Value = Format(TempBusinessHours.OpeningHour(w1 - 1), "#0:00")
                    gridBusinessHours.Item(2, w1 - 1).Value = Format(TempBusinessHours.ClosingHour(w1 - 1), "#0:00")
                Else
                    gridBusinessHours.Item(1, w1 - 1).Value = "-"
                    gridBusinessHours.Item(2, w1 - 1).Value = "-"
                End If
            Next
        Else
            For w1 = 1 To 7
                gridBusinessHours.Item(1, w1 - 1).Value = "-"
                gridBusinessHours.Item(2, w1 - 1).Value = "-"
            Next
        End If

    End Sub

    ''' <summary>
    ''' Registers three change monitors under the same "CurrentStore" tag: one for the store, one
    ''' for its address and one for its business hours. Edits to any of them then reach
    ''' ModifiedObjectDelegate. TempStore.Address and TempStore.BusinessHours are dereferenced here,
    ''' so both must be set.
    ''' </summary>
    Private Sub AddStoreMonitors(ByRef TempStore As StoreClass)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempStore.WorkUID, "CurrentStore", True)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempStore.Address.WorkUID, "CurrentStore", True)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempStore.BusinessHours.WorkUID, "CurrentStore", True)

    End Sub

    ''' <summary>
    ''' Removes the monitors by the tag they were added with, so all three registrations from
    ''' AddStoreMonitors are dropped in one call.
    ''' </summary>
    Private Sub RemoveStoreMonitors()
        EventMonitorClass.RemoveMonitors(Me, "CurrentStore", False)
    End Sub


    ''' <summary>
    ''' Dispatches on the full type name string of the changed object; any other type name is
    ''' ignored. Only the address and business hours handlers receive the parent work UID, while the
    ''' store handler needs just the object.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, _
                                       ByVal TempPropertyName As String, _
                                       ByVal TempWorkUID As Long, _
                                       ByVal TempParentWorkUID As Integer, _
                                       ByRef TempObject As Object)

        Select Case TempObjectName
            Case "DBClasses.AddressClass"
                ProcessModifiedObjectAddress(TempWorkUID, TempParentWorkUID, TempObject)
            Case "DBClasses.BusinessHoursClass"
                ProcessModifiedObjectBusinessHours(TempWorkUID, TempParentWorkUID, TempObject)
            Case "DBClasses.StoreClass"
                ProcessModifiedObjectStore(TempWorkUID, TempObject)
        End Select

    End Sub

    ''' <summary>
    ''' Replaces the cached address on CurrentStore with the received object, then redraws the
    ''' address from that same object.
    ''' </summary>
    Private Sub ProcessModifiedObjectAddress(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempObject As Object)
        Dim bUpdateDisplay As Boolean

        bUpdateDisplay = False
        If Not IsNothing(bUpdateDisplay) Then
            CurrentStore.Address = TempObject
            bUpdateDisplay = True
            ShowAddress(TempObject)
        End If

    End Sub

    ''' <summary>
    ''' Replaces CurrentStore.BusinessHours with the received object and refills the hours grid from
    ''' it through ShowBusinessHours.
    ''' </summary>
    Private Sub ProcessModifiedObjectBusinessHours(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempObject As Object)
        Dim bUpdateDisplay As Boolean

        bUpdateDisplay = False
        If Not IsNothing(bUpdateDisplay) Then
            CurrentStore.BusinessHours = TempObject
            bUpdateDisplay = True
            ShowBusinessHours(TempObject)
        End If

    End Sub

    ''' <summary>
    ''' A change to the store itself replaces the whole cached CurrentStore. ShowModifiedStore then
    ''' redraws it from the new instance.
    ''' </summary>
    Private Sub ProcessModifiedObjectStore(ByVal TempWorkUID As Long, ByRef TempObject As Object)

        CurrentStore = TempObject
        ShowModifiedStore()

    End Sub

    ''' <summary>
    ''' Brings the controls in line with the program-wide edit mode as soon as the control loads.
    ''' </summary>
    Private Sub conManagementStores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        EditModeChanged(Prg.EditMode)

    End Sub

    ''' <summary>
    ''' Each of the three default combos refreshes the store display through ShowModifiedStore when
    ''' its selection changes.
    ''' </summary>
    Private Sub comboDefaultInvoiceTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDefaultInvoiceTemplate.SelectedIndexChanged
        ShowModifiedStore()
    End Sub

    Private Sub comboDefaultPaymentMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDefaultPaymentMethod.SelectedIndexChanged
        ShowModifiedStore()
    End Sub

    Private Sub comboDefaultShippingService_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDefaultShippingService.SelectedIndexChanged
        ShowModifiedStore()
    End Sub

    ''' <summary>
    ''' Requests one new work UID and adds a "Store" object to the business's "Stores" collection.
    ''' The trailing 0 appears where the grid copy handlers pass the source row's work UID.
    ''' </summary>
    Private Sub bAddStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddStore.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(Prg.DB.Business.WorkUID, "Store", "Stores", NewWorkUID, 0)

    End Sub

    ''' <summary>
    ''' The phone, email, website, product list, location and invoice template add handlers all
    ''' follow the same pattern. Each requests one work UID and then adds the named object type to
    ''' the matching collection of CurrentStore.
    ''' </summary>
    Private Sub bAddPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPhone.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "ContactPhone", "Phones", NewWorkUID, 0)

    End Sub

    Private Sub bAddEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddEmail.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "ContactEmail", "Emails", NewWorkUID, 0)

    End Sub

    Private Sub bAddWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddWebSite.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "ContactWebSite", "WebSites", NewWorkUID, 0)

    End Sub

    Private Sub bAddProductList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "ProductList", "ProductLists", NewWorkUID, 0)

    End Sub

    Private Sub bAddLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddLocation.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "Location", "Locations", NewWorkUID, 0)

    End Sub

    Private Sub bAddInvoiceTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddInvoiceTemplate.Click
        Dim NewWorkUID As Long

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then _
            Prg.DB.AddObject(CurrentStore.WorkUID, "InvoiceTemplate", "InvoiceTemplates", NewWorkUID, 0)

    End Sub

    ''' <summary>
    ''' Starts an edit flow on the store's address object. Changes made there come back through the
    ''' address monitor set in AddStoreMonitors.
    ''' </summary>
    Private Sub bAddressEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddressEdit.Click

        UI.StartFlowEdit(Me, CurrentStore.Address)

    End Sub

    ''' <summary>
    ''' Edits the business hours object, whose changes return through its own monitor and are
    ''' redrawn by ShowBusinessHours.
    ''' </summary>
    Private Sub bBusinessHoursEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBusinessHours.Click

        UI.StartFlowEdit(Me, CurrentStore.BusinessHours)

    End Sub

    ''' <summary>
    ''' Passes a Collection instead of a single object. The store goes under the key "Object" and
    ''' the name of its list under "SubObject", which tells the edit flow which list of the store to
    ''' edit.
    ''' </summary>
    Private Sub bEditPaymentMethods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditPaymentMethods.Click
        Dim TempCollection As New Collection

        TempCollection.Add(CurrentStore, "Object")
        TempCollection.Add("PaymentMethods", "SubObject")

        UI.StartFlowEdit(Me, TempCollection)

    End Sub

    Private Sub bEditStoreShippingServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditStoreShippingServices.Click
        Dim TempCollection As New Collection

        TempCollection.Add(CurrentStore, "Object")
        TempCollection.Add("ShippingServices", "SubObject")

        UI.StartFlowEdit(Me, TempCollection)

    End Sub

    ''' <summary>
    ''' The three default-setting buttons all pass the whole store, since the defaults are
    ''' properties of the store itself.
    ''' </summary>
    Private Sub bEditStoreDefaultPaymentMethod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditStoreDefaultPaymentMethod.Click
        UI.StartFlowEdit(Me, CurrentStore)
    End Sub

    Private Sub bEditStoreDefaultShippingService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles bEditStoreDefaultShippingService.Click
        UI.StartFlowEdit(Me, CurrentStore)
    End Sub

    Private Sub bEditStoreSetInvoiceDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditStoreSetInvoiceDefault.Click
        UI.StartFlowEdit(Me, CurrentStore)
    End Sub


    ''' <summary>
    ''' Handles a button click in a stores grid row, identified by the row's work UID. The basket is
    ''' checked by the work UID as a string, so a store already in it only produces a message.
    ''' "colShow" loads the store by work UID and displays it.
    ''' </summary>
    Private Sub GridStoresButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridStores.ButtonClicked
        Dim TempStore As StoreClass

        Select Case TempColName
            Case "colAddToBasket"
                If Not Prg.DB.Basket.Contains(TempWorkUID.ToString) Then
                    Prg.DB.AddItemToBasket(0, True, TempWorkUID)
                Else
                    MsgBox(Prg.Language.Translate("This item is already in the basket."))
                End If

            Case "colShow"
                TempStore = Prg.DB.ProcessDataRequestGetStore(TempWorkUID)
                ShowStore(TempStore)

            Case "colRemove"
                ' The row is locked before the confirmation prompt. If another user holds it,
                ' nothing is removed. If the user answers No, the lock taken here is released
                ' again.
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "Stores", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' "colShow" opens the sales rep itself. "colPerson" opens the person linked to that rep.
    ''' </summary>
    Private Sub GridSalesRepsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridSalesReps.ButtonClicked
        Dim TempPersonWorkUID As Integer
        Dim TempSalesRepIndex As Integer

        Select Case TempColName
            Case "colShow"
                UI.UIShowSalesRep(TempWorkUID)

            Case "colPerson"
                TempSalesRepIndex = 0
                ' Looks up the clicked rep in CurrentStore.SalesReps by its WorkUID property. The
                ' index found is then used to reach that rep's Person, so the rep must be in the
                ' current store's list.
                TempSalesRepIndex = General.FindObjectIndexInObjectList(CurrentStore.SalesReps, "WorkUID", TempWorkUID, True)
                TempPersonWorkUID = -1
                TempPersonWorkUID = CurrentStore.SalesReps(TempSalesRepIndex).Person.WorkUID
                UI.UIShowPerson(TempPersonWorkUID, True)
        End Select

    End Sub

    ''' <summary>
    ''' "colAddCopy" creates a new phone under the current store and passes the clicked row's work
    ''' UID as the last argument, where the plain add button passes 0. "colEdit" starts an edit flow
    ''' on the row's work UID alone.
    ''' </summary>
    Private Sub GridPhonesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridPhones.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
                If Not IsNothing(NewWorkUID) Then _
                    Prg.DB.AddObject(CurrentStore.WorkUID, "ContactPhone", "Phones", NewWorkUID, TempWorkUID)

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            ' Uses the same lock, confirm and unlock sequence as the stores grid, but removes the
            ' phone from the current store's "Phones" collection.
            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentStore.WorkUID, "Phones", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The same three actions as the phone grid, applied to the store's "Emails" collection with
    ''' the "ContactEmail" type.
    ''' </summary>
    Private Sub GridEmailsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridEmails.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
                If Not IsNothing(NewWorkUID) Then _
                    Prg.DB.AddObject(CurrentStore.WorkUID, "ContactEmail", "Emails", NewWorkUID, TempWorkUID)

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentStore.WorkUID, "Emails", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The same three actions as the phone grid, applied to the store's "WebSites" collection with
    ''' the "ContactWebSite" type.
    ''' </summary>
    Private Sub GridWebSitesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridWebSites.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
                If Not IsNothing(NewWorkUID) Then _
                    Prg.DB.AddObject(CurrentStore.WorkUID, "ContactWebSite", "WebSites", NewWorkUID, TempWorkUID)

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentStore.WorkUID, "WebSites", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The locations grid offers edit and remove only; there is no copy action.
    ''' </summary>
    Private Sub GridLocationsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridLocations.ButtonClicked

        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentStore.WorkUID, "Locations", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Handles the invoice templates grid. "colPrint" builds a sample printout, while "colEdit" and
    ''' "colRemove" follow the same pattern as the other grids.
    ''' </summary>
    Private Sub gridInvoiceTemplatesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridInvoiceTemplates.ButtonClicked
        Dim TempSimplePrint As SimplePrint
        Dim TempInvoiceTemplate As InvoiceTemplateClass
        Dim TempInvoice As InvoiceClass
        Dim TempString As String

        Select Case TempColName
            Case "colPrint"
                TempSimplePrint = New SimplePrint
                TempInvoiceTemplate = Prg.DB.ProcessDataRequestGetInvoiceTemplate(TempWorkUID)
                ' A template with an empty DefaultPrinter is not printed at all.
                If TempInvoiceTemplate.DefaultPrinter <> "" Then
                    TempSimplePrint.LoadSettings(TempInvoiceTemplate)

                    TempString = ""

                    ' The printout uses a demo invoice from GetDemoData, so a template can be
                    ' previewed without a real invoice.
                    TempInvoice = New InvoiceClass
                    TempInvoice.GetDemoData()

                    If Not IsNothing(TempInvoice.ShippingInfos) Then
                        ' Replaces CR LF pairs in both destination texts with "<br>", so
                        ' multi-line addresses keep their line breaks in the filled template text.
                        TempInvoice.ShippingInfos.BillingDestination = TempInvoice.ShippingInfos.BillingDestination.Replace(Chr(13) & Chr(10), "<br>")
                        TempInvoice.ShippingInfos.ShippingDestination = TempInvoice.ShippingInfos.ShippingDestination.Replace(Chr(13) & Chr(10), "<br>")
                    End If
                    ' Filling happens in a chain. The invoice fills the template first, and that
                    ' output is then passed through the business's FillData and the current
                    ' store's FillData. Each step works on the string produced by the step before
                    ' it.
                    TempString = TempInvoice.FillData(0, TempInvoiceTemplate)

                    TempString = Prg.DB.Business.FillData(TempString)
                    TempString = CurrentStore.FillData(TempString)

                    TempSimplePrint.GetPrintout(TempString, , True)
                End If


            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentStore.WorkUID, "InvoiceTemplates", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select

    End Sub

    Private Sub gridInvoiceTemplatesButtonClicked(ByVal TempColZeroValue As Object, _
                                                  ByVal TempColName As String)
    End Sub

    Private Sub GridProductListButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    Private Sub GridLocationsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    Private Sub GridSalesRepsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    Private Sub GridWebSitesButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    Private Sub GridEmailsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    Private Sub GridPhonesButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub


    Private Sub GridStoresButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

    ''' <summary>
    ''' Forwards the UI object's ShowStore event to this control, so a store selected elsewhere is
    ''' displayed here.
    ''' </summary>
    Private Sub UI_ShowStore(ByRef TempObject As Object) Handles UI.ShowStore
        ShowStore(TempObject)
    End Sub

End Class
