' Shows one store's details inside a management user control and keeps the edit controls in step
' with edit mode. Initialise runs its body once, guarded by the Initialized flag. It binds the
' stores grid to the business and opens the first listed store. ShowStore moves every detail grid,
' list and combo over to the chosen store's WorkUID, with monitors removed first and re-added
' after. ShowModifiedStore then matches the three default combos to the store's saved values.
' EditModeChanged shows or hides the add buttons and the grids' edit columns together.
Imports DBClasses

Partial Public Class conManagementStores
    Inherits System.Windows.Forms.UserControl

    Public Event ObjectEditClicked As ObjectEditClickedEventHandler

    Public Sub Initialise()
        If Initialized = True Then
            Exit Sub
        End If

        ' The flag is set before the work below, because ShowStore calls Initialise again; setting
        ' it later would recurse without end.
        Initialized = True

        Prg.Language.TranslateControls(Me)
        Prg.UI.AddSplitContainerHandler(Me)

        If IsNothing(CurrentStore) = True Then
            splitManagementStores6.Visible = False
        End If

        GridStores.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Stores")

        SetAccessUI(Prg.CurrentSalesRep.Access)

        ' Opens the first store in the grid so the detail panel is not left empty, reading its ID
        ' from cell (0, 0).
        If GridStores.RowCount > 0 Then
            Dim StoreID As Long = -1
            StoreID = GridStores(0, 0).Value
            Dim NewStore As StoreClass = Prg.DB.ProcessDataRequestGetStore(StoreID)
            ShowStore(NewStore)
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    ''' <summary>
    ''' Fires when the UI edit mode changes. Each add button and each grid's remove, copy and edit
    ''' columns follow the one flag, so editing controls appear only in edit mode. GridSalesReps has
    ''' no columns toggled here.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bAddStore.Visible = TempEnabled
        bAddPhone.Visible = TempEnabled
        bAddEmail.Visible = TempEnabled
        bAddWebSite.Visible = TempEnabled
        bAddressEdit.Visible = TempEnabled
        bBusinessHours.Visible = TempEnabled
        bAddLocation.Visible = TempEnabled
        bAddInvoiceTemplate.Visible = TempEnabled
        bEditPaymentMethods.Visible = TempEnabled
        bEditStoreSetInvoiceDefault.Visible = TempEnabled
        bEditStoreDefaultPaymentMethod.Visible = TempEnabled
        bEditStoreShippingServices.Visible = TempEnabled
        bEditStoreDefaultShippingService.Visible = TempEnabled

        GridStores.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
        GridLocations.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        GridPhones.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "ColAddCopy", "colEdit"})
        GridEmails.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "ColAddCopy", "colEdit"})
        GridWebSites.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "ColAddCopy", "colEdit"})
        gridInvoiceTemplates.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
    End Sub

    'Stores Begin
    Private Sub ShowStore(ByRef TempStore As DBClasses.StoreClass)
        ' Makes sure the control is set up even when ShowStore is reached before Initialise. Old
        ' monitors are removed so the previous store stops updating the panel.
        Initialise()
        RemoveStoreMonitors()

        If IsNothing(CurrentStore) = False Then
            GridStores.ChangeIconTo("colShow", GridStores.FindRow("WorkUID", CurrentStore.WorkUID, True), fHolder.picZoomShadow.Image)
        End If

        ' Marks the newly shown store's row with the disabled zoom icon.
        GridStores.ChangeIconTo("colShow", GridStores.FindRow("WorkUID", TempStore.WorkUID, True), fHolder.picZoomShadowDisabled.Image)

        CurrentStore = TempStore
        comboDefaultInvoiceTemplate.SetObjectToMonitor(TempStore.WorkUID, "InvoiceTemplates", "Name")
        If TempStore.DefaultInvoiceTemplate <> "" Then comboDefaultInvoiceTemplate.SelectedItem = TempStore.DefaultInvoiceTemplate
        listPaymentMethods.SetObjectToMonitor(CurrentStore.WorkUID, "PaymentMethods")
        listShippingServices.SetObjectToMonitor(CurrentStore.WorkUID, "ShippingServices")
        comboDefaultPaymentMethod.SetObjectToMonitor(CurrentStore.WorkUID, "PaymentMethods", "")
        comboDefaultShippingService.SetObjectToMonitor(CurrentStore.WorkUID, "ShippingServices", "")
        ShowAddress(TempStore.Address)
        ShowBusinessHours(TempStore.BusinessHours)
        GridPhones.SetObjectToMonitor(TempStore.WorkUID, "Phones")
        GridEmails.SetObjectToMonitor(TempStore.WorkUID, "Emails")
        GridWebSites.SetObjectToMonitor(TempStore.WorkUID, "WebSites")
        GridSalesReps.SetObjectToMonitor(TempStore.WorkUID, "SalesReps")
        GridLocations.SetObjectToMonitor(TempStore.WorkUID, "Locations")
        gridInvoiceTemplates.SetObjectToMonitor(TempStore.WorkUID, "InvoiceTemplates")
        ' Monitors are re-added only after all controls are bound to the new WorkUID.
        ' ShowModifiedStore runs last so its Contains checks see the combos' new items.
        AddStoreMonitors(TempStore)
        ShowModifiedStore()
        splitManagementStores6.Visible = True
    End Sub

    ''' <summary>
    ''' Handles each default the same way: it is selected only when it is non-empty and present in
    ''' that combo's items. Otherwise the selection is cleared with -1. For example, a
    ''' DefaultPaymentMethod of "Cash" that is missing from comboDefaultPaymentMethod leaves nothing
    ''' selected rather than a stale value.
    ''' </summary>
    Private Sub ShowModifiedStore()
        If CurrentStore.DefaultInvoiceTemplate <> "" Then
            If comboDefaultInvoiceTemplate.Items.Contains(CurrentStore.DefaultInvoiceTemplate) = True Then
                comboDefaultInvoiceTemplate.SelectedItem = CurrentStore.DefaultInvoiceTemplate
            Else
                comboDefaultInvoiceTemplate.SelectedIndex = -1
            End If
        Else
            comboDefaultInvoiceTemplate.SelectedIndex = -1
        End If

        If CurrentStore.DefaultPaymentMethod <> "" Then
            If comboDefaultPaymentMethod.Items.Contains(CurrentStore.DefaultPaymentMethod) = True Then
                comboDefaultPaymentMethod.SelectedItem = CurrentStore.DefaultPaymentMethod
            Else
                comboDefaultPaymentMethod.SelectedIndex = -1
            End If
        Else
            comboDefaultPaymentMethod.SelectedIndex = -1
        End If

        If CurrentStore.DefaultShippingService <> "" Then
            If comboDefaultShippingService.Items.Contains(CurrentStore.DefaultShippingService) = True Then
                comboDefaultShippingService.SelectedItem = CurrentStore.DefaultShippingService
            Else
                comboDefaultShippingService.SelectedIndex = -1
            End If
        Else
            comboDefaultShippingService.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Fills the address box from GetText. The default location label shows the first entry of that
    ''' location's Name, or is blank when no default shipping location is set.
    ''' </summary>
    Private Sub ShowAddress(ByRef TempAddress As AddressClass)
        tAddress.Text = TempAddress.GetText()
        If IsNothing(TempAddress.DefaultShippingLocation) = False Then
            lDefaultLocation.Text = TempAddress.DefaultShippingLocation.Name(0)
        Else
            lDefaultLocation.Text = ""
        End If
    End Sub
End Class
