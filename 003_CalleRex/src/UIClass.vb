''' <summary>
''' UIClass is the central relay between the main form, the database class and the rest of the user
''' interface, so screens subscribe to its events instead of to one another. The UIShow*, UIAdd* and
''' similar methods fetch an object from DB where needed and raise a Show or Add event for listeners
''' to display it. Events from DB and from the main form are re-raised unchanged. SetMainForm and
''' SetDBClass must run before the forwarding and data methods, because MainForm and DB start as
''' Nothing. The Edit region locks a record, opens a conEditorContainer for it, and on OK or Cancel
''' closes the editor, saves and unlocks.
''' </summary>
Public Class UIClass

    ''' <summary>
    ''' Prefix for every settings key, so GetSettings writes keys such as
    ''' "[UIClass][MainMenuButtonsStyle]" and SetSettings matches the same strings.
    ''' </summary>
    Public Shared ClassName As String = "[UIClass]"

    ''' <summary>
    ''' Target of the forwarding methods (ShowForm, DBReady, RequestSalesRepPassword and the split
    ''' container handlers); calling any of them before SetMainForm throws a NullReferenceException.
    ''' </summary>
    Public MainForm As fMain = Nothing

    ''' <summary>
    ''' Second WithEvents reference to the same form, so its ObjectAddedToBasket and
    ''' ObjectRemovedFromBasket events reach the handlers below; SetMainForm assigns it together
    ''' with MainForm.
    ''' </summary>
    Private WithEvents MainFormEvent As fMain
    ''' <summary>
    ''' Declared WithEvents so its GotObject, ObjectAdded and ObjectRemoved events are relayed; it
    ''' is also used for data requests and record locks, and it stays Nothing until SetDBClass.
    ''' </summary>
    Private WithEvents DB As DBClass = Nothing

    Public Event MenuButtonsStyleChanged(ByVal TempItem As eMenuButtonsItem, TempNewStyle As eMenuButtonsStyles)
    Public Event CompactStyleChanged(ByVal TempItem As eMenuButtonsItem, TempNewStyle As eMenuButtonsStyles)
    ''' <summary>
    ''' GotObject, ObjectAdded and ObjectRemoved are re-raised from DB events, the basket events
    ''' come from the main form, and the remaining events are raised by the public methods of this
    ''' class.
    ''' </summary>
    Public Event GotObject(ByRef TempList As Collection)
    Public Event AddProductToInvoice(ByVal TempWorkUID As Object)
    Public Event AddPersonToInvoice(ByVal TempWorkUID As Long)
    Public Event AddWebOrderToInvoice(ByVal TempWebOrder As DBClasses.WebOrderClass)
    Public Event ShowSalesRep(ByRef TempData As Object)
    Public Event ShowStore(ByRef TempData As Object)
    Public Event ShowPerson(ByRef TempData As Object, ByVal TempShowObjectTab As Boolean)
    Public Event ShowProduct(ByRef TempData As Object, ByVal TempShowObjectTab As Boolean)
    Public Event ShowInvoice(ByRef TempData As Object)
    Public Event ShowPurchase(ByRef TempData As Object)
    Public Event ShowSupplier(ByRef TempData As Object, ByVal TempShowObjectTab As Boolean)
    Public Event ShowWebOrder(ByRef TempData As Object, ByVal TempShowObjectTab As Boolean)
    Public Event ShowProductSearchResults(ByRef TempData As Object)
    Public Event ShowPersonSearchResults(ByRef TempData As Object)
    Public Event ShowBasket(ByRef CallerControl As Control, ByRef TempActionButton As List(Of DataButton), ByRef TempFilterBasketItemTypes As List(Of String), ByRef TempExcludeWorkUIDs As List(Of Long))
    Public Event EditModeChanged(ByVal TempEnabled As Boolean)
    Public Event ObjectAdded(ByVal TempItem As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempAddedToObjectWorkUID As Integer)
    Public Event ObjectRemoved(ByVal TempItem As String, ByVal TempWorkUID As Long, ByVal TempRemovedFromObjectWorkUID As Integer)
    Public Event UIReconnect()
    Public Event ObjectAddedToBasket(ByVal TempWorkUID As Long)
    Public Event ObjectRemovedFromBasket(ByVal TempWorkUID As Long)
    Public Event RemovedWebOrder(ByVal TempOrderNumber As String)
    Public Event ShowSection(ByVal TempSectionNames As List(Of String))
    ''' <summary>
    ''' Carries the control and the OK and Cancel routines, so the listener can call back on the
    ''' caller's own control once the user answers.
    ''' </summary>
    Public Event ShowMsgBox(ByVal TempText As String, ByVal TempEvent As Object, ByRef TempControlToInvoke As Control, ByRef TempOKRoutine As Object, ByRef TempCancelRoutine As Object)

#Region "Properties"

    Private _MainMenuButtonsStyle As eMenuButtonsStyles
    Private _ManagementMenuButtonsStyle As eMenuButtonsStyles
    Private _ManagementStoresCompactStyle As eCompactStyles

    Private _PeopleMenuButtonsStyle As eMenuButtonsStyles
    Private _ProductsMenuButtonsStyle As eMenuButtonsStyles
    Private _InvoicesMenuButtonsStyle As eMenuButtonsStyles
    Private _POSMenuButtonsStyle As eMenuButtonsStyles
    Private _PurchasesMenuButtonsStyle As eMenuButtonsStyles

    ''' <summary>
    ''' Each style setter stores the value and raises MenuButtonsStyleChanged with its own menu
    ''' item. The event fires on every assignment, including those made by SetSettings, even when
    ''' the value is unchanged.
    ''' </summary>
    Public Property MainMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _MainMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _MainMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.Main, value)
        End Set
    End Property
    Public Property ManagementMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _ManagementMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _ManagementMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.Management, value)
        End Set
    End Property
    ''' <summary>
    ''' Unlike the menu styles, this setter raises CompactStyleChanged and passes
    ''' eCompactItem.ManagementStores as the item.
    ''' </summary>
    Public Property ManagementStoresCompactStyle() As eCompactStyles
        Get
            Return _ManagementStoresCompactStyle
        End Get
        Set(ByVal value As eCompactStyles)
            _ManagementStoresCompactStyle = value
            RaiseEvent CompactStyleChanged(eCompactItem.ManagementStores, value)
        End Set
    End Property
    Public Property PeopleMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _PeopleMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _PeopleMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.People, value)
        End Set
    End Property
    Public Property ProductsMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _ProductsMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _ProductsMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.Products, value)
        End Set
    End Property
    Public Property InvoicesMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _InvoicesMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _InvoicesMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.Invoices, value)
        End Set
    End Property
    Public Property PurchasesMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _PurchasesMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _PurchasesMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.Purchases, value)
        End Set
    End Property
    Public Property POSMenuButtonsStyle() As eMenuButtonsStyles
        Get
            Return _POSMenuButtonsStyle
        End Get
        Set(ByVal value As eMenuButtonsStyles)
            _POSMenuButtonsStyle = value
            RaiseEvent MenuButtonsStyleChanged(eMenuButtonsItem.POS, value)
        End Set
    End Property

    ''' <summary>
    ''' Identifies which menu a style event refers to; Services and Planner have no style property
    ''' in this class.
    ''' </summary>
    Public Enum eMenuButtonsItem
        Main
        POS
        Invoices
        People
        Products
        Services
        Planner
        Management
        Purchases
    End Enum
    Public Enum eMenuButtonsStyles
        Normal
        Small
        SmallIcon
    End Enum

    Public Enum eCompactStyles
        Normal
        Small
    End Enum
    Public Enum eCompactItem
        ManagementStores = 61
    End Enum
    ''' <summary>
    ''' Reported to callers of StartEdit through its ByRef TempError parameter.
    ''' </summary>
    Public Enum eEditError
        NoError
        CouldNotLockItem
        BDRequestError
    End Enum

#End Region

#Region "Settings"
    ''' <summary>
    ''' Appends eight key and value pairs to the two parallel lists. CStr turns each enum into its
    ''' integer text, so SmallIcon is stored as "2".
    ''' </summary>
    Public Sub GetSettings(ByRef TempIndex As List(Of String), ByRef TempValue As List(Of String))
        'UI
        TempIndex.Add(ClassName & "[MainMenuButtonsStyle]") : TempValue.Add(CStr(MainMenuButtonsStyle))
        TempIndex.Add(ClassName & "[ManagementMenuButtonsStyle]") : TempValue.Add(CStr(ManagementMenuButtonsStyle))
        TempIndex.Add(ClassName & "[ManagementStoresCompactStyle]") : TempValue.Add(CStr(ManagementStoresCompactStyle))
        TempIndex.Add(ClassName & "[PeopleMenuButtonsStyle]") : TempValue.Add(CStr(PeopleMenuButtonsStyle))
        TempIndex.Add(ClassName & "[ProductsMenuButtonsStyle]") : TempValue.Add(CStr(ProductsMenuButtonsStyle))
        TempIndex.Add(ClassName & "[InvoicesMenuButtonsStyle]") : TempValue.Add(CStr(InvoicesMenuButtonsStyle))
        TempIndex.Add(ClassName & "[POSMenuButtonsStyle]") : TempValue.Add(CStr(POSMenuButtonsStyle))
        TempIndex.Add(ClassName & "[PurchasesMenuButtonsStyle]") : TempValue.Add(CStr(PurchasesMenuButtonsStyle))
    End Sub
    ''' <summary>
    ''' Expects a flat list in which each key is followed directly by its value. For
    ''' {"[UIClass][POSMenuButtonsStyle]", "1"}, the first pass matches no case and remembers the
    ''' key. The second pass matches it, sets POSMenuButtonsStyle to 1 through Val, and the setter
    ''' raises its event. Unknown keys and values with no key before them are skipped.
    ''' </summary>
    Public Sub SetSettings(ByVal TempList As List(Of String))
        Dim tmpVar As String
        Dim tmpTitle As String = ""

        For Each tmpVar In TempList
            ' tmpTitle holds the key read on the previous pass, so each Case assigns the current
            ' item as that key's value.
            Select Case tmpTitle
                Case ClassName & "[MainMenuButtonsStyle]" : MainMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[ManagementMenuButtonsStyle]" : ManagementMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[ManagementStoresCompactStyle]" : ManagementStoresCompactStyle = Val(tmpVar)
                Case ClassName & "[ProductsMenuButtonsStyle]" : ProductsMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[InvoicesMenuButtonsStyle]" : InvoicesMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[PeopleMenuButtonsStyle]" : PeopleMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[POSMenuButtonsStyle]" : POSMenuButtonsStyle = Val(tmpVar)
                Case ClassName & "[PurchasesMenuButtonsStyle]" : PurchasesMenuButtonsStyle = Val(tmpVar)
            End Select
            ' Cleared on every pass so a value is used only once and never carries over to the
            ' item after it.
            tmpTitle = ""
            If tmpVar = ClassName & "[MainMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[ManagementMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[ManagementStoresCompactStyle]" Or _
               tmpVar = ClassName & "[InvoicesMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[ProductsMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[PeopleMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[POSMenuButtonsStyle]" Or _
               tmpVar = ClassName & "[PurchasesMenuButtonsStyle]" Then tmpTitle = tmpVar
        Next
    End Sub

    ''' <summary>
    ''' The parameter is a plain Form but both fields are fMain, so the implicit conversion fails at
    ''' run time if another form type is passed.
    ''' </summary>
    Public Sub SetMainForm(ByRef TempMainForm As Form)
        MainForm = TempMainForm
        MainFormEvent = MainForm
    End Sub

    Public Sub SetDBClass(ByRef TempDB As DBClass)
        DB = TempDB
    End Sub

#End Region

    ''' <summary>
    ''' Walks every control found under TempControl and passes each one whose runtime type name is
    ''' exactly "SplitContainer" to the SplitContainer overload. Subclasses with other type names
    ''' are not matched. The call on an Object variable is late bound, so the overload is chosen at
    ''' run time.
    ''' </summary>
    Public Sub AddSplitContainerHandler(ByRef TempControl As Control)
        Dim tmpVar As Object
        Dim tmpCol As Collection = Nothing

        ' tmpCol starts as Nothing and is iterated right after this call, so the helper must
        ' supply the collection.
        General.ObjectGetAllControls(TempControl, tmpCol)
        For Each tmpVar In tmpCol
            If tmpVar.gettype.name = "SplitContainer" Then AddSplitContainerHandler(tmpVar)
        Next
    End Sub
    Public Sub AddSplitContainerHandler(ByRef TempSplitContainer As SplitContainer)
        MainForm.AddSplitContainerHandler(TempSplitContainer)
    End Sub
    ''' <summary>
    ''' Mirror of AddSplitContainerHandler, with the same type name match, for detaching the main
    ''' form's handlers.
    ''' </summary>
    Public Sub RemoveSplitContainerHandler(ByRef TempControl As Control)
        Dim tmpVar As Object
        Dim tmpCol As Collection = Nothing

        General.ObjectGetAllControls(TempControl, tmpCol)
        For Each tmpVar In tmpCol
            If tmpVar.gettype.name = "SplitContainer" Then RemoveSplitContainerHandler(tmpVar)
        Next
    End Sub
    Public Sub RemoveSplitContainerHandler(ByRef TempSplitContainer As SplitContainer)
        MainForm.RemoveSplitContainerHandler(TempSplitContainer)
    End Sub

    ''' <summary>
    ''' The global flag is set before the event is raised, so listeners that read Prg.EditMode
    ''' during the event already see the new state.
    ''' </summary>
    Public Sub SetEditMode(ByVal TempEnabled As Boolean)
        Prg.EditMode = TempEnabled
        RaiseEvent EditModeChanged(TempEnabled)
    End Sub

    ''' <summary>
    ''' Connecte à nouveau à la base de données.
    ''' </summary>
    Public Sub Reconnect()
        ' Reconnecting is left to whoever handles UIReconnect; this method only signals it.
        RaiseEvent UIReconnect()
    End Sub

    Public Sub StartFlowEdit(ByRef TempControl As Control, ByRef TempObject As Object)
        Dim tmpFlowMenu As conFlowMenu = Nothing

        ' The control must sit inside a conFlowMenu, matched by the full type name
        ' "CalleRex.conFlowMenu"; the result is used without a check.
        tmpFlowMenu = General.FindParentByType(TempControl, "CalleRex.conFlowMenu")
        tmpFlowMenu.ProcessEdit(TempObject, TempControl)
    End Sub
    ''' <summary>
    ''' Uses the same enclosing conFlowMenu lookup as StartFlowEdit; the list and the calling
    ''' control are handed to its list viewer.
    ''' </summary>
    Public Sub ShowFlowList(ByRef TempControl As Control, ByRef TempList As List(Of String))
        Dim tmpFlowMenu As conFlowMenu = Nothing

        tmpFlowMenu = General.FindParentByType(TempControl, "CalleRex.conFlowMenu")
        tmpFlowMenu.ShowListViewer(TempList, TempControl)
    End Sub
    Public Sub ShowPictureImporter(ByRef TempControl As Control, ByRef TempAddPictureRoutine As Object)
        Dim tmpFlowMenu As conFlowMenu = Nothing

        tmpFlowMenu = General.FindParentByType(TempControl, "CalleRex.conFlowMenu")
        tmpFlowMenu.ShowPictureImporter(TempControl, TempAddPictureRoutine)
    End Sub
    Public Sub ProcessRemovedWebOrder(ByVal TempOrderNumber As String)
        RaiseEvent RemovedWebOrder(TempOrderNumber)
    End Sub
    ''' <summary>
    ''' Relays basket changes made in the main form to every subscriber of this class.
    ''' </summary>
    Private Sub ObjectAddedToBasketHandler(ByVal TempWorkUID As Long) Handles MainFormEvent.ObjectAddedToBasket
        RaiseEvent ObjectAddedToBasket(TempWorkUID)
    End Sub
    Private Sub ObjectRemovedFromBasketHandler(ByVal TempWorkUID As Long) Handles MainFormEvent.ObjectRemovedFromBasket
        RaiseEvent ObjectRemovedFromBasket(TempWorkUID)
    End Sub

    Public Sub UIShowProductSearchResults(ByRef TempData As Object)
        RaiseEvent ShowProductSearchResults(TempData)
    End Sub
    Public Sub UIShowPersonSearchResults(ByRef TempData As Object)
        RaiseEvent ShowPersonSearchResults(TempData)
    End Sub

    ''' <summary>
    ''' Turns the ParamArray into a list and raises ShowSection; for example,
    ''' UIShowSection("Management", "Stores") raises it with a two-item list.
    ''' </summary>
    Public Sub UIShowSection(ByVal ParamArray TempSectionNames() As String)
        Dim tmpList As New List(Of String)

        tmpList = General.ArrayStringToList(TempSectionNames)
        RaiseEvent ShowSection(tmpList)
    End Sub

    ''' <summary>
    ''' Walks a section path one level at a time. For {"Management", "Stores"} it selects the
    ''' "Management" button, leaves {"Stores"} in the list and hands that to the "Management"
    ''' child's ShowSection. The caller's list is shortened in place. An empty list throws at index
    ''' 0.
    ''' </summary>
    Public Sub UIShowSection(ByVal TempSectionNames As List(Of String), ByRef TempFlowMenu As conFlowMenu)
        Dim tmpSectionName As String

        tmpSectionName = TempSectionNames(0)
        TempFlowMenu.SelectButton(tmpSectionName)
        TempSectionNames.RemoveAt(0)
        If TempSectionNames.Count > 0 Then TempFlowMenu(tmpSectionName).ShowSection(TempSectionNames)
    End Sub

    ''' <summary>
    ''' The fetched sales rep is raised even when it is Nothing, unlike UIShowProduct and
    ''' UIShowSupplier, which check first.
    ''' </summary>
    Public Sub UIShowSalesRep(ByVal TempWorkUID As Long)
        Dim tmpSalesRep As Object = Nothing

        tmpSalesRep = DB.ProcessDataRequestGetSalesRep(TempWorkUID)
        RaiseEvent ShowSalesRep(tmpSalesRep)
    End Sub
    Public Sub UIShowStore(ByVal TempWorkUID As Long)
        Dim tmpStore As DBClasses.StoreClass = Nothing

        tmpStore = DB.ProcessDataRequestGetStore(TempWorkUID)
        RaiseEvent ShowStore(tmpStore)
    End Sub
    Public Sub UIShowPerson(ByVal TempWorkUID As Long, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpPerson As DBClasses.PersonClass = Nothing

        tmpPerson = DB.ProcessDataRequestGetPerson(TempWorkUID)
        RaiseEvent ShowPerson(tmpPerson, TempShowTab)
    End Sub
    ''' <summary>
    ''' Looks up by string ID in two steps: GetObjectFromID finds the record to get its WorkUID,
    ''' then the full person is requested by WorkUID. Only the first result is checked; a miss shows
    ''' a translated message.
    ''' </summary>
    Public Sub UIShowPerson(ByVal TempID As String, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpPerson As DBClasses.PersonClass = Nothing
        Dim tmpWorkUID As Long = -1

        tmpPerson = DB.GetObjectFromID("Person", TempID)
        If IsNothing(tmpPerson) = False Then
            tmpPerson = DB.ProcessDataRequestGetPerson(tmpPerson.WorkUID)
            RaiseEvent ShowPerson(tmpPerson, TempShowTab)
        Else
            MsgBox(Prg.Language.Translate("This person's informations could not be found."))
        End If
    End Sub
    Public Sub UIShowProduct(ByVal TempWorkUID As Long, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpProduct As DBClasses.ProductClass = Nothing

        tmpProduct = DB.ProcessDataRequestGetProduct(TempWorkUID)
        If IsNothing(tmpProduct) = False Then
            RaiseEvent ShowProduct(tmpProduct, TempShowTab)
        Else
            MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
        End If
    End Sub
    ''' <summary>
    ''' Same two-step lookup as UIShowPerson by ID, but a missing ID is logged through the error
    ''' manager instead of being shown to the user.
    ''' </summary>
    Public Sub UIShowProduct(ByVal TempID As String, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpProduct As DBClasses.ProductClass = Nothing
        Dim tmpWorkUID As Long = -1

        tmpProduct = DB.GetObjectFromID("Product", TempID)
        If IsNothing(tmpProduct) = False Then
            tmpProduct = DB.ProcessDataRequestGetProduct(tmpProduct.WorkUID)
            RaiseEvent ShowProduct(tmpProduct, TempShowTab)
        Else
            Prg.ErrorManager.AddError("Product ID not found: " & TempID)
        End If
    End Sub
    Public Sub UIShowSupplier(ByVal TempWorkUID As Long, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpSupplier As DBClasses.SupplierClass = Nothing

        tmpSupplier = DB.ProcessDataRequestGetSupplier(TempWorkUID)
        If IsNothing(tmpSupplier) = False Then
            RaiseEvent ShowSupplier(tmpSupplier, TempShowTab)
        Else
            MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
        End If
    End Sub
    Public Sub UIShowSupplier(ByVal TempID As String, Optional ByVal TempShowTab As Boolean = True)
        Dim tmpSupplier As DBClasses.SupplierClass = Nothing
        Dim tmpWorkUID As Long = -1

        tmpSupplier = DB.GetObjectFromID("Supplier", TempID)
        If IsNothing(tmpSupplier) = False Then
            tmpSupplier = DB.ProcessDataRequestGetSupplier(tmpSupplier.WorkUID)
            RaiseEvent ShowSupplier(tmpSupplier, TempShowTab)
        Else
            MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
        End If
    End Sub
    Public Sub UIShowInvoice(ByVal TempWorkUID As Long)
        Dim tmpInvoice As DBClasses.InvoiceClass = Nothing

        tmpInvoice = DB.ProcessDataRequestGetInvoice(TempWorkUID)
        RaiseEvent ShowInvoice(tmpInvoice)
    End Sub
    ''' <summary>
    ''' Looks up the invoice by its number in the "Invoices" table and raises the result without a
    ''' Nothing check.
    ''' </summary>
    Public Sub UIShowInvoice(ByVal TempInvoiceNumber As String)
        Dim tmpInvoice As DBClasses.InvoiceClass = Nothing

        tmpInvoice = DB.GetSimpleDBRecord("Invoices", TempInvoiceNumber)
        RaiseEvent ShowInvoice(tmpInvoice)
    End Sub
    ''' <summary>
    ''' Passes the order number itself as the event data rather than a loaded object, so the
    ''' listener must resolve it.
    ''' </summary>
    Public Sub UIShowWebOrder(ByVal TempOrderNumber As String, Optional ByVal TempShowTab As Boolean = True)
        RaiseEvent ShowWebOrder(TempOrderNumber, TempShowTab)
    End Sub
    ''' <summary>
    ''' Both overloads raise the same event, whose parameter is Object, so the listener receives
    ''' either a String ID or a Long WorkUID and must tell them apart.
    ''' </summary>
    Public Sub UIAddProductToInvoice(ByVal TempID As String)
        RaiseEvent AddProductToInvoice(TempID)
    End Sub
    Public Sub UIAddProductToInvoice(ByVal TempWorkUID As Long)
        RaiseEvent AddProductToInvoice(TempWorkUID)
    End Sub
    Public Sub UIAddWebOrderToInvoice(ByVal TempWebOrder As DBClasses.WebOrderClass)
        RaiseEvent AddWebOrderToInvoice(TempWebOrder)
    End Sub
    Public Sub UIAddPersonToInvoice(ByVal TempWorkUID As Long)
        RaiseEvent AddPersonToInvoice(TempWorkUID)
    End Sub
    Public Sub UIShowPurchase(ByVal TempID As String)
        Dim tmpPurchase As DBClasses.PurchaseClass = Nothing

        tmpPurchase = DB.GetSimpleDBRecord("Purchases", TempID)
        RaiseEvent ShowPurchase(tmpPurchase)
    End Sub
    ''' <summary>
    ''' Every argument is optional and passed through as is, so listeners must accept Nothing for
    ''' each one.
    ''' </summary>
    Public Sub UIShowBasket(Optional ByRef CallerControl As System.Windows.Forms.Control = Nothing, Optional ByRef TempActionButtons As List(Of DataButton) = Nothing, Optional ByRef TempFilterBasketItemTypes As List(Of String) = Nothing, Optional ByRef TempExcludeWorkUIDs As List(Of Long) = Nothing)
        RaiseEvent ShowBasket(CallerControl, TempActionButtons, TempFilterBasketItemTypes, TempExcludeWorkUIDs)
    End Sub

#Region "Edit"

    ''' <summary>
    ''' Accepts an Int32 or Int64 WorkUID (loaded through Prg.DB), a VB Collection holding "Object"
    ''' and "SubObject", or the object itself. A String object gets an editor without locking; any
    ''' other object must first be locked by WorkUID. On failure it returns Nothing and sets
    ''' TempError, so callers must check both. For example, 42 with no matching record yields
    ''' BDRequestError.
    ''' </summary>
    Public Function StartEdit(ByRef TempObjectOrWorkUIDToEdit As Object, ByRef TempAssociatedButton As BackButton, ByRef TempOldControl As Object, Optional ByRef TempError As eEditError = eEditError.NoError) As conEditorContainer
        Dim tmpObject As Object = Nothing
        Dim tmpEdit As conEditorContainer
        Dim tmpError As Boolean
        Dim tmpNewObject As Object = Nothing
        Dim tmpSubObject As Object = Nothing

        tmpError = False
        ' The type is compared by its full name, so other numeric types such as Short fall through
        ' to the Else branch and are treated as the object to edit.
        If TempObjectOrWorkUIDToEdit.GetType().ToString() = "System.Int32" Or TempObjectOrWorkUIDToEdit.GetType().ToString() = "System.Int64" Then
            tmpNewObject = Prg.DB.GetObjectFromWorkUID(CLng(TempObjectOrWorkUIDToEdit))
            If Not IsNothing(tmpNewObject) Then
                tmpObject = tmpNewObject
            Else
                TempError = eEditError.BDRequestError
                tmpError = True
            End If
        ElseIf TempObjectOrWorkUIDToEdit.GetType().ToString() = "Microsoft.VisualBasic.Collection" Then
            ' Collection lookup by string key; a Collection without an "Object" or "SubObject"
            ' entry throws here.
            tmpObject = TempObjectOrWorkUIDToEdit("Object")
            tmpSubObject = TempObjectOrWorkUIDToEdit("SubObject")
        Else
            tmpObject = TempObjectOrWorkUIDToEdit
        End If

        tmpEdit = Nothing

        ' When tmpError is set, TempError already holds BDRequestError and the function returns
        ' Nothing.
        If Not tmpError Then
            If Not IsNothing(tmpObject) Then
                ' A String object is edited without a record lock, and its OK and Cancel handlers
                ' report back through delegates in the returned list instead of saving and
                ' unlocking.
                If tmpObject.GetType().ToString() = "System.String" Then
                    Dim tmpSpecialEdit As New conEditorContainer(tmpObject, tmpSubObject)
                    tmpSpecialEdit.Dock = DockStyle.Fill
                    AddHandler tmpSpecialEdit.EditCanceled, AddressOf EditorContainerSpecialObjectCanceled
                    AddHandler tmpSpecialEdit.EditOK, AddressOf EditorContainerSpecialObjectOKHandler
                    ' The button and the editor are linked both ways so the close handlers can
                    ' clear the button's EditControl.
                    If Not IsNothing(TempAssociatedButton) Then
                        TempAssociatedButton.EditControl = tmpSpecialEdit
                        tmpSpecialEdit.EditorButton = TempAssociatedButton
                    End If
                    tmpSpecialEdit.OldControl = TempOldControl
                    tmpEdit = tmpSpecialEdit
                Else
                    ' The lock is taken before the editor exists and is released only in
                    ' EditorContainerOKHandler or EditorContainerCanceled. An editor created here
                    ' must therefore end through EditOK or EditCanceled, or the record stays
                    ' locked.
                    If DB.Lock(tmpObject.WorkUID) Then
                        Dim tmpSimpleEdit As New conEditorContainer(tmpObject, tmpSubObject)
                        tmpSimpleEdit.Dock = DockStyle.Fill
                        AddHandler tmpSimpleEdit.EditCanceled, AddressOf EditorContainerCanceled
                        AddHandler tmpSimpleEdit.EditOK, AddressOf EditorContainerOKHandler
                        If Not IsNothing(TempAssociatedButton) Then
                            TempAssociatedButton.EditControl = tmpSimpleEdit
                            tmpSimpleEdit.EditorButton = TempAssociatedButton
                        End If
                        tmpSimpleEdit.OldControl = TempOldControl
                        tmpEdit = tmpSimpleEdit
                    Else
                        TempError = eEditError.CouldNotLockItem
                    End If
                End If
            Else
                ' An object that resolved to Nothing, for example from a Collection whose "Object"
                ' entry is Nothing, is reported as CouldNotLockItem.
                TempError = eEditError.CouldNotLockItem
            End If
        End If

        Return tmpEdit
    End Function

    ''' <summary>
    ''' Runs in this order: detach from the button, show the previous control, close and dispose the
    ''' editor, save, then unlock. InvoiceClass and PurchaseClass payloads are saved with their
    ''' table name. Any other DBClasses type matches neither case and gets no ObjectEdited call. A
    ''' non-DBClasses payload is cast to the List(Of String) of edited values.
    ''' </summary>
    Private Sub EditorContainerOKHandler(ByVal TempWorkUID As Long, ByVal TempList As Object, ByRef TempEditor As conEditorContainer)
        If Not IsNothing(TempEditor.EditorButton) Then TempEditor.EditorButton.EditControl = Nothing
        TempEditor.OldControl.BringToFront()
        CloseEditorContainerControl(TempEditor)
        If TempList.GetType().ToString().StartsWith("DBClasses.") Then
            Select Case TempList.GetType().ToString()
                Case "DBClasses.InvoiceClass" : DB.ObjectEdited(TempWorkUID, "Invoices", TempList)
                Case "DBClasses.PurchaseClass" : DB.ObjectEdited(TempWorkUID, "Purchases", TempList)
            End Select
        Else
            DB.ObjectEdited(TempWorkUID, CType(TempList, List(Of String)))
        End If
        ' Unlocking comes last, after ObjectEdited, and uses the WorkUID as text.
        DB.UnLock(TempWorkUID.ToString())
    End Sub
    ''' <summary>
    ''' Cancel path for locked records: closes the editor without saving and releases the lock taken
    ''' in StartEdit.
    ''' </summary>
    Private Sub EditorContainerCanceled(ByVal TempWorkUID As Object, ByRef TempEditor As conEditorContainer)
        If Not IsNothing(TempEditor.EditorButton) Then TempEditor.EditorButton.EditControl = Nothing
        CloseEditorContainerControl(TempEditor)
        DB.UnLock(TempWorkUID.ToString())
    End Sub
    ''' <summary>
    ''' OK path for String-based edits: nothing was locked, so there is no unlock. TempList must
    ''' provide "ControlToInvoke" and "DelegateToCallForOK".
    ''' </summary>
    Private Sub EditorContainerSpecialObjectOKHandler(ByVal TempWorkUID As Long, ByVal TempList As Object, ByRef TempEditor As conEditorContainer)
        Dim tmpControlToInvoke As Control
        Dim tmpDelegateToCallForOK As Object

        If Not IsNothing(TempEditor.EditorButton) Then TempEditor.EditorButton.EditControl = Nothing
        TempEditor.OldControl.BringToFront()
        CloseEditorContainerControl(TempEditor)
        If TempList.GetType().ToString().StartsWith("DBClasses.") Then
            Select Case TempList.GetType().ToString()
                Case "DBClasses.InvoiceClass" : DB.ObjectEdited(TempWorkUID, "Invoices", TempList)
                Case "DBClasses.PurchaseClass" : DB.ObjectEdited(TempWorkUID, "Purchases", TempList)
            End Select
        End If
        tmpControlToInvoke = TempList("ControlToInvoke")
        tmpDelegateToCallForOK = TempList("DelegateToCallForOK")
        ' Control.Invoke runs the OK delegate on that control's UI thread and passes TempList as
        ' its single argument.
        tmpControlToInvoke.Invoke(tmpDelegateToCallForOK, TempList)
    End Sub
    ''' <summary>
    ''' Cancel path for String-based edits: closes the editor and calls back the delegate stored
    ''' under "DelegateToCallForCancel" on the stored control's thread.
    ''' </summary>
    Private Sub EditorContainerSpecialObjectCanceled(ByVal TempList As Object, ByRef TempEditor As conEditorContainer)
        Dim tmpControlToInvoke As Control
        Dim tmpDelegateToCallForCancel As Object

        If Not IsNothing(TempEditor.EditorButton) Then TempEditor.EditorButton.EditControl = Nothing
        CloseEditorContainerControl(TempEditor)
        tmpControlToInvoke = TempList("ControlToInvoke")
        tmpDelegateToCallForCancel = TempList("DelegateToCallForCancel")
        tmpControlToInvoke.Invoke(tmpDelegateToCallForCancel, TempList)
    End Sub
    ''' <summary>
    ''' Removes all four handlers because it does not know which pair StartEdit attached; removing a
    ''' handler that is not attached has no effect. The editor must still have a Parent here, since
    ''' it is taken off that parent and then disposed.
    ''' </summary>
    Private Sub CloseEditorContainerControl(ByRef TempEditor As conEditorContainer)
        RemoveHandler TempEditor.EditOK, AddressOf EditorContainerOKHandler
        RemoveHandler TempEditor.EditCanceled, AddressOf EditorContainerCanceled
        RemoveHandler TempEditor.EditOK, AddressOf EditorContainerSpecialObjectOKHandler
        RemoveHandler TempEditor.EditCanceled, AddressOf EditorContainerSpecialObjectCanceled
        TempEditor.Parent.Controls.Remove(TempEditor)
        TempEditor.OldControl.BringToFront()
        TempEditor.Dispose()
        ' Clears only the ByRef parameter, which in the handlers that call this is their own
        ' TempEditor argument.
        TempEditor = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Relays DB data events so screens only need to subscribe to this class.
    ''' </summary>
    Private Sub GotObjectHandler(ByRef TempList As Collection) Handles DB.GotObject
        RaiseEvent GotObject(TempList)
    End Sub
    Private Sub ObjectAddedHandler(ByVal TempItem As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer) Handles DB.ObjectAdded
        RaiseEvent ObjectAdded(TempItem, TempPropertyName, TempWorkUID, TempObjectAddedToWorkUID)
    End Sub
    Private Sub ObjectRemovedHandler(ByVal TempItem As String, ByVal TempWorkUID As Long, ByVal TempObjectRemovedFromWorkUID As Integer) Handles DB.ObjectRemoved
        RaiseEvent ObjectRemoved(TempItem, TempWorkUID, TempObjectRemovedFromWorkUID)
    End Sub
    Public Sub UIShowMsgBox(ByVal TempText As String, ByVal TempEvent As Object, ByRef TempControlToInvoke As Control, ByRef TempOKRoutine As Object, ByRef TempCancelRoutine As Object)
        RaiseEvent ShowMsgBox(TempText, TempEvent, TempControlToInvoke, TempOKRoutine, TempCancelRoutine)
    End Sub

    Public Sub ShowForm(ByRef TempForm As Form)
        MainForm.ShowForm(TempForm)
    End Sub
    Public Sub CloseForm(ByRef TempForm As Form)
        MainForm.CloseForm(TempForm)
    End Sub
    Public Sub ShowEditInitDBInput()
        MainForm.ShowEditInitDBInput()
    End Sub
    Public Sub DBReady()
        MainForm.DBReady()
    End Sub
    ''' <summary>
    ''' The new list is replaced by whatever the main form returns.
    ''' </summary>
    Public Function RequestSalesRepPassword() As List(Of String)
        Dim tmpList As New List(Of String)

        tmpList = MainForm.RequestSalesRepPassword()

        Return tmpList
    End Function
    Public Sub SetSalesRep(ByRef TempSalesRep As DBClasses.SalesRepClass)
        MainForm.SetSalesRep(TempSalesRep)
    End Sub

    ''' <summary>
    ''' Hooks split containers, then rebuilds TempMyControls from the child array; it is cleared
    ''' first so repeated calls do not add duplicates. Each child is added to the panel and docked
    ''' to fill it. A failed Add is retried after Application.DoEvents, and the loop does not end
    ''' while Add keeps throwing. Texts are translated only after every control is attached.
    ''' </summary>
    Public Sub InitialiseControls(ByRef TempMeControl As Control, ByRef TempChildControls() As Control, ByRef TempPanel As Object, ByRef TempMyControls As List(Of Object))
        Dim tmpI As Integer
        Dim tmpVar As Object
        Dim tmpOK As Boolean
        Dim tmpEx As Exception

        AddSplitContainerHandler(TempMeControl)

        TempMyControls.Clear()
        For tmpI = 0 To TempChildControls.Count - 1
            TempMyControls.Add(TempChildControls(tmpI))
        Next
        For Each tmpVar In TempMyControls
            tmpOK = False
            Do
                Try
                    TempPanel.Controls.Add(tmpVar)
                    tmpVar.Dock = System.Windows.Forms.DockStyle.Fill
                    tmpOK = True
                Catch tmpEx
                    Application.DoEvents()
                End Try
            Loop Until tmpOK
        Next
        Prg.Language.TranslateControls(TempMeControl)
    End Sub

    ''' <summary>
    ''' Sets up the new tab (image 0, text, tag, padding of 3 on the left, right and bottom and 5 on
    ''' top), fills it with TempNewTabPage and appends it to the tab control. TempTabControl is late
    ''' bound, so any object with a TabPages collection works.
    ''' </summary>
    Public Sub TabAddTabPage(ByRef TempNewTab As TabPage, ByRef TempTabText As String, ByVal TempTabTag As String, ByRef TempTabControl As Object, ByRef TempObject As Object, ByRef TempNewTabPage As Object)
        Dim tmpPadding As Padding

        With TempNewTab
            .ImageIndex = 0
            .Text = TempTabText
            .Tag = (TempTabTag)
            tmpPadding = .Padding
            ' Padding is a structure, so it is copied, changed and assigned back; editing .Padding
            ' in place would only change a copy.
            With tmpPadding
                .Left = 3
                .Right = 3
                .Top = 5
                .Bottom = 3
            End With
            .Padding = tmpPadding
        End With
        TempNewTabPage.Dock = DockStyle.Fill
        TempNewTab.Controls.Add(TempNewTabPage)
        TempTabControl.TabPages.Add(TempNewTab)
    End Sub
End Class
