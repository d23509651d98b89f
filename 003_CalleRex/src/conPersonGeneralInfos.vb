' Shows one person's general details on a tabbed user control: the name fields, four grids for
' addresses, emails, phones and web sites, and which address is the default for shipping and for
' billing. The constructor takes an object monitor and tab panel. Initialise and ShowPerson then
' fill the fields, point each grid at the person's WorkUID and register a modified-object monitor.
' When that monitor reports a PersonClass change, ModifiedObjectDelegate swaps in the new person
' object and calls ShowPerson again. Button and grid clicks go to the shared DB object to add,
' copy, lock, remove or attach items. Closing the matching tab unregisters everything and disposes
' the control.
Imports DBClasses

Public Class conPersonGeneralInfos
    ''' <summary>
    ''' Set to True before the first fill, so the mutual calls between Initialise and ShowPerson run
    ''' the setup only once.
    ''' </summary>
    Private Initialised As Boolean = False
    ''' <summary>
    ''' Declared WithEvents on the shared program objects, so EditModeChanged and SetAccessUI are
    ''' wired to their events; Close sets them to Nothing, which unhooks those handlers.
    ''' </summary>
    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB

    Private CurrentPerson As PersonClass = Nothing
    ''' <summary>
    ''' Supplies the person object; Initialise reads MonitoredObject from it again.
    ''' </summary>
    Private CurrentPersonMonitor As ObjectMonitorClass = Nothing

    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing

    ''' <summary>
    ''' Kept in a field so the same delegate instance is handed to the event monitor each time
    ''' ShowPerson re-registers.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As Delegate_ModifiedObjectDelegate = AddressOf ModifiedObjectDelegate
    Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

    ''' <summary>
    ''' Initialised is set before ShowPerson is called because ShowPerson calls Initialise; the
    ''' nested call then returns at once instead of recursing. EditModeChanged runs first with the
    ''' program's current mode, so the buttons and grid columns start in the right state.
    ''' </summary>
    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            CurrentPerson = CurrentPersonMonitor.MonitoredObject

            EditModeChanged(ModGeneral.Prg.EditMode)
            UI.AddSplitContainerHandler(Me)

            SetAccessUI(ModGeneral.Prg.CurrentSalesRep.Access)
            ShowPerson()

        End If

    End Sub

    ''' <summary>
    ''' Clears this control's monitors before adding them again, so a redraw triggered by a
    ''' modification does not stack extra registrations from earlier calls.
    ''' </summary>
    Sub ShowPerson()
        EventMonitorClass.RemoveMonitors(Me)

        Call Initialise()

        Call AddPersonMonitors()

        tName.Text = CurrentPerson.Name
        tBusiness.Text = CurrentPerson.Business
        tTitle.Text = CurrentPerson.Title
        tID.Text = CurrentPerson.ID
        tNotes.Text = CurrentPerson.Notes

        ' Each grid is bound by the person's WorkUID plus the collection property name, not by the
        ' list itself.
        GridAddresses.SetObjectToMonitor(CurrentPerson.WorkUID, "Addresses")
        GridEmails.SetObjectToMonitor(CurrentPerson.WorkUID, "Emails")
        GridPhones.SetObjectToMonitor(CurrentPerson.WorkUID, "Phones")
        GridWebSites.SetObjectToMonitor(CurrentPerson.WorkUID, "WebSites")

        ' The default-address icons are only drawn when the person has at least one address.
        If CurrentPerson.Addresses.Count > 0 Then
            ShowAddressDefaults(CurrentPerson.ShippingAddress.WorkUID, CurrentPerson.BillingAddress.WorkUID)
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    ''' <summary>
    ''' Fires for any tab removed from the panel; the tag is compared with the person's WorkUID
    ''' text, so only this person's tab tears down this control.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        If TempTabTag = CurrentPerson.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing
            Dispose()
        End If
    End Sub

    ''' <summary>
    ''' In edit mode the edit button shows, along with each grid's remove and edit columns; the
    ''' phone, email and web site grids also show their add-copy column.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bPersonEdit.Visible = TempEnabled

        GridAddresses.SetColumnsVisibility(TempEnabled, {"colRemove", "colEdit"})
        GridPhones.SetColumnsVisibility(TempEnabled, {"colRemove", "ColAddCopy", "colEdit"})
        GridEmails.SetColumnsVisibility(TempEnabled, {"colRemove", "ColAddCopy", "colEdit"})
        GridWebSites.SetColumnsVisibility(TempEnabled, {"colRemove", "ColAddCopy", "colEdit"})
    End Sub

    Private Sub AddPersonMonitors()
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentPerson.WorkUID, "CurrentPerson", True)
    End Sub

    ''' <summary>
    ''' Only notifications whose object name is DBClasses.PersonClass are acted on; other names fall
    ''' through the Select without effect.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case "DBClasses.PersonClass" : ProcessModifiedObjectPerson(TempWorkUID, TempParentWorkUID, TempData)
        End Select
    End Sub

    ''' <summary>
    ''' Replaces the held person with the object carried by the notification, then redraws
    ''' everything from it.
    ''' </summary>
    Private Sub ProcessModifiedObjectPerson(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempData As Object)
        CurrentPerson = TempData
        Call ShowPerson()
    End Sub

    ''' <summary>
    ''' Clears every icon in colDefault, then marks rows by WorkUID. For example, shipping 17 and
    ''' billing 22 put a shipment icon on row 17 and an invoice icon on row 22. Shipping 17 and
    ''' billing 17 put a single combined icon on row 17.
    ''' </summary>
    Private Sub ShowAddressDefaults(ByVal TempShippingAddressWorkUID As Long, ByVal TempBillingAddressWorkUID As Long)
        Dim Row As Integer = -1

        GridAddresses.ClearColumnImages("colDefault")

        If TempShippingAddressWorkUID <> TempBillingAddressWorkUID Then

            Row = GridAddresses.FindRow("WorkUID", CStr(TempShippingAddressWorkUID), True)
            GridAddresses.ChangeIconTo("colDefault", Row, fHolder.picShipment25.Image)

            Row = GridAddresses.FindRow("WorkUID", CStr(TempBillingAddressWorkUID), True)
            GridAddresses.ChangeIconTo("colDefault", Row, fHolder.picInvoice25.Image)
        Else
            Row = GridAddresses.FindRow("WorkUID", CStr(TempShippingAddressWorkUID), True)
            GridAddresses.ChangeIconTo("colDefault", Row, fHolder.picShipmentAndInvoice25.Image)
        End If
    End Sub

    ''' <summary>
    ''' Both arguments are optional; the person and tab panel are stored only when a monitor is
    ''' given, so a tab panel passed without a monitor is ignored.
    ''' </summary>
    Sub New(Optional ByRef TempPersonMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        Call InitializeComponent()

        If Not IsNothing(TempPersonMonitor) Then
            CurrentPersonMonitor = TempPersonMonitor
            CurrentPerson = TempPersonMonitor.MonitoredObject
            TabPanel = TempTabPanel
        End If

    End Sub

    Private Sub conPersonGeneralInfos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub bSetDefaultBillingAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetDefaultBillingAddress.Click
        Call ProcessDefaultAddressChangeRequest("BillingAddress")
    End Sub

    Private Sub bSetDefaultShippingAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetDefaultShippingAddress.Click
        Call ProcessDefaultAddressChangeRequest("ShippingAddress")
    End Sub


    ''' <summary>
    ''' The property name picks the prompt, and it is passed to AttachSingleObject unchanged; a name
    ''' other than the two handled leaves the prompt text empty.
    ''' </summary>
    Private Sub ProcessDefaultAddressChangeRequest(ByVal TempPropertyName As String)
        Dim TempText As String = ""
        Dim Address As AddressClass = Nothing
        Dim AddressText As String
        Dim WorkUID As Integer
        Dim NewTempPerson As PersonClass
        Dim Row As Integer

        Select Case TempPropertyName
            Case "ShippingAddress" : TempText = ModGeneral.Prg.Language.Translate("Make this address the default shipping address?")
            Case "BillingAddress" : TempText = ModGeneral.Prg.Language.Translate("Make this address the default billing address?")
        End Select


        ' Works only on the grid's current row; the address WorkUID is read from that row's
        ' WorkUID column.
        If Not IsNothing(GridAddresses.CurrentRow) Then
            Row = -1
            Row = GridAddresses.CurrentRow.Index

            WorkUID = -1
            WorkUID = GridAddresses.Item(GridAddresses.FindColumnByName("WorkUID"), Row).Value

            NewTempPerson = Nothing
            ' Reloads the person from the database and copies only its Addresses onto the held
            ' person, so the lookup below sees the current list; if the reload returns Nothing,
            ' the old list is kept.
            NewTempPerson = CType(ModGeneral.Prg.DB.ProcessDataRequestGetPerson(CurrentPerson.WorkUID), PersonClass)
            If Not IsNothing(NewTempPerson) Then
                CurrentPerson.Addresses = NewTempPerson.Addresses
            End If

            Address = Nothing
            Address = ModGeneral.General.FindObjectInObjectList(CurrentPerson.Addresses, "WorkUID", WorkUID, True)
            AddressText = ""
            AddressText = Address.GetText

            ' The confirmation shows the address text under the question; the database call only
            ' runs on Yes.
            If MsgBox(TempText & vbCrLf & vbCrLf & AddressText, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ModGeneral.Prg.DB.AttachSingleObject(WorkUID, TempPropertyName, CurrentPerson.WorkUID)
            End If
        Else
            MsgBox(ModGeneral.Prg.Language.Translate("Please select a row."))
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the default-address icons whenever the address grid reports it has been
    ''' refreshed, guarded against no person and an empty address list.
    ''' </summary>
    Private Sub GridAddresses_UpdatedGrid() Handles GridAddresses.UpdatedGrid
        If Not IsNothing(CurrentPerson) Then
            If CurrentPerson.Addresses.Count > 0 Then
                ShowAddressDefaults(CurrentPerson.ShippingAddress.WorkUID, CurrentPerson.BillingAddress.WorkUID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the database for one new WorkUID and adds an empty Address under the person's Addresses
    ''' collection; the final 0 is where the copy actions pass a source WorkUID.
    ''' </summary>
    Private Sub bAddAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddAddress.Click
        Dim NewWorkUID As Long = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(NewWorkUID) Then
            ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "Address", "Addresses", NewWorkUID, 0)
        End If
    End Sub

    Private Sub bAddPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPhone.Click
        Dim NewWorkUID As Long = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(NewWorkUID) Then
            ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactPhone", "Phones", NewWorkUID, 0)
        End If
    End Sub

    Private Sub bAddEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddEmail.Click
        Dim NewWorkUID As Long = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(NewWorkUID) Then
            ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactEmail", "Emails", NewWorkUID, 0)
        End If
    End Sub

    Private Sub bAddWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddWebSite.Click
        Dim NewWorkUID As Long = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(NewWorkUID) Then
            ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactWebSite", "WebSites", NewWorkUID, 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit flow for the person object itself, while the grid edit buttons pass only an
    ''' item's WorkUID.
    ''' </summary>
    Private Sub bPersonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPersonEdit.Click
        UI.StartFlowEdit(Me, CurrentPerson)
    End Sub

    ''' <summary>
    ''' Removal first takes a database lock on the item. If the user declines the confirmation, the
    ''' lock is released here so the item is not left locked; if the lock fails, nothing is removed
    ''' and the user is told.
    ''' </summary>
    Private Sub GridAddressesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridAddresses.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                If ModGeneral.Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(ModGeneral.Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ModGeneral.Prg.DB.RemoveObject(CurrentPerson.WorkUID, "Addresses", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Add-copy creates a new ContactPhone under the person and passes the clicked row's WorkUID as
    ''' the source, where the plain add button passes 0.
    ''' </summary>
    Private Sub GridPhonesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridPhones.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

                If Not IsNothing(NewWorkUID) Then
                    ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactPhone", "Phones", NewWorkUID, TempWorkUID)
                End If

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If ModGeneral.Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(ModGeneral.Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ModGeneral.Prg.DB.RemoveObject(CurrentPerson.WorkUID, "Phones", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the phone grid for ContactEmail items in the Emails collection: copy from
    ''' the clicked row, edit by WorkUID, or lock, confirm and remove.
    ''' </summary>
    Private Sub GridEmailsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridEmails.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

                If Not IsNothing(NewWorkUID) Then
                    ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactEmail", "Emails", NewWorkUID, TempWorkUID)
                End If

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If ModGeneral.Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(ModGeneral.Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ModGeneral.Prg.DB.RemoveObject(CurrentPerson.WorkUID, "Emails", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern for ContactWebSite items in the WebSites collection. A declined removal unlocks
    ''' the item again.
    ''' </summary>
    Private Sub GridWebSitesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridWebSites.ButtonClicked
        Dim NewWorkUID As Long

        Select Case TempColName
            Case "colAddCopy"
                NewWorkUID = ModGeneral.Prg.DB.RequestNewWorkUIDs(1)

                If Not IsNothing(NewWorkUID) Then
                    ModGeneral.Prg.DB.AddObject(CurrentPerson.WorkUID, "ContactWebSite", "WebSites", NewWorkUID, TempWorkUID)
                End If

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                If ModGeneral.Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(ModGeneral.Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ModGeneral.Prg.DB.RemoveObject(CurrentPerson.WorkUID, "WebSites", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

End Class
