' Main window of the point-of-sale client. It starts the program and shows connection overlays,
' then connects automatically or with the two values taken from the command line. Events from
' Communications, the DB field and the UI field can arrive on other threads, so each public entry
' point passes a stored delegate to Me.Invoke and the real work runs on the form's thread. The
' first GotBusiness event builds the section menu and registers event monitors for every business
' list. From then on the added, modified and removed callbacks keep Prg.DB.Business lists, country
' states and the basket in step, and add or drop a per-object monitor under a text tag. Requests
' from the UI field to show an invoice, person, product and so on select a menu section and hand
' the data to that section's control.
Imports System.IO
Imports DBClasses

Public Class fMain

    ''' <summary>
    ''' Gates the Pause/Sleep debug windows in ProcessCmdKey; the empty check at the end of
    ''' fMain_Load also reads it.
    ''' </summary>
    Private DebugMode As Boolean = True

    ''' <summary>
    ''' Makes Initialise run only once, so the three overlay controls are created and added to
    ''' Controls a single time.
    ''' </summary>
    Private Initialised As Boolean = False

    ''' <summary>
    ''' Set when the form is built and set again in fMain_Load after Prg.Initialise. Because the
    ''' field is WithEvents, each assignment moves the Handles UI.* handlers to the object now held.
    ''' </summary>
    Dim WithEvents UI As UIClass = Prg.UI
    ''' <summary>
    ''' The NormalizeThread, UpdateAccess, GotBusiness and DBDisconnected handlers below are bound
    ''' through this WithEvents field.
    ''' </summary>
    Dim WithEvents DB As DBClass = Prg.DB
    ''' <summary>
    ''' Stays Nothing until DBBusinessReadyDelegate builds it, which is why the key and resize
    ''' handlers test it before use.
    ''' </summary>
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing

    ''' <summary>
    ''' Image lists keyed by name. InitialiseFlowMenu takes the large and small picture for each
    ''' section button from these by the same key.
    ''' </summary>
    Private MyPicturesHolderBig = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini = fHolder.ilButtonPictures25

    ''' <summary>
    ''' Full-window overlays created hidden in Initialise and shown on demand. The connect one is
    ''' shown in fMain_Load; the login one is shown by RequestSalesRepPasswordDelegate.
    ''' </summary>
    Private MyConnect As conConnect
    Private MyManualStart As conManualStart
    Private MyDBLogin As conDBLogin

    ''' <summary>
    ''' Assigned from Prg.Communications in fMain_Load. Its UserMessage and ConnectionStatusUpdated
    ''' events are handled only once that assignment is made.
    ''' </summary>
    Dim WithEvents Communications As CommunicationsClass = Nothing

    'Preview Key
    Private TempPreviewKeyEnabled As Boolean = True

    'Waiting
    Private WaitingSatus As New WaitingStatusClass
    ''' <summary>
    ''' Refers to the same instance as WaitingSatus. It is declared WithEvents so the Handles
    ''' clauses on ShowWaitingForm and CloseWaitingForm can bind to its events.
    ''' </summary>
    Private WithEvents WaitingStatusEvent As WaitingStatusClass = WaitingSatus

    Private BasketCallerControl As System.Windows.Forms.Control = Nothing

    ''' <summary>
    ''' Raised with the item's WorkUID after the basket is changed, while the basket lock is still
    ''' held, so handlers run inside that lock.
    ''' </summary>
    Public Event ObjectAddedToBasket(ByVal TempWorkUID As Long)
    Public Event ObjectRemovedFromBasket(ByVal TempWorkUID As Long)

    ''' <summary>
    ''' Set after the first GotBusiness has been handled, so the menu and monitors are built only
    ''' once per run.
    ''' </summary>
    Private InitialisedBusiness As Boolean = False

    ''' <summary>
    ''' Each Delegate type and its prebuilt instance below form a pair. The instance is what
    ''' Me.Invoke runs on the form's thread, and its signature must match the private method it
    ''' wraps.
    ''' </summary>
    Delegate Sub Delegate_NormalizeThreadDelegate(ByRef TempRoutine As Object, ByRef TempData As Object)
    Private ObjDelegate_NormalizeThreadDelegate As New Delegate_NormalizeThreadDelegate(AddressOf NormalizeThreadDelegate)

    Delegate Function Delegate_RequestSalesRepPasswordDelegate() As Object
    Private ObjDelegate_RequestSalesRepPasswordDelegate As New Delegate_RequestSalesRepPasswordDelegate(AddressOf RequestSalesRepPasswordDelegate)

    Delegate Sub Delegate_SetSalesRepDelegate(ByRef TempSalesRep As SalesRepClass)
    Private ObjDelegate_SetSalesRepDelegate As New Delegate_SetSalesRepDelegate(AddressOf SetSalesRepDelegate)

    Delegate Sub Delegate_ShowFormDelegate(ByRef TempForm As Form)
    Private ObjDelegate_ShowFormDelegate As New Delegate_ShowFormDelegate(AddressOf ShowFormDelegate)

    Delegate Sub Delegate_CloseFormDelegate(ByRef TempForm As Form)
    Private ObjDelegate_CloseFormDelegate As New Delegate_CloseFormDelegate(AddressOf CloseFormDelegate)

    Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, _
                                              ByVal TempPropertyName As String, _
                                              ByVal TempWorkUID As Long, _
                                              ByVal TempParentWorkUID As Integer, _
                                              ByRef TempData As Object)
    ''' <summary>
    ''' Passed to EventMonitorClass when registering added-object monitors; AddedObjectDelegate
    ''' chooses a handler by the property name it receives.
    ''' </summary>
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)

    Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, _
                                                 ByVal TempPropertyName As String, _
                                                 ByVal TempWorkUID As Long, _
                                                 ByVal TempParentWorkUID As Integer, _
                                                 ByRef TempData As Object)
    ''' <summary>
    ''' Passed for every per-object modified monitor; ModifiedObjectDelegate chooses a handler by
    ''' the full type name of the changed object.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, _
                                                ByVal TempWorkUID As Long, _
                                                ByVal TempParentWorkUID As Integer, _
                                                ByRef TempData As Object)
    ''' <summary>
    ''' Passed for removed-object monitors; RemovedObjectDelegate chooses a handler by property name
    ''' and receives no object, only WorkUIDs.
    ''' </summary>
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)

    Delegate Sub Delegate_UserMessageDelegate(ByVal TempMessage As String)
    Private ObjDelegate_UserMessageDelegate As New Delegate_UserMessageDelegate(AddressOf UserMessageDelegate)

    Delegate Sub Delegate_StatusUpdate()
    Private ObjDelegate_StatusUpdate As New Delegate_StatusUpdate(AddressOf StatusUpdatedDelegate)

    Delegate Sub Delegate_ShowEditInitDB()
    Private ObjDelegate_ShowEditInitDB As New Delegate_ShowEditInitDB(AddressOf ShowEditInitDB)

    Delegate Sub Delegate_DBReadyDelegate()
    Private ObjDelegate_DBReadyDelegate As New Delegate_DBReadyDelegate(AddressOf DBReadyDelegate)

    Delegate Sub Delegate_DBBusinessReadyDelegate()
    Private ObjDelegate_DBBusinessReadyDelegate As New Delegate_DBBusinessReadyDelegate(AddressOf DBBusinessReadyDelegate)

    Delegate Sub Delegate_DBDisconnectedDelegate()
    Private ObjDelegate_DBDisconnectedDelegate As New Delegate_DBDisconnectedDelegate(AddressOf DBDisconnectedDelegate)

    Delegate Sub Delegate_EndDelegate()
    Private ObjDelegate_EndDelegate As New Delegate_EndDelegate(AddressOf EndDelegate)

    'Initialisation

    Private Sub Initialise()
        ' Later calls return at once, so the language setup and overlay creation below happen once
        ' even if Initialise is called again.
        If Initialised = False Then
            Initialised = True
            'UI Initialisation
            InitialiseUINotConnected()

            ' The form's text and the File menu are translated before any status text is set
            ' elsewhere. InitialiseUINotConnected, just above, already sets its own strings
            ' through Translate.
            Prg.Language.TranslateForm(Me)
            Prg.Language.TranslateMenu(MenuFile)

            ' All three overlays start hidden and docked to fill the form. Each is added to
            ' Controls last, so it sits above existing content until BringToFront is called on
            ' another control.
            MyConnect = New conConnect
            MyConnect.Visible = False
            MyConnect.Dock = DockStyle.Fill

            MyManualStart = New conManualStart
            MyManualStart.Visible = False
            MyManualStart.Dock = DockStyle.Fill

            MyDBLogin = New conDBLogin
            MyDBLogin.Visible = False
            MyDBLogin.Dock = DockStyle.Fill

            Me.Controls.Add(MyConnect)
            Me.Controls.Add(MyManualStart)
            Me.Controls.Add(MyDBLogin)
        End If
    End Sub

    'Menu
    Private Sub InitialiseFlowMenu()
        ' Called once, from DBBusinessReadyDelegate. The button style comes from the UI field's
        ' MainMenuButtonsStyle, so a style changed in Settings is not applied to a menu that
        ' already exists.
        MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Main, UI.MainMenuButtonsStyle)

        MyFlowMenu.FlowNoteSection = "Main"
        MyFlowMenu.Initialise()
        MyFlowMenu.flowNotes.Visible = True

        With MyFlowMenu

            ' The first argument is the key that SelectButton and Item use later; the ShowXxx
            ' handlers and ProcessCmdKey depend on these exact names. The image key may differ
            ' from it: the "Invoices" button uses the "Invoice" pictures.
            .AddButton("POS", "POS", New conPOS, MyPicturesHolderBig.Images("POS"), MyPicturesHolderMini.Images("POS"))
            .AddButton("Invoices", "Invoices", New conInvoices, MyPicturesHolderBig.Images("Invoice"), MyPicturesHolderMini.Images("Invoice"))
            .AddButton("People", "People", New conPeople, MyPicturesHolderBig.Images("People"), MyPicturesHolderMini.Images("People"))
            .AddButton("Products", "Products", New conProducts, MyPicturesHolderBig.Images("Products"), MyPicturesHolderMini.Images("Products"))
            .AddButton("Purchases", "Purchases", New conPurchases, MyPicturesHolderBig.Images("Purchases"), MyPicturesHolderMini.Images("Purchases"))
            .AddButton("Suppliers", "Suppliers", New conSuppliers, MyPicturesHolderBig.Images("Suppliers"), MyPicturesHolderMini.Images("Suppliers"))
            .AddButton("Manage", "Manage", New conManagement, MyPicturesHolderBig.Images("Manage"), MyPicturesHolderMini.Images("Manage"))
            .AddButton("Basket", "Basket", New conBasket, MyPicturesHolderBig.Images("Basket"), MyPicturesHolderMini.Images("Basket"))

            ' Only the POS button is registered here, and FlowClicked acts only on that name.
            .AddButtonToRaiseEvent("POS")

            .BringToFront()
            .Dock = DockStyle.Fill
            .EditModeButtonVisible = True
            ' POS is selected before the menu is added to panelMain, so it is the section on view
            ' when the panel appears.
            .SelectButton("POS")
            Me.panelMain.Controls.Add(MyFlowMenu)
        End With

        ' Keeps trying to show panelMain, pumping messages between failed attempts, and ends only
        ' when setting Visible does not throw. Unlike the similar loop in fMain_Load, it has no
        ' limit on attempts.
        Dim OK As Boolean = False
        While OK = False
            Try
                panelMain.Visible = True
                OK = True
            Catch ex As Exception
                Application.DoEvents()
            End Try
        End While

    End Sub

    ''' <summary>
    ''' Puts the window in the connected state. The menu item's text becomes the translated
    ''' "&amp;Disconnect", which mConnect_Click later compares against, and configuration is
    ''' disabled. When RunFullScreen is set, the menu strip is hidden and the window becomes
    ''' borderless and maximised.
    ''' </summary>
    Private Sub InitialiseUIConnected()
        MenuFile.Enabled = True
        mConnect.Enabled = True
        mConnect.Text = Prg.Language.Translate("&Disconnect")
        mConfigure.Enabled = False
        mExit.Enabled = True
        lStatus.Text = Prg.Language.Translate("Connected")
        If Prg.Client.RunFullScreen = True Then
            MenuStripFile.Visible = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Undoes InitialiseUIConnected. The menu text goes back to the translated "&amp;Connect" and
    ''' the strip is shown again, but the border style and window state are left as they are.
    ''' </summary>
    Private Sub InitialiseUINotConnected()
        MenuFile.Enabled = True
        mConnect.Enabled = True
        mConnect.Text = Prg.Language.Translate("&Connect")
        mConfigure.Enabled = True
        mExit.Enabled = True
        lStatus.Text = Prg.Language.Translate("Not Connected")
        MenuStripFile.Visible = True
    End Sub

    'DBClass Events Routing
    'Functions to be able to call delegates from other threads
    Public Sub NormalizeThread(ByRef TempRoutine As Object, ByRef TempData As Object) Handles DB.NormalizeThread
        ' Me.Invoke blocks the raising thread until the routine has run on the form's thread, so
        ' the DB event source waits for it to finish.
        Me.Invoke(ObjDelegate_NormalizeThreadDelegate, New Object() {TempRoutine, TempData})
    End Sub

    ''' <summary>
    ''' TempRoutine is called late-bound. TempData is passed as its single argument when present;
    ''' when it is Nothing, the routine is called with no arguments.
    ''' </summary>
    Private Sub NormalizeThreadDelegate(ByRef TempRoutine As Object, ByRef TempData As Object)
        If IsNothing(TempData) = False Then
            TempRoutine.Invoke(TempData)
        Else
            TempRoutine.Invoke()
        End If
    End Sub


    'Waiting Status

    Private Sub ShowWaitingForm() Handles WaitingStatusEvent.ShowWaitingForm
        ' Both the show and the close request pass the same WaitingSatus.ShowForm object. They are
        ' run through the shared General delegates on the form's thread.
        Me.Invoke(General.Delegates.ObjDelegate_ShowForm, New Object() {WaitingSatus.ShowForm})
    End Sub

    Private Sub CloseWaitingForm() Handles WaitingStatusEvent.CloseWaitingForm
        Me.Invoke(General.Delegates.ObjDelegate_CloseForm, New Object() {WaitingSatus.ShowForm})
    End Sub

    'Requests
    Public Function RequestSalesRepPassword() As List(Of String)
        Try
            ' The wrapped function's result comes back through Invoke as Object. Any failure in
            ' the marshalled call yields Nothing, so callers must check for Nothing before using
            ' the list.
            Return Me.Invoke(ObjDelegate_RequestSalesRepPasswordDelegate)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function RequestSalesRepPasswordDelegate() As List(Of String)
        Dim TempReturn As New List(Of String)
        Dim TempInitials As String
        Dim TempPassword As String

        TempInitials = ""
        TempPassword = ""
        ' The login overlay is brought to the front only for the length of the GetLoginData call
        ' and hidden again once it returns. The list that call returns becomes the result, with
        ' the two local strings appended to it.
        MyDBLogin.Visible = True
        MyDBLogin.BringToFront()
        TempReturn = MyDBLogin.GetLoginData()
        MyDBLogin.Visible = False

        TempReturn.Add(TempInitials)
        TempReturn.Add(TempPassword)

        Return TempReturn
    End Function

    Public Sub SetSalesRep(ByRef TempSalesRep As SalesRepClass)
        Me.Invoke(ObjDelegate_SetSalesRepDelegate, New Object() {TempSalesRep})
    End Sub

    Private Sub SetSalesRepDelegate(ByRef TempSalesRep As SalesRepClass)
        ' Shows a modal welcome for the rep's person name on the form's thread, so SetSalesRep
        ' does not return to its calling thread until the dialog is closed.
        Dim TempForm As Form = New fWelcomeSalesRep(TempSalesRep.Person.Name, 1)
        TempForm.ShowDialog()
    End Sub

    'ShowForm

    Public Sub ShowForm(ByRef TempForm As Form)
        Me.Invoke(ObjDelegate_ShowFormDelegate, New Object() {TempForm})
    End Sub

    Private Sub ShowFormDelegate(ByRef TempForm As Form)
        TempForm.Show()
    End Sub

    'CloseForm

    Public Sub CloseForm(ByRef TempForm As Form)
        ' Exceptions from the marshalled close and from Close itself are both discarded, so a
        ' caller gets no signal when closing fails.
        Try
            Me.Invoke(ObjDelegate_CloseFormDelegate, New Object() {TempForm})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CloseFormDelegate(ByRef TempForm As Form)
        Try
            TempForm.Close()
        Catch ex As Exception

        End Try
    End Sub

    'Access

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    'Flow Menu Routing

    Private Sub FlowClicked(ByVal TempButtonName As String) Handles MyFlowMenu.FlowButtonClicked
        ' Only "POS" has behaviour. After a click it reaches the nested Invoice section of the POS
        ' control and focuses its code box. Any lookup or cast failure, such as a missing section,
        ' is silently ignored.
        Select Case TempButtonName
            Case "POS"
                Try
                    Dim MyPOS As conPOS = MyFlowMenu.Item("POS")
                    Dim MyInvoice As conPOSInvoice = MyPOS.MyFlowMenu.Item("Invoice")
                    MyInvoice.tCode.Focus()
                Catch ex As Exception

                End Try
        End Select
    End Sub

    'EventMonitor
    'AddMonitors Methods

    Private Sub AddMonitors()
        ' Basket monitors use Prg.CurrentSalesRep. Every other group registers against
        ' Prg.DB.Business, so the business and the current rep must both be set before this runs
        ' from DBBusinessReadyDelegate.
        AddBasketMonitors()
        AddTongueMonitors()
        AddPropertyDefinitionsMonitors()
        AddPropertyGroupsMonitors()
        AddCountriesMonitors()
        AddBoxesMonitors()
        AddShippingLocationsMonitors()
        AddShippingRatesMonitors()
        AddShippingServicesMonitors()
        AddTaxesMonitors()
    End Sub

    Private Sub AddCountriesMonitors()
        Dim TempCountry As CountryClass
        Dim TempState As StateClass

        ' Each group follows the same pattern. One added monitor and one removed monitor watch the
        ' parent's list property under a shared "fMain.<List>" tag. Each existing member then gets
        ' its own modified monitor tagged "<Prefix>.<WorkUID>", which the removed handler later
        ' clears by the same tag.
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "Countries", "fMain.Countries", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "Countries", "fMain.Countries")
        For Each TempCountry In Prg.DB.Business.Countries
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempCountry.WorkUID, "Countries." & TempCountry.WorkUID.ToString, True)

            ' States are watched per country, with the country's WorkUID as the parent. A country
            ' holding states 7 and 9 therefore gets monitors tagged "States.7" and "States.9",
            ' besides its own "Countries.<id>".
            EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, TempCountry.WorkUID, "States", "fMain.States", True)
            EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, TempCountry.WorkUID, "States", "fMain.States")
            For Each TempState In TempCountry.States
                EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempState.WorkUID, "States." & TempState.WorkUID.ToString, True)
            Next
        Next

    End Sub

    Private Sub AddBoxesMonitors()
        Dim TempBox As BoxClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "Boxes", "fMain.Boxes", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "Boxes", "fMain.Boxes")
        For Each TempBox In Prg.DB.Business.Boxes
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempBox.WorkUID, "Boxes." & TempBox.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddTaxesMonitors()
        Dim TempTax As TaxClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "Taxes", "fMain.Taxes", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "Taxes", "fMain.Taxes")
        For Each TempTax In Prg.DB.Business.Taxes
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempTax.WorkUID, "Taxes." & TempTax.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddShippingLocationsMonitors()
        Dim TempShippingLocation As ShippingLocationClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingLocations", "fMain.ShippingLocations", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingLocations", "fMain.ShippingLocations")
        For Each TempShippingLocation In Prg.DB.Business.ShippingLocations
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempShippingLocation.WorkUID, "ShippingLocations." & TempShippingLocation.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddShippingServicesMonitors()
        Dim TempShippingService As ShippingServiceClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingServices", "fMain.ShippingServices", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingServices", "fMain.ShippingServices")
        For Each TempShippingService In Prg.DB.Business.ShippingServices
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempShippingService.WorkUID, "ShippingServices." & TempShippingService.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddShippingRatesMonitors()
        Dim TempShippingRate As ShippingRateClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingRates", "fMain.ShippingRates", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "ShippingRates", "fMain.ShippingRates")
        For Each TempShippingRate In Prg.DB.Business.ShippingRates
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempShippingRate.WorkUID, "ShippingRates." & TempShippingRate.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddBasketMonitors()
        ' The parent is the WorkUID of the sales rep current at registration time.
        ' ProcessRemovedObjectBasketItem also ignores removals whose parent is not the current
        ' rep.
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "BasketItems", "fMain.BasketItems", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "BasketItems", "fMain.BasketItems")
    End Sub

    Private Sub AddTongueMonitors()
        Dim TempTongue As TongueClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "Tongues", "fMain.Tongues", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "Tongues", "fMain.Tongues")
        For Each TempTongue In Prg.DB.Business.Tongues
            ' The modified-tag prefix here is "Tongue.", not the list name. ProcessAddedTongue and
            ' ProcessRemovedObjectTongue use the same prefix, and all three must agree or the
            ' removal leaves the monitor registered.
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempTongue.WorkUID, "Tongue." & TempTongue.WorkUID.ToString, True)
        Next

    End Sub

    Private Sub AddPropertyDefinitionsMonitors()
        Dim TempPropertyDefinition As PropertyDefinitionClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "PropertyDefinitions", "fMain.PropertyDefinitions", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "PropertyDefinitions", "fMain.PropertyDefinitions")
        For Each TempPropertyDefinition In Prg.DB.Business.PropertyDefinitions
            ' Uses the singular "PropertyDefinition." prefix, matched by the added and removed
            ' handlers for property definitions.
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempPropertyDefinition.WorkUID, "PropertyDefinition." & TempPropertyDefinition.WorkUID.ToString, True)
        Next
    End Sub

    Private Sub AddPropertyGroupsMonitors()
        Dim TempPropertyGroupClass As GroupPropertyDefinitionsClass

        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.DB.Business.WorkUID, "PropertyGroups", "fMain.PropertyGroups", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "PropertyGroups", "fMain.PropertyGroups")
        For Each TempPropertyGroupClass In Prg.DB.Business.PropertyGroups
            ' Uses the singular "PropertyGroup." prefix, matched by the added and removed handlers
            ' for property groups.
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempPropertyGroupClass.WorkUID, "PropertyGroup." & TempPropertyGroupClass.WorkUID.ToString, True)
        Next
    End Sub

    'Event Raised Delegates
    'AddedObject
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, _
                                    ByVal TempPropertyName As String, _
                                    ByVal TempWorkUID As Long, _
                                    ByVal TempParentWorkUID As Integer, _
                                    ByRef TempData As Object)
        ' The case labels must equal the property names given to AddAddedEventMonitor in the
        ' AddXxxMonitors methods. A name with no case is ignored.
        Select Case TempPropertyName
            Case "BasketItems"
                ProcessAddedBasketItem(TempWorkUID, TempParentWorkUID, TempData)
            Case "Tongues"
                ProcessAddedTongue(TempWorkUID, TempParentWorkUID, TempData)
            Case "PropertyDefinitions"
                ProcessAddedPropertyDefinition(TempWorkUID, TempParentWorkUID, TempData)
            Case "PropertyGroups"
                ProcessAddedPropertyGroup(TempWorkUID, TempParentWorkUID, TempData)
            Case "Countries"
                ProcessAddedCountry(TempWorkUID, TempParentWorkUID, TempData)
            Case "States"
                ProcessAddedState(TempWorkUID, TempParentWorkUID, TempData)

            Case "Boxes"
                ProcessAddedBox(TempWorkUID, TempParentWorkUID, TempData)
            Case "ShippingLocations"
                ProcessAddedShippingLocation(TempWorkUID, TempParentWorkUID, TempData)
            Case "ShippingServices"
                ProcessAddedShippingService(TempWorkUID, TempParentWorkUID, TempData)
            Case "ShippingRates"
                ProcessAddedShippingRate(TempWorkUID, TempParentWorkUID, TempData)
            Case "Taxes"
                ProcessAddedTax(TempWorkUID, TempParentWorkUID, TempData)

        End Select
    End Sub

    Private Sub ProcessAddedBasketItem(ByVal TempWorkUID As Long, _
                                       ByVal TempObjectAddedToWorkUID As Integer, _
                                       ByRef TempData As Object)
        ' Locking the basket keeps this add and the removal loop in ProcessRemovedObjectBasketItem
        ' from running at the same time.
        SyncLock Prg.DB.Basket

            ' TempData is indexed late-bound. Its "BasketItem" entry is stored, keyed by that
            ' item's WorkUID as a string, so an item with WorkUID 42 goes in under the key "42".
            Prg.DB.Basket.Add(TempData("BasketItem"), TempData("BasketItem")("WorkUID").ToString)

            RaiseEvent ObjectAddedToBasket(TempData("BasketItem")("WorkUID"))

        End SyncLock
    End Sub

    Private Sub ProcessAddedTongue(ByVal TempWorkUID As Long, _
                                   ByVal TempObjectAddedToWorkUID As Integer, _
                                   ByRef TempTongue As Object)
        ' The new object is appended to the business list, and a modified monitor is then added
        ' under the same tag prefix that AddTongueMonitors uses. Edits made later to this newly
        ' arrived object are then also picked up.
        Prg.DB.Business.Tongues.Add(TempTongue)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "Tongue." & TempTongue.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedPropertyDefinition(ByVal TempWorkUID As Long, _
                                               ByVal TempObjectAddedToWorkUID As Integer, _
                                               ByRef TempPropertyDefinition As Object)
        Prg.DB.Business.PropertyDefinitions.Add(TempPropertyDefinition)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "PropertyDefinition." & TempPropertyDefinition.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedPropertyGroup(ByVal TempWorkUID As Long, _
                                          ByVal TempObjectAddedToWorkUID As Integer, _
                                          ByRef TempPropertyGroup As Object)
        Prg.DB.Business.PropertyGroups.Add(TempPropertyGroup)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "PropertyGroup." & TempPropertyGroup.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedCountry(ByVal TempWorkUID As Long, _
                                    ByVal TempObjectAddedToWorkUID As Integer, _
                                    ByRef TempObject As Object)
        Prg.DB.Business.Countries.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "Countries." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedState(ByVal TempWorkUID As Long, _
                                  ByVal TempObjectAddedToWorkUID As Integer, _
                                  ByRef TempObject As Object)
        Dim TempCountry As CountryClass = Nothing
        ' The state's parent id is the country's WorkUID, set by the per-country monitor in
        ' AddCountriesMonitors. The state is appended to that country's States list.
        TempCountry = Prg.DB.Business.FindCountryByWorkUID(TempObjectAddedToWorkUID)
        TempCountry.States.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "States." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedBox(ByVal TempWorkUID As Long, _
                                ByVal TempObjectAddedToWorkUID As Integer, _
                                ByRef TempObject As Object)
        Prg.DB.Business.Boxes.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "Boxes." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedShippingLocation(ByVal TempWorkUID As Long, _
                                             ByVal TempObjectAddedToWorkUID As Integer, _
                                             ByRef TempObject As Object)
        Prg.DB.Business.ShippingLocations.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "ShippingLocations." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedShippingService(ByVal TempWorkUID As Long, _
                                            ByVal TempObjectAddedToWorkUID As Integer, _
                                            ByRef TempObject As Object)
        Prg.DB.Business.ShippingServices.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "ShippingServices." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedShippingRate(ByVal TempWorkUID As Long, _
                                         ByVal TempObjectAddedToWorkUID As Integer, _
                                         ByRef TempObject As Object)
        Prg.DB.Business.ShippingRates.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "ShippingRates." & TempObject.WorkUID.ToString, True)
    End Sub

    Private Sub ProcessAddedTax(ByVal TempWorkUID As Long, _
                                ByVal TempObjectAddedToWorkUID As Integer, _
                                ByRef TempObject As Object)
        Prg.DB.Business.Taxes.Add(TempObject)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "Taxes." & TempObject.WorkUID.ToString, True)
    End Sub

    'ModifiedObject
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, _
                                      ByVal TempPropertyName As String, _
                                      ByVal TempWorkUID As Long, _
                                      ByVal TempParentWorkUID As Integer, _
                                      ByRef TempData As Object)
        ' Dispatches on the changed object's full type name, not on the list property. Each label
        ' must be the namespace-qualified class name, such as "DBClasses.TaxClass"; any other name
        ' is ignored.
        Select Case TempObjectName
            Case "DBClasses.TongueClass"
                ProcessModifiedObjectTongue(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.PropertyDefinitionClass"
                ProcessModifiedObjectPropertyDefinition(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.GroupPropertyDefinitionsClass"
                ProcessModifiedObjectPropertyGroup(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.CountryClass"
                ProcessModifiedObjectCountry(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.StateClass"
                ProcessModifiedObjectState(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.BoxClass"
                ProcessModifiedObjectBox(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.ShippingLocationClass"
                ProcessModifiedObjectShippingLocation(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.ShippingServiceClass"
                ProcessModifiedObjectShippingService(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.ShippingRateClass"
                ProcessModifiedObjectShippingRate(TempWorkUID, TempParentWorkUID, TempData)
            Case "DBClasses.TaxClass"
                ProcessModifiedObjectTax(TempWorkUID, TempParentWorkUID, TempData)
        End Select
    End Sub

    Private Sub ProcessModifiedObjectTongue(ByVal TempWorkUID As Long, _
                                            ByVal TempObjectAddedToWorkUID As Integer, _
                                            ByRef TempObject As Object)
        ' Finds the position of the element whose WorkUID matches and puts the received object in
        ' that slot. The list keeps its order and length, and only that one entry is replaced.
        Prg.DB.Business.Tongues(General.FindObjectIndexInObjectList(Prg.DB.Business.Tongues, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectPropertyDefinition(ByVal TempWorkUID As Long, _
                                                        ByVal TempObjectAddedToWorkUID As Integer, _
                                                        ByRef TempObject As Object)
        Prg.DB.Business.PropertyDefinitions(General.FindObjectIndexInObjectList(Prg.DB.Business.PropertyDefinitions, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectPropertyGroup(ByVal TempWorkUID As Long, _
                                                   ByVal TempObjectAddedToWorkUID As Integer, _
                                                   ByRef TempObject As Object)
        Prg.DB.Business.PropertyGroups(General.FindObjectIndexInObjectList(Prg.DB.Business.PropertyGroups, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectCountry(ByVal TempWorkUID As Long, _
                                             ByVal TempObjectAddedToWorkUID As Integer, _
                                             ByRef TempObject As Object)
        Prg.DB.Business.Countries(General.FindObjectIndexInObjectList(Prg.DB.Business.Countries, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectState(ByVal TempWorkUID As Long, _
                                           ByVal TempObjectAddedToWorkUID As Integer, _
                                           ByRef TempObject As Object)
        Dim TempCountry As CountryClass = Nothing
        ' The owning country is found from the state's own WorkUID, not from the parent id. The
        ' state is then replaced inside that country's States list.
        TempCountry = Prg.DB.Business.FindCountryByStateWorkUID(TempWorkUID)
        TempCountry.States(General.FindObjectIndexInObjectList(TempCountry.States, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectBox(ByVal TempWorkUID As Long, _
                                         ByVal TempObjectAddedToWorkUID As Integer, _
                                         ByRef TempObject As Object)
        Prg.DB.Business.Boxes(General.FindObjectIndexInObjectList(Prg.DB.Business.Boxes, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectShippingLocation(ByVal TempWorkUID As Long, _
                                                      ByVal TempObjectAddedToWorkUID As Integer, _
                                                      ByRef TempObject As Object)
        Prg.DB.Business.ShippingLocations(General.FindObjectIndexInObjectList(Prg.DB.Business.ShippingLocations, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectShippingService(ByVal TempWorkUID As Long, _
                                                     ByVal TempObjectAddedToWorkUID As Integer, _
                                                     ByRef TempObject As Object)
        Prg.DB.Business.ShippingServices(General.FindObjectIndexInObjectList(Prg.DB.Business.ShippingServices, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectShippingRate(ByVal TempWorkUID As Long, _
                                                  ByVal TempObjectAddedToWorkUID As Integer, _
                                                  ByRef TempObject As Object)
        Prg.DB.Business.ShippingRates(General.FindObjectIndexInObjectList(Prg.DB.Business.ShippingRates, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    Private Sub ProcessModifiedObjectTax(ByVal TempWorkUID As Long, _
                                         ByVal TempObjectAddedToWorkUID As Integer, _
                                         ByRef TempObject As Object)
        Prg.DB.Business.Taxes(General.FindObjectIndexInObjectList(Prg.DB.Business.Taxes, "WorkUID", TempWorkUID, True)) = TempObject
    End Sub

    'RemovedObject
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, _
                                      ByVal TempWorkUID As Long, _
                                      ByVal TempParentWorkUID As Integer, _
                                      ByRef TempData As Object)
        ' The case labels must match the property names registered with AddRemovedEventMonitor. No
        ' object arrives, so each handler finds its target by WorkUID.
        Select Case TempPropertyName
            Case "BasketItems"
                ProcessRemovedObjectBasketItem(TempWorkUID, TempParentWorkUID)
            Case "Tongues"
                ProcessRemovedObjectTongue(TempWorkUID, TempParentWorkUID)
            Case "PropertyDefinitions"
                ProcessRemovedObjectPropertyDefinition(TempWorkUID, TempParentWorkUID)
            Case "PropertyGroups"
                ProcessRemovedObjectPropertyGroup(TempWorkUID, TempParentWorkUID)

            Case "Countries"
                ProcessRemovedObjectCountry(TempWorkUID, TempParentWorkUID)
            Case "States"
                ProcessRemovedObjectState(TempWorkUID, TempParentWorkUID)

            Case "Boxes"
                ProcessRemovedObjectBox(TempWorkUID, TempParentWorkUID)
            Case "ShippingLocations"
                ProcessRemovedObjectShippingLocation(TempWorkUID, TempParentWorkUID)
            Case "ShippingServices"
                ProcessRemovedObjectShippingService(TempWorkUID, TempParentWorkUID)
            Case "ShippingRates"
                ProcessRemovedObjectShippingRate(TempWorkUID, TempParentWorkUID)
            Case "Taxes"
                ProcessRemovedObjectTax(TempWorkUID, TempParentWorkUID)
        End Select
    End Sub

    Private Sub ProcessRemovedObjectBasketItem(ByVal TempWorkUID As Long, _
                                               ByVal TempObjectRemovedFromWorkUID As Integer)
        Dim TempBasketItem As Object
        Dim TempList As List(Of Object)

        ' Removals reported for another rep's basket are ignored. For the current rep, every entry
        ' with a matching WorkUID is removed.
        If TempObjectRemovedFromWorkUID = Prg.CurrentSalesRep.WorkUID Then

            SyncLock Prg.DB.Basket
                TempList = New List(Of Object)

                TempBasketItem = Nothing
                ' Matches are first copied into TempList and removed in a second loop. Removing
                ' while the For Each over Prg.DB.Basket is running would break that enumeration.
                For Each TempBasketItem In Prg.DB.Basket
                    If TempBasketItem("WorkUID") = TempWorkUID Then
                        TempList.Add(TempBasketItem)
                    End If
                Next
                For Each TempBasketItem In TempList
                    ' The basket is keyed by the WorkUID string, the same key
                    ' ProcessAddedBasketItem used, so the removal goes through that key.
                    Prg.DB.Basket.Remove(TempBasketItem("WorkUID").ToString)

                    RaiseEvent ObjectRemovedFromBasket(TempBasketItem("WorkUID"))

                Next
            End SyncLock
        End If
    End Sub

    Private Sub ProcessRemovedObjectTongue(ByVal TempWorkUID As Long, _
                                           ByVal TempObjectAddedToWorkUID As Integer)
        ' The matching object is looked up and removed from the list. Its per-object monitor is
        ' then dropped by the same "Tongue.<WorkUID>" tag used when it was added.
        Prg.DB.Business.Tongues.Remove(General.FindObjectInObjectList(Prg.DB.Business.Tongues, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "Tongue." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectPropertyDefinition(ByVal TempWorkUID As Long, _
                                                       ByVal TempObjectAddedToWorkUID As Integer)
        Prg.DB.Business.PropertyDefinitions.Remove(General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "PropertyDefinition." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectPropertyGroup(ByVal TempWorkUID As Long, _
                                                  ByVal TempObjectAddedToWorkUID As Integer)
        Prg.DB.Business.PropertyGroups.Remove(General.FindObjectInObjectList(Prg.DB.Business.PropertyGroups, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "PropertyGroup." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectCountry(ByVal TempWorkUID As Long, _
                                            ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.Countries.Remove(General.FindObjectInObjectList(Prg.DB.Business.Countries, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "Countries." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectState(ByVal TempWorkUID As Long, _
                                          ByVal TempObjectRemovedFromWorkUID As Integer)
        Dim TempCountry As CountryClass = Nothing
        ' Unlike the modified path, the country is found here from the parent WorkUID carried by
        ' the removal event.
        TempCountry = Prg.DB.Business.FindCountryByWorkUID(TempObjectRemovedFromWorkUID)
        TempCountry.States.Remove(General.FindObjectInObjectList(TempCountry.States, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "States." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectBox(ByVal TempWorkUID As Long, _
                                        ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.Boxes.Remove(General.FindObjectInObjectList(Prg.DB.Business.Boxes, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "Boxes." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectShippingLocation(ByVal TempWorkUID As Long, _
                                                     ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.ShippingLocations.Remove(General.FindObjectInObjectList(Prg.DB.Business.ShippingLocations, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "ShippingLocations." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectShippingService(ByVal TempWorkUID As Long, _
                                                    ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.ShippingServices.Remove(General.FindObjectInObjectList(Prg.DB.Business.ShippingServices, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "ShippingServices." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectShippingRate(ByVal TempWorkUID As Long, _
                                                 ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.ShippingRates.Remove(General.FindObjectInObjectList(Prg.DB.Business.ShippingRates, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "ShippingRates." & TempWorkUID.ToString, False)
    End Sub

    Private Sub ProcessRemovedObjectTax(ByVal TempWorkUID As Long, _
                                        ByVal TempObjectRemovedFromWorkUID As Integer)
        Prg.DB.Business.Taxes.Remove(General.FindObjectInObjectList(Prg.DB.Business.Taxes, "WorkUID", TempWorkUID, True))
        EventMonitorClass.RemoveMonitors(Me, "Taxes." & TempWorkUID.ToString, False)
    End Sub

    'Miscelaneous
    'SplitContainer Control

    Public Sub AddSplitContainerHandler(ByRef TempSplitContainer As SplitContainer)
        ' The same method references must be passed to RemoveSplitContainerHandler, or
        ' RemoveHandler will not detach them.
        AddHandler TempSplitContainer.Paint, AddressOf SplitContainer_Paint
        AddHandler TempSplitContainer.SizeChanged, AddressOf SplitContainer_SizeChanged
    End Sub
    Public Sub RemoveSplitContainerHandler(ByRef TempSplitContainer As SplitContainer)
        RemoveHandler TempSplitContainer.Paint, AddressOf SplitContainer_Paint
        RemoveHandler TempSplitContainer.SizeChanged, AddressOf SplitContainer_SizeChanged
    End Sub

    Private Sub SplitContainer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Invalidate followed by Update repaints at once, so the splitter middle drawn in
        ' SplitContainer_Paint follows the new size without waiting for a later paint.
        sender.Invalidate()
        sender.Update()
    End Sub

    Private Sub SplitContainer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        General.DrawSplitterMiddle(sender, e)
    End Sub

    Private Sub MinimizeSplitContainer(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flips the sender's Minimized property late-bound, so the sender must expose a writable
        ' Boolean Minimized.
        sender.Minimized = Not sender.Minimized
    End Sub

    Private Sub UserMessage(ByVal TempMessage As String) Handles Communications.UserMessage
        Me.Invoke(ObjDelegate_UserMessageDelegate, New Object() {TempMessage})
    End Sub

    Private Sub UserMessageDelegate(ByVal TempMessage As String)
        ' The server text is shown below a translated heading, with a blank line between them.
        MsgBox(Prg.Language.Translate("Message from server") & ":" & vbCrLf & vbCrLf & TempMessage)
    End Sub

    'Connection Status
    Private Sub StatusUpdated() Handles Communications.ConnectionStatusUpdated
        Me.Invoke(ObjDelegate_StatusUpdate)
    End Sub

    Private Sub StatusUpdatedDelegate()

        ' NeedLogin and NotConnected both reset to the not-connected menu state. Connecting only
        ' changes the status label. EditInitializationDB brings up the wait panel and hides the
        ' connect and login overlays.
        Select Case Communications.ConnectionStatus
            Case CommunicationsClass.eConnectionStatus.Connected
                InitialiseUIConnected()

            Case CommunicationsClass.eConnectionStatus.EditInitializationDB
                panelWait.Visible = True
                panelWait.BringToFront()
                MyConnect.Visible = False
                MyDBLogin.Visible = False

            Case CommunicationsClass.eConnectionStatus.Connecting
                lStatus.Text = Prg.Language.Translate("Connecting")

            Case CommunicationsClass.eConnectionStatus.NeedLogin
                InitialiseUINotConnected()

            Case CommunicationsClass.eConnectionStatus.NotConnected
                InitialiseUINotConnected()
        End Select
    End Sub

    'Show EditInitDBInput
    Public Sub ShowEditInitDBInput()
        Me.Invoke(ObjDelegate_ShowEditInitDB)
    End Sub

    Private Sub ShowEditInitDB()
        Dim TempFInitDBInfos As New fInitDBInfos
        Dim TempResult As DialogResult

        ' OK passes the business to SetDBInitInfos. Any other result shows a message, disconnects
        ' the client and puts the menus back in the not-connected state.
        TempResult = TempFInitDBInfos.ShowDialog()

        If TempResult = Windows.Forms.DialogResult.OK Then
            Prg.DB.SetDBInitInfos(Prg.DB.Business)
        Else
            MsgBox(Prg.Language.Translate("[DatabaseInitialisationCanceled]"))
            Prg.Client.Disconnect()
            InitialiseUINotConnected()
        End If

    End Sub

    'DBReady
    Public Sub DBReady()
        Me.Invoke(ObjDelegate_DBReadyDelegate)
    End Sub

    Private Sub DBReadyDelegate()

    End Sub

    'DBBusinessReady
    Public Sub DBBusinessReady() Handles DB.GotBusiness
        ' The flag is set only after Invoke returns, and Invoke waits for DBBusinessReadyDelegate
        ' to finish, so a second GotBusiness arriving later finds it True and does nothing.
        If InitialisedBusiness = False Then
            Me.Invoke(ObjDelegate_DBBusinessReadyDelegate)
            InitialisedBusiness = True
        End If
    End Sub

    Private Sub DBBusinessReadyDelegate()
        ' The menu must exist before AddMonitors runs, because monitor callbacks and the ShowXxx
        ' handlers reach sections through MyFlowMenu. The wait panel is hidden last, once the menu
        ' is on view.
        InitialiseFlowMenu()
        MyFlowMenu.Visible = True
        AddMonitors()
        panelWait.Visible = False
    End Sub

    'DBDisconnected
    Public Sub DBDisconnected() Handles DB.DBDisconnected
        Me.Invoke(ObjDelegate_DBDisconnectedDelegate)
    End Sub

    Private Sub DBDisconnectedDelegate()
        ' ProgramEnded is set before the prompt. Yes restarts the application; No runs
        ' EndDelegate, which ends the process.
        Prg.ProgramEnded = True
        If (MsgBox(Prg.Language.Translate("Connection to database has been lost, the POS needs to restart. Do you want to restart the POS? (Make sure that the Database has been restarted before clicking yes)"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            Application.Restart()
        Else
            ' This code already runs on the form's thread, so this Invoke calls EndDelegate
            ' directly and synchronously.
            Me.Invoke(ObjDelegate_EndDelegate)
        End If
    End Sub

    Private Sub EndDelegate()
        Prg.ProgramEnded = True
        End
    End Sub
    'Reconnect
    Private Sub ReconnectHandler() Handles UI.UIReconnect
        ' Drops the current connection, returns the menu to its not-connected state, stops
        ' TimerConnect and connects again with two empty arguments, the same call the Connect menu
        ' item makes.
        Prg.Client.Disconnect()
        InitialiseUINotConnected()
        TimerConnect.Enabled = False
        Communications.Connect("", "")
    End Sub

    'ShowRequests
    Private Sub ShowSectionHandler(ByVal TempSectionNames As List(Of String)) Handles UI.ShowSection
        Dim TempSectionName As String

        ' The list is a path of section names and must hold at least one. The first name is
        ' selected and removed from the caller's own list, and any remaining names go to that
        ' section. For example {"Manage","Stores"} selects Manage and then calls its ShowSection
        ' with {"Stores"}.
        TempSectionName = TempSectionNames(0)
        MyFlowMenu.SelectButton(TempSectionName)
        TempSectionNames.RemoveAt(0)
        If TempSectionNames.Count > 0 Then
            MyFlowMenu.Item(TempSectionName).ShowSection(TempSectionNames)
        End If

    End Sub

    Private Sub ShowInvoiceHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowInvoice
        ' The Show handlers all select the section first and then cast the Item with that key to
        ' the expected control type. They need MyFlowMenu to have been built, and each key must
        ' match a button added in InitialiseFlowMenu.
        MyFlowMenu.SelectButton("Invoices")

        Dim TempInvoice As conInvoices = MyFlowMenu.Item("Invoices")

        TempInvoice.ShowInvoice(TempData, TempShowTab)
    End Sub

    Private Sub ShowPurchaseHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowPurchase
        MyFlowMenu.SelectButton("Purchases")

        Dim TempPurchase As conPurchases = MyFlowMenu.Item("Purchases")

        TempPurchase.ShowPurchase(TempData, TempShowTab)
    End Sub

    Private Sub ShowPersonHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowPerson
        MyFlowMenu.SelectButton("People")

        Dim TempPeople As conPeople = MyFlowMenu.Item("People")

        TempPeople.ShowPerson(TempData, TempShowTab)
    End Sub

    Private Sub ShowProductHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowProduct
        MyFlowMenu.SelectButton("Products")

        Dim TempProducts As conProducts = MyFlowMenu.Item("Products")

        TempProducts.ShowProduct(TempData, TempShowTab)
    End Sub

    Private Sub ShowStoreHandler(ByRef TempData As Object) Handles UI.ShowStore
        MyFlowMenu.SelectButton("Manage")

        Dim TempManagement As conManagement = MyFlowMenu.Item("Manage")

        ' Stores and sales reps both open in the Manage section, through different methods on the
        ' same conManagement control.
        TempManagement.ShowStore(TempData)
    End Sub

    Private Sub ShowSalesRepHandler(ByRef TempData As Object) Handles UI.ShowSalesRep
        MyFlowMenu.SelectButton("Manage")

        Dim TempManagement As conManagement = MyFlowMenu.Item("Manage")

        TempManagement.ShowSalesRep(TempData)
    End Sub

    Private Sub ShowSupplierHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowSupplier
        MyFlowMenu.SelectButton("Suppliers")

        Dim TempSuppliers As conSuppliers = MyFlowMenu.Item("Suppliers")

        TempSuppliers.ShowSupplier(TempData, TempShowTab)
    End Sub

    Private Sub ShowWebOrderHandler(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True) Handles UI.ShowWebOrder
        MyFlowMenu.SelectButton("POS")

        Dim TempPOS As conPOS = MyFlowMenu.Item("POS")

        ' Web orders open in the POS section. TempData is converted with CStr before being passed
        ' on.
        TempPOS.ShowWebOrder(CStr(TempData), TempShowTab)
    End Sub

    ''' <summary>
    ''' A picker (e.g. add a sales rep from the basket) shows the basket with its own action buttons.
    ''' </summary>
    Private Sub ShowBasketHandler(ByRef CallerControl As System.Windows.Forms.Control, ByRef TempActionButtons As List(Of DataButton), ByRef TempFilterBasketItemTypes As List(Of String), ByRef TempExcludeWorkUIDs As List(Of Long)) Handles UI.ShowBasket
        ' Selects the basket section and sets it up with the caller's action buttons, the item
        ' types to show and the WorkUIDs to leave out.
        MyFlowMenu.SelectButton("Basket")
        CType(MyFlowMenu.Item("Basket"), conBasket).Initialise(TempActionButtons, TempFilterBasketItemTypes, TempExcludeWorkUIDs)
    End Sub

    Private Sub BasketActionDone_Click()


    End Sub


    'MsgBox

    Private Sub ShowMsgBoxHandler(ByVal TempText As String, ByVal TempEvent As Object, ByRef TempControlToInvoke As System.Windows.Forms.Control, ByRef TempOKRoutine As Object, ByRef TempCancelRoutine As Object) Handles UI.ShowMsgBox
        ' The message box is an overlay docked to fill the form and brought to the front. It
        ' closes through the CloseMe event, which CloseMsgBox handles.
        Dim TempConMsgBox As New conMsgBox(TempText, TempEvent, TempControlToInvoke, TempOKRoutine, TempCancelRoutine)
        TempConMsgBox.Dock = DockStyle.Fill
        Me.Controls.Add(TempConMsgBox)
        AddHandler TempConMsgBox.CloseMe, AddressOf CloseMsgBox
        TempConMsgBox.BringToFront()
    End Sub

    Private Sub CloseMsgBox(ByRef TempMsgBox As conMsgBox)
        ' Removes the overlay from the form and detaches the handler added in ShowMsgBoxHandler,
        ' so the form keeps no event link to the closed box.
        Me.Controls.Remove(TempMsgBox)
        RemoveHandler TempMsgBox.CloseMe, AddressOf CloseMsgBox
    End Sub

    'Keyboard Shortcuts
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True tells WinForms the key was handled and stops further processing. Only the
        ' listed keys keep True; any other key and, when preview is disabled, Enter return False.
        Dim ReturnValue As Boolean = True
        If (keyData And Keys.Control) = Keys.Control Then
        End If
        Select Case keyData
            Case Keys.Sleep, Keys.Pause
                If DebugMode = True Then
                    ' Pause or Sleep opens the event monitor window and a new object viewer, but
                    ' only while DebugMode is True.
                    fDebugEventMonitorClass.Show()
                    Dim TempDebugObjectViewer As New fDebugObjectViewer(1)
                    TempDebugObjectViewer.Show()
                End If
            Case Keys.F5
                ' The function keys select sections by name, and only once the menu exists; before
                ' the business is ready they are accepted and do nothing else.
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("POS")
            Case Keys.F6
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("People")
            Case Keys.F7
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("Products")
            Case Keys.F8
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("Services")
            Case Keys.F9
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("Schedule")
            Case Keys.F12
                If Not IsNothing(MyFlowMenu) Then MyFlowMenu.SelectButton("Manage")
            Case Keys.Enter
                If TempPreviewKeyEnabled Then


                Else
                    ReturnValue = False
                End If
            Case Else
                ReturnValue = False

        End Select

        Return ReturnValue
    End Function

    Private Sub fMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Prg.ProgramEnded = True
    End Sub

    'Form Control Events
    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form is hidden, with the wait cursor, while Prg.Initialise runs. The message pump
        ' runs before and after it so pending window messages are handled.
        Me.Cursor = Cursors.WaitCursor
        Me.Visible = False
        Application.DoEvents()


        Prg.Initialise()

        picLogo.Visible = True

        ' The wait panel fills the form and sits on top, and the main panel stays hidden until
        ' InitialiseFlowMenu shows it.
        panelWait.Dock = DockStyle.Fill
        panelWait.BringToFront()

        panelMain.Visible = False
        panelMain.Dock = DockStyle.Fill

        Application.DoEvents()

        ' Communications has to be assigned here for its WithEvents handlers to bind, and it is
        ' given the program's UI object.
        Communications = Prg.Communications
        Communications.SetUI(Prg.UI)

        'Initialise
        Initialise()

        ' Reassigns the WithEvents field after Prg.Initialise, so the UI handlers bind to whatever
        ' Prg.UI now holds. The form is then registered as the main form.
        UI = Prg.UI
        UI.SetMainForm(Me)
        ' Calls the tick handler once by hand so the clock label is filled before the timer's
        ' first tick.
        timerDateTime_Tick(timerDateTime, New EventArgs)
        timerDateTime.Enabled = True

        Dim Shown As Boolean = False
        Dim j As Integer = 0
        ' Tries up to 1000 times to make the form visible, ignoring exceptions and pumping
        ' messages after each try. If every try fails, loading carries on anyway.
        While Shown = False And j < 1000
            Try
                Me.Visible = True
                Shown = True
            Catch ex As Exception

            End Try
            j += 1
            Application.DoEvents()
        End While

        Application.DoEvents()

        ' The saved window position is restored before the wait panel is hidden and the cursor
        ' reset.
        General.LoadFormPosition(Me, True, False)

        Application.DoEvents()
        panelWait.Visible = False

        Me.Cursor = Cursors.Default

        ' With no command line, the connect overlay is shown and started only when AutoConnect is
        ' set. Otherwise the text before the first comma and the text after it become Connect's
        ' two arguments, so "a,b,c" gives "a" and "b,c".
        If Command() = "" Then
            If Prg.Client.AutoConnect = True Then

                MyConnect.Initialise()
                MyConnect.Visible = True
                MyConnect.BringToFront()

                MyConnect.StartConnections()
            End If
        Else
            Communications.Connect(Command().Substring(0, Command().IndexOf(",")), Command().Substring(Command().IndexOf(",") + 1))
        End If


        '-- folders

        If Directory.Exists(Prg.Settings.DataPath & "Temp") = False Then
            ' DataPath is joined directly to "Temp", so it must already end with a path separator.
            ' A warning text file is written into the folder once, if it is missing.
            Directory.CreateDirectory(Prg.Settings.DataPath & "Temp")
        End If

        If File.Exists(Prg.Settings.DataPath & "Temp\WARNING All files from this folder will be deleted.txt") = False Then
            General.SaveBinaryFile(Prg.Settings.DataPath & "Temp\WARNING All files from this folder will be deleted.txt", "Files contained in this folder will be deleted after the POS closes.", False)
        End If

        If DebugMode = True Then
        End If

    End Sub

    Private Sub fMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The connection is closed and pending requests cleared before the position is saved. A
        ' minimized window is first restored to normal, so the saved position is that of a normal
        ' window.
        Prg.Client.Disconnect()
        Communications.ClearRequests()
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Application.DoEvents()
        General.SaveFormPosition(Me, True)
        ' Temporary files are deleted last, after the window position has been stored.
        Prg.DeleteTempFiles()
    End Sub

    Private Sub fMain_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Hides the menu while the user drags to resize and shows it again when the drag ends.
        ' Both handlers do nothing while the menu has not been built.
        If Not IsNothing(MyFlowMenu) Then
            MyFlowMenu.Visible = False
        End If
    End Sub

    Private Sub fMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If Not IsNothing(MyFlowMenu) Then
            MyFlowMenu.Visible = True
        End If
    End Sub

    'Menu
    Private Sub mConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConnect.Click
        ' The connection state is read from the menu text, so this comparison must use the same
        ' translated "&Connect" string that InitialiseUINotConnected sets.
        If mConnect.Text = Prg.Language.Translate("&Connect") Then
            TimerConnect.Enabled = False
            Communications.Connect("", "")
        Else
            Prg.Client.Disconnect()
            InitialiseUINotConnected()
        End If
    End Sub

    Private Sub mConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConfigure.Click
        ' TimerConnect is stopped before the modal configuration dialog opens.
        TimerConnect.Enabled = False
        fConfigure.ShowDialog()
    End Sub

    Private Sub mSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSettings.Click
        ' The default fSettings instance is filled with the current styles. On OK, only values
        ' that changed are written back, and then all settings are saved.
        fSettings.comboMainButtons.SelectedIndex = UI.MainMenuButtonsStyle
        fSettings.comboManagementButtons.SelectedIndex = UI.ManagementMenuButtonsStyle
        ' A VB True converts to -1, so negating a stored style of 1 gives -1 and ticks the box,
        ' while 0 leaves it unticked.
        fSettings.chCompactManagementStores.Checked = -UI.ManagementStoresCompactStyle
        fSettings.comboPeopleButtons.SelectedIndex = UI.PeopleMenuButtonsStyle
        fSettings.comboInvoicesButtons.SelectedIndex = UI.InvoicesMenuButtonsStyle
        fSettings.comboProductsButtons.SelectedIndex = UI.ProductsMenuButtonsStyle
        fSettings.comboPurchasesButtons.SelectedIndex = UI.PurchasesMenuButtonsStyle
        fSettings.comboPOSButtons.SelectedIndex = UI.POSMenuButtonsStyle
        fSettings.ShowDialog()

        If fSettings.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not fSettings.comboMainButtons.SelectedIndex = UI.MainMenuButtonsStyle Then
                UI.MainMenuButtonsStyle = fSettings.comboMainButtons.SelectedIndex
            End If

            If Not fSettings.comboManagementButtons.SelectedIndex = UI.ManagementMenuButtonsStyle Then
                UI.ManagementMenuButtonsStyle = fSettings.comboManagementButtons.SelectedIndex
            End If

            ' CInt of the checkbox gives -1 or 0 and is compared with the negated stored style.
            ' Math.Abs then stores 1 or 0, so ticking with a stored 0 writes 1.
            If Not CInt(fSettings.chCompactManagementStores.Checked) = -UI.ManagementStoresCompactStyle Then
                UI.ManagementStoresCompactStyle = Math.Abs(CInt(fSettings.chCompactManagementStores.Checked))
            End If

            If Not fSettings.comboPeopleButtons.SelectedIndex = UI.PeopleMenuButtonsStyle Then
                UI.PeopleMenuButtonsStyle = fSettings.comboPeopleButtons.SelectedIndex
            End If

            If Not fSettings.comboProductsButtons.SelectedIndex = UI.ProductsMenuButtonsStyle Then
                UI.ProductsMenuButtonsStyle = fSettings.comboProductsButtons.SelectedIndex
            End If

            If Not fSettings.comboPurchasesButtons.SelectedIndex = UI.PurchasesMenuButtonsStyle Then
                UI.PurchasesMenuButtonsStyle = fSettings.comboPurchasesButtons.SelectedIndex
            End If

            If Not fSettings.comboInvoicesButtons.SelectedIndex = UI.InvoicesMenuButtonsStyle Then
                UI.InvoicesMenuButtonsStyle = fSettings.comboInvoicesButtons.SelectedIndex
            End If

            If Not fSettings.comboPOSButtons.SelectedIndex = UI.POSMenuButtonsStyle Then
                UI.POSMenuButtonsStyle = fSettings.comboPOSButtons.SelectedIndex
            End If

            Prg.Settings.Save(Prg.SettingObjects, "")

        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Opens the error list kept by Prg.ErrorManager.
        Prg.ErrorManager.ShowErrors()
    End Sub

    Private Sub mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExit.Click
        Me.Close()
    End Sub

    'Timer
    Private Sub timerDateTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerDateTime.Tick
        ' The label shows the long date and the short time joined by " - ", refreshed on each tick
        ' of timerDateTime and once at load.
        lTime.Text = FormatDateTime(Now, DateFormat.LongDate) & " - " & FormatDateTime(Now, DateFormat.ShortTime)
    End Sub

End Class
