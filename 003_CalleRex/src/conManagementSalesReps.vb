' A user control for managing sales reps. It lists them in gridSalesReps and shows the chosen
' rep's ID, password, access list and linked stores. Buttons start a basket search through
' Prg.DB.Search, filtered to people or stores, and a delegate callback receives the results. The
' callback acts on the number of results: with none it shows a hint, with one it asks for
' confirmation and links directly, and with more it opens the basket picker. The picker's button
' carries ReturnForm and ReturnRoutine, so the chosen items come back to a BasketAdd handler.
' CurrentSalesRep is the shared state: ShowSalesRep sets it and re-registers a change monitor, so
' edits to that rep redisplay it.
Imports DBClasses
Public Class conManagementSalesReps

    Private Initialized As Boolean = False

    ''' <summary>
    ''' Guarded by Initialized, so translation, grid binding and access setup happen only on the
    ''' first call. ShowSalesRep calls it on every display, and later calls return at once.
    ''' </summary>
    Public Sub Initialise()
        If Initialized Then Exit Sub
        Initialized = True
        Prg.Language.TranslateControls(Me)
        ' CurrentSalesRep is still Nothing until ShowSalesRep runs, so the detail split stays
        ' hidden until a rep is chosen; ShowSalesRep makes it visible.
        If IsNothing(CurrentSalesRep) Then
            splitManagementSalesReps2.Visible = False
        End If
        ' gridSalesReps is bound to the "SalesReps" property of the business object, keyed by that
        ' object's WorkUID.
        gridSalesReps.SetObjectToMonitor(Prg.DB.Business.WorkUID, "SalesReps")
        SetAccessUI(Prg.CurrentSalesRep.Access)
    End Sub

    '------------------------------------------------------------------

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Event ObjectEditClicked(ByVal TempObject As Object)

    Dim CurrentSalesRep As SalesRepClass = Nothing

    ''' <summary>
    ''' Handles DB.UpdateAccess and is also called once from Initialise with the access list of
    ''' Prg.CurrentSalesRep.
    ''' </summary>
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    ''' <summary>
    ''' Shows or hides the three action buttons together. The Load handler applies the current
    ''' Prg.EditMode, so the first display matches the mode.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bSalesRepEdit.Visible = TempEnabled
        bAddSalesRep.Visible = TempEnabled
        bAddStoreToSalesRep.Visible = TempEnabled
    End Sub


    '----------------------------SearchResults
    Private ObjDelegate_GotSearchResultForAddSalesRepDelegate As New Delegate_GotSearchResultForAddSalesRepDelegate(AddressOf GotSearchResultForAddSalesRepDelegate)
    ''' <summary>
    ''' Signature of the callback handed to Prg.DB.Search for the add-sales-rep flow; the field
    ''' above wraps GotSearchResultForAddSalesRepDelegate in it.
    ''' </summary>
    Public Delegate Sub Delegate_GotSearchResultForAddSalesRepDelegate(ByRef TempData As Collection)

    ''' <summary>
    ''' Asks the DB for the basket items of Prg.CurrentSalesRep that are PersonClass objects,
    ''' fetching only the WorkUID, name and shipping-address fields. The result arrives later in
    ''' GotSearchResultForAddSalesRepDelegate.
    ''' </summary>
    Private Sub GetPeopleFromCartForAddSalesRep()

        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Street")
        TempSearch.PropertiesToGet.Add("ShippingAddress.City")
        TempSearch.PropertiesToGet.Add("ShippingAddress.State.Name")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Country.Name")
        ' Each search gets its own fresh WorkUID; if none comes back, no search is sent.
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempSearch.WorkUID) Then
            'Create a SearchFilterByObjectType
            TempSearch.SearchFilters.Add(New SearchFilterByObjectTypeClass With {.ObjectType = "DBClasses.PersonClass"})
            ' Me and the delegate are passed so the DB can call back into this control when the
            ' results are ready.
            Prg.DB.Search(Prg.CurrentSalesRep.WorkUID, "BasketItems.Item", TempSearch, Me, ObjDelegate_GotSearchResultForAddSalesRepDelegate)
        End If
    End Sub

    ''' <summary>
    ''' Three outcomes by row count. None shows a hint to add a person to the basket, exactly one
    ''' asks for confirmation and creates the rep directly, and two or more open the basket picker.
    ''' For example, three people in the basket open the picker with one "Add as Sales Rep." button.
    ''' </summary>
    Private Sub GotSearchResultForAddSalesRepDelegate(ByRef TempData As Object)
        If Not IsNothing(TempData("Data")) Then
            Dim TempCount As Integer = 0
            TempCount = TempData("Data").Count
            If TempCount = 0 Then
                MsgBox(Prg.Language.Translate("[Add Person To Basket First]"))
            ElseIf TempCount = 1 Then
                '----------------Add the item automatically
                If MsgBox(Prg.Language.Translate("Add this person as a new sales rep?") & vbCrLf & vbCrLf _
                          & TempData("Data")(0)("Name"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    '----------Request New WorkUID
                    Dim TempNewWorkUID As Long = 0
                    ' A fresh WorkUID is requested to identify the new SalesRep object.
                    TempNewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
                    If Not IsNothing(TempNewWorkUID) Then
                        ' Creates the SalesRep under the business object's "SalesReps", then links
                        ' the person and the new rep to each other with one AttachSingleObject
                        ' call per direction.
                        Prg.DB.AddObject(Prg.DB.Business.WorkUID, "SalesRep", "SalesReps", TempNewWorkUID, 0)
                        Prg.DB.AttachSingleObject(TempData("Data")(0)("WorkUID"), "Person", TempNewWorkUID)
                        Prg.DB.AttachSingleObject(TempNewWorkUID, "SalesRep", TempData("Data")(0)("WorkUID"))
                        MsgBox("OK")
                    End If
                End If
            Else '------------------Create button for adding the items to the current item
                '----------Add button fAddToSelection
                Dim TempButton As New DataButton
                ' The button is cloned from a template on fHolder so it keeps the template's look.
                ' ReturnForm and ReturnRoutine in its Data tell the basket which control and
                ' delegate to call with the selection.
                TempButton = General.GetClone(fHolder.bActionButton)
                TempButton.Image = fHolder.picActionAddSalesRep.Image
                TempButton.Text = Prg.Language.Translate("Add as Sales Rep.")
                TempButton.Visible = True
                TempButton.Data.Add(Me, "ReturnForm")
                TempButton.Data.Add(ObjDelegate_BasketAddSalesRep_ClickDelegate, "ReturnRoutine")

                Dim TempDataType As New List(Of String)
                TempDataType.Add("DBClasses.PersonClass")

                ' TempWorkUIDs is passed empty here; in the store flow it is filled from
                ' GridStores.
                Dim TempWorkUIDs As New List(Of Long)
                Dim TempRightWorkUID As Integer = 0

                Dim TempDataButtons As New List(Of DataButton)
                TempDataButtons.Add(TempButton)

                ' When the user confirms, the basket UI calls BasketAddSalesRep_Click through the
                ' ReturnRoutine delegate.
                UI.UIShowBasket(Me, TempDataButtons, TempDataType, TempWorkUIDs)
            End If
        Else
            ' Also reached when the result has no "Data" entry at all.
            MsgBox(Prg.Language.Translate("[Add Person To Basket First]"))
        End If
    End Sub

    '----------------------------BasketClicks
    Public Delegate Sub Delegate_BasketAddSalesRep_ClickDelegate(ByRef TempSelectedItems As Object)
    Private ObjDelegate_BasketAddSalesRep_ClickDelegate As New Delegate_BasketAddSalesRep_ClickDelegate(AddressOf BasketAddSalesRep_Click)

    ''' <summary>
    ''' Receives the basket's selection under "SelectedItems". Each selected DataButton carries a
    ''' person's WorkUID in its Data, and one rep is created per selection, each with its own
    ''' requested WorkUID. Selecting two people therefore makes two reps.
    ''' </summary>
    Private Sub BasketAddSalesRep_Click(ByRef TempData As Object)
        Dim TempDataButtons As List(Of DataButton) = TempData("SelectedItems")
        For Each TempDataButton As DataButton In TempDataButtons
            Dim TempNewWorkUID As Long = 0
            TempNewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
            If Not IsNothing(TempNewWorkUID) Then
                ' AddNewSalesRep is used here, rather than the AddObject and AttachSingleObject
                ' sequence of the single-result path.
                Prg.DB.AddNewSalesRep(TempNewWorkUID, TempDataButton.Data("WorkUID"))
            End If
        Next

    End Sub


    '----------------------------Search Store
    Private ObjDelegate_GotSearchResultForAddStoreToSalesRepDelegate As New Delegate_GotSearchResultForAddStoreToSalesRepDelegate(AddressOf GotSearchResultForAddStoreToSalesRepDelegate)
    Public Delegate Sub Delegate_GotSearchResultForAddStoreToSalesRepDelegate(ByRef TempData As Collection)

    ''' <summary>
    ''' Store counterpart of the person search. It uses the same basket source, filtered to
    ''' StoreClass, fetches the address fields and has its own callback.
    ''' </summary>
    Private Sub GetStoresFromCartForAddStoreToSalesRep()

        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("Address.Street")
        TempSearch.PropertiesToGet.Add("Address.City")
        TempSearch.PropertiesToGet.Add("Address.State.Name")
        TempSearch.PropertiesToGet.Add("Address.Country.Name")
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempSearch.WorkUID) Then
            'Create a SearchFilterByObjectType
            TempSearch.SearchFilters.Add(New SearchFilterByObjectTypeClass With {.ObjectType = "DBClasses.StoreClass"})
            Prg.DB.Search(Prg.CurrentSalesRep.WorkUID, "BasketItems.Item", TempSearch, Me, ObjDelegate_GotSearchResultForAddStoreToSalesRepDelegate)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same zero, one or many branching as the person flow. The target here is
    ''' CurrentSalesRep, whose WorkUID receives the link.
    ''' </summary>
    Private Sub GotSearchResultForAddStoreToSalesRepDelegate(ByRef TempData As Object)
        If Not IsNothing(TempData("Data")) Then
            Dim TempCount As Integer = 0
            TempCount = TempData("Data").Count
            If TempCount = 0 Then
                MsgBox(Prg.Language.Translate("[Add Store To Basket First]"))
            ElseIf TempCount = 1 Then
                '----------------Add the item automatically
                If MsgBox(Prg.Language.Translate("Add this store to this sales rep?") & vbCrLf & vbCrLf _
                          & TempData("Data")(0)("Address.Street") & vbCrLf _
                          & TempData("Data")(0)("Address.City") & vbCrLf _
                          & TempData("Data")(0)("Address.State.Name") & vbCrLf _
                          & TempData("Data")(0)("Address.Country.Name") & vbCrLf, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Store and rep are linked both ways: the rep goes into the store's
                    ' "SalesReps" and the store into the rep's "Stores". The "colRemove" button on
                    ' GridStores removes both links.
                    Prg.DB.AddObjectToObject(TempData("Data")(0)("WorkUID"), "SalesReps", CurrentSalesRep.WorkUID)
                    Prg.DB.AddObjectToObject(CurrentSalesRep.WorkUID, "Stores", TempData("Data")(0)("WorkUID"))
                    MsgBox("OK")
                End If
            Else '------------------Create button for adding the items to the current item
                '----------Add button fAddToSelection
                Dim TempButton As New DataButton
                TempButton = General.GetClone(fHolder.bActionButton)
                TempButton.Image = fHolder.picActionAddStore.Image
                TempButton.Text = Prg.Language.Translate("Add store to Sales Rep.")
                TempButton.Visible = True
                TempButton.Data.Add(Me, "ReturnForm")
                TempButton.Data.Add(ObjDelegate_BasketAddStoreToSalesRep_ClickDelegate, "ReturnRoutine")

                Dim TempDataType As New List(Of String)
                TempDataType.Add("DBClasses.StoreClass")

                Dim TempWorkUIDs As New List(Of Long)
                Dim TempRightWorkUID As Integer = 0

                ' Collects the WorkUIDs of stores already shown in GridStores and passes them to
                ' the basket. With two rows, TempWorkUIDs holds those two WorkUIDs. The column
                ' index is looked up by name for each row.
                For TempRightWorkUID = 0 To GridStores.RowCount - 1
                    TempWorkUIDs.Add(GridStores(GridStores.FindColumnByName("WorkUID"), TempRightWorkUID).Value)
                Next

                Dim TempDataButtons As New List(Of DataButton)
                TempDataButtons.Add(TempButton)
                UI.UIShowBasket(Me, TempDataButtons, TempDataType, TempWorkUIDs)
            End If
        Else
            MsgBox(Prg.Language.Translate("[Add Store To Basket First]"))
        End If
    End Sub


    '------------------BasketClicks
    Public Delegate Sub Delegate_BasketAddStoreToSalesRep_ClickDelegate(ByRef TempSelectedItems As Object)
    Private ObjDelegate_BasketAddStoreToSalesRep_ClickDelegate As New Delegate_BasketAddStoreToSalesRep_ClickDelegate(AddressOf BasketAddStoreToSalesRep_Click)

    ''' <summary>
    ''' Applies the same two-way store and rep link for every store the user picked in the basket.
    ''' </summary>
    Private Sub BasketAddStoreToSalesRep_Click(ByRef TempData As Object)
        Dim TempDataButtons As List(Of DataButton) = TempData("SelectedItems")
        For Each TempDataButton As DataButton In TempDataButtons
            Prg.DB.AddObjectToObject(TempDataButton.Data("WorkUID"), "SalesReps", CurrentSalesRep.WorkUID)
            Prg.DB.AddObjectToObject(CurrentSalesRep.WorkUID, "Stores", TempDataButton.Data("WorkUID"))
        Next

    End Sub

    ''' <summary>
    ''' Registers a monitor tagged "CurrentSalesRep", so a change to this rep reaches
    ''' ModifiedObjectDelegate. RemoveSalesRepMonitors drops every monitor with that tag.
    ''' ShowSalesRep calls it before adding the new monitor, so only the displayed rep is watched.
    ''' </summary>
    Private Sub AddSalesRepMonitors(ByRef TempSalesRep As SalesRepClass)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempSalesRep.WorkUID, "CurrentSalesRep", True)
    End Sub

    Private Sub RemoveSalesRepMonitors()
        EventMonitorClass.RemoveMonitors(Me, "CurrentSalesRep", False)
    End Sub

    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    'Note: TempWorkUID is the WorkUID of the object that was changed.
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' Dispatches by the changed object's type name; only SalesRepClass changes are acted on.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        Select Case TempObjectName
            Case "DBClasses.SalesRepClass"
                ProcessModifiedObjectSalesRep(TempWorkUID, TempParentWorkUID, TempObject)
        End Select

    End Sub

    ''' <summary>
    ''' Stores the modified rep and redisplays it, which also re-registers its monitor.
    ''' </summary>
    Private Sub ProcessModifiedObjectSalesRep(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempSalesRep As Object)
        CurrentSalesRep = TempSalesRep
        ShowSalesRep(TempSalesRep)
    End Sub

    ''' <summary>
    ''' Reached from UI.ShowSalesRep, the grid's "colShow" button and monitor callbacks. The old
    ''' monitor is removed and the old row's icon restored before CurrentSalesRep is replaced,
    ''' because the restore step reads the previous rep.
    ''' </summary>
    Private Sub ShowSalesRep(ByRef TempSalesRep As SalesRepClass) Handles UI.ShowSalesRep
        Initialise()

        RemoveSalesRepMonitors()

        Dim TempPerson As PersonClass = Nothing

        'Cleanup old
        If Not IsNothing(CurrentSalesRep) Then
            ' The previously shown row gets the normal zoom icon back, and the newly shown row
            ' gets the disabled one, marking which rep is open.
            gridSalesReps.ChangeIconTo("colShow", gridSalesReps.FindRow("WorkUID", CurrentSalesRep.WorkUID, True), fHolder.picZoomShadow.Image)
        End If
        gridSalesReps.ChangeIconTo("colShow", gridSalesReps.FindRow("WorkUID", TempSalesRep.WorkUID, True), fHolder.picZoomShadowDisabled.Image)

        TempPerson = TempSalesRep.Person

        '--------------------
        CurrentSalesRep = TempSalesRep
        '------------------------------------Show ID, Password and Access
        tID.Text = TempSalesRep.ID
        tPassword.Text = TempSalesRep.Password
        ' listAccess is refilled from the rep's Access list.
        General.FillListBoxWithList(TempSalesRep.Access, listAccess, False)

        ' GridStores is rebound to this rep's "Stores", the same collection the store-link calls
        ' write to.
        GridStores.SetObjectToMonitor(TempSalesRep.WorkUID, "Stores")

        AddSalesRepMonitors(TempSalesRep)

        splitManagementSalesReps2.Visible = True
    End Sub

    Private Sub conManagementSalesReps_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        EditModeChanged(Prg.EditMode)
    End Sub

    Private Sub bAddSalesRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddSalesRep.Click
        GetPeopleFromCartForAddSalesRep()
    End Sub

    Private Sub bSalesRepEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSalesRepEdit.Click
        UI.StartFlowEdit(Me, CurrentSalesRep)
    End Sub

    Private Sub bAddStoreToSalesRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddStoreToSalesRep.Click
        GetStoresFromCartForAddStoreToSalesRep()
    End Sub


    '---------------------------------------------------------------
    Private Sub GridSalesRepsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridSalesReps.ButtonClicked
        Select Case TempColName
            Case "colShow"
                Dim TempSalesRep As SalesRepClass = Nothing
                ' "colShow" loads the full rep object by WorkUID before displaying it.
                TempSalesRep = Prg.DB.ProcessDataRequestGetSalesRep(TempWorkUID)
                ShowSalesRep(TempSalesRep)

            Case "colPerson"
                Dim TempPersonWorkUID As Integer = -1
                ' "colPerson" reads only the linked person's WorkUID, then opens that person.
                TempPersonWorkUID = Prg.DB.GetPropertyValue("SalesRep", TempWorkUID, "Person.WorkUID")
                UI.UIShowPerson(TempPersonWorkUID, True)
            Case "colRemove"
                ' Removal requires the lock first, and declining the confirmation releases it. On
                ' confirmation, RemoveFromAllParents takes the rep out of every parent.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(0, "SalesReps", TempWorkUID, DBClass.eRemoveMode.RemoveFromAllParents)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

            Case "colAddToBasket"
                ' Basket keys are WorkUID strings, hence ToString. A duplicate shows a message
                ' instead of adding a second entry.
                If Not Prg.DB.Basket.Contains(TempWorkUID.ToString) Then
                    Prg.DB.AddItemToBasket(0, True, TempWorkUID)
                Else
                    MsgBox(Prg.Language.Translate("This item is already in the basket."))
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Handles buttons on the store rows of the currently shown rep.
    ''' </summary>
    Private Sub GridStoresButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridStores.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowStore(TempWorkUID)
            Case "colRemove"
                '------------------------------------------------------Try lock the items
                Dim TempStoreLocked As Boolean = Prg.DB.Lock(TempWorkUID)
                Dim TempSalesRepLocked As Boolean = Prg.DB.Lock(CurrentSalesRep.WorkUID)
                If TempStoreLocked And TempSalesRepLocked Then
                    '------------------------------------------------------Confirm Remove
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        '--------------ProcessRemoveWithUnLocking
                        Prg.DB.RemoveObject(CurrentSalesRep.WorkUID, "Stores", TempWorkUID, DBClass.eRemoveMode.Simple)
                        ' The reverse link, the rep in the store's "SalesReps", is also removed.
                        ' Both calls use Simple mode, so only this pairing is dropped, unlike the
                        ' RemoveFromAllParents used by the rep grid.
                        Prg.DB.RemoveObject(TempWorkUID, "SalesReps", CurrentSalesRep.WorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        '--------------UnLock
                        '--------------Did not confirm, unlock Item and Cancel
                        Prg.DB.UnLock(TempWorkUID)
                        Prg.DB.UnLock(CurrentSalesRep.WorkUID)
                    End If
                Else
                    If TempStoreLocked Then Prg.DB.UnLock(TempWorkUID)
                    If TempSalesRepLocked Then Prg.DB.UnLock(CurrentSalesRep.WorkUID)
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

        End Select
    End Sub


End Class
