#Region " Imports "

Imports System.Threading
Imports DBClasses

#End Region

Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    'Process tasks

    Private Sub ProcessRequestAddObject(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' Reads five decoded entries (object WorkUID, member name, class name, index and an added
        ' value), so the message must hold at least five. Val turns non-numeric index or added
        ' text into 0.
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim result As Collection
        Dim TempAdded As Integer

        'Add new object to an existing object, example: create a new ShipmentGroup into a Shipment (the new ShipmentGroup will have no files, nor product groups or products).
        'Parameters: WorkUIDOfObject, MemberName, FullClassName

        TempParameters = General.DecodeMessage(TempParameter)
        Dim TempClassName As String = ""
        Dim TempIndex As Integer
        Dim TempMemberName As String = ""
        Dim TempWorkUIDofObject As String
        TempWorkUIDofObject = TempParameters(0)
        TempMemberName = TempParameters(1)
        TempClassName = TempParameters(2)
        TempIndex = Val(TempParameters(3))
        TempAdded = Val(TempParameters(4))

        ' The result is a Collection, and its "Result" and "ItemAdded" entries are each used as a
        ' Boolean. The requester learns success or failure, while the added-object event is sent
        ' only when an item was actually added.
        result = Prg.DB.AddObjectToObject(TempDBUser, TempClassName, TempMemberName, TempIndex, TempWorkUIDofObject, TempAdded)

        If result.Item("Result") Then
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            ' A successful call can still report no added item. In that case the requester gets
            ' its OK reply but no added-object event is broadcast.
            If result.Item("ItemAdded") Then
                Prg.DB.Comm.SendAddedObjectEvent(TempMemberName, TempClassName, TempIndex, TempWorkUIDofObject)
            End If
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    ''' <summary>
    ''' Uses the overload of AddObjectToObject that takes two WorkUIDs and a class name. Both
    ''' WorkUIDs go through Val, so non-numeric text becomes 0.
    ''' </summary>
    Private Sub ProcessRequestAddObjectToObject(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempWorkUIDClass As Long
        Dim TempWorkUIDMember As Long

        'Add object to object, example add a ShipmentFile to a ShipmentGroup.object.
        'Parameters: WorkUIDClass, FullClassName, WorkUIDMember

        TempParameters = General.DecodeMessage(TempParameter)
        Dim TempFullClassName As String = ""
        TempWorkUIDClass = Val(TempParameters(0))
        TempFullClassName = TempParameters(1)
        TempWorkUIDMember = Val(TempParameters(2))

        If Prg.DB.AddObjectToObject(TempDBUser, TempWorkUIDClass, TempFullClassName, TempWorkUIDMember) Then
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            ' The member is looked up in AllObjects only after the add succeeds, using its WorkUID
            ' as a string key (42 becomes "42"). The event's first value is that object's runtime
            ' type name.
            Prg.DB.Comm.SendAddedObjectEvent(DBFileClass.AllObjects(TempWorkUIDMember.ToString).GetType.ToString, TempFullClassName, TempWorkUIDMember, TempWorkUIDClass)
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    Private Sub ProcessRequestAddNewSalesRep(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim NewSalesRepWorkUID As Long
        Dim PersonWorkUID As Long

        'Add a new sales rep.
        'Parameters: NewSalesRepWorkUID, PersonWorkUID

        TempParameters = General.DecodeMessage(TempParameter)
        NewSalesRepWorkUID = Val(TempParameters(0))
        PersonWorkUID = Val(TempParameters(1))

        If Prg.DB.AddNewSalesRep(TempDBUser, NewSalesRepWorkUID, PersonWorkUID) Then
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            ' The new sales rep is announced under the "SalesReps" member with the Business
            ' object's WorkUID as its parent.
            Prg.DB.Comm.SendAddedObjectEvent("SalesRep", "SalesReps", NewSalesRepWorkUID, Prg.DB.Business.WorkUID)
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    ''' <summary>
    ''' Reads four decoded entries: parent WorkUID (kept as text), member name, member WorkUID and
    ''' remove mode.
    ''' </summary>
    Private Sub ProcessRequestRemoveObject(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempWorkUIDClass As String
        Dim ParentWorkUIDs As List(Of Long)
        Dim TempParentWorkUID As Long
        Dim TempWorkUIDMember As Integer

        'TempWorkUIDClass
        'TempFullClassNameOrMemberName
        'TempWorkUIDMember
        'TempRemoveMode

        'Remove object from object, example remove a ShipmentFile from a ShipmentGroup.Files.
        'Parameters: WorkUIDParent, MemberName

        TempParameters = General.DecodeMessage(TempParameter)
        Dim TempFullMemberName As String = ""
        TempWorkUIDClass = TempParameters(0)
        TempFullMemberName = TempParameters(1)
        TempWorkUIDMember = Val(TempParameters(2))
        ' Val turns the mode text into a number that is cast to eRemoveMode. A value matching
        ' neither case below does nothing, and no reply is sent to the requester.
        Dim TempRemoveMode As DBClass.eRemoveMode = Val(TempParameters(3))

        Select Case TempRemoveMode
            Case DBClass.eRemoveMode.Simple
                If Prg.DB.RemoveObjectFromObject(TempDBUser, TempFullMemberName, TempWorkUIDMember, TempWorkUIDClass) Then
                    Prg.DB.Comm.SendModifyOK(TempDBUser)
                    Prg.DB.Comm.SendRemovedObjectEvent(TempFullMemberName, TempWorkUIDMember, TempWorkUIDClass)
                Else
                    Prg.DB.Comm.SendModifyError(TempDBUser)
                End If
            Case DBClass.eRemoveMode.RemoveFromAllParents
                ' The parents are copied before the removal, so the events afterwards name the
                ' parents the object had when the request arrived, whatever the removal does to
                ' its own list.
                ParentWorkUIDs = New List(Of Long)
                TempParentWorkUID = 0
                For Each TempParentWorkUID In DBFileClass.AllObjects(TempWorkUIDMember.ToString).ParentWorkUIDs
                    ParentWorkUIDs.Add(TempParentWorkUID)
                Next
                If Prg.DB.RemoveObjectFromAllParents(TempDBUser, TempWorkUIDMember, TempWorkUIDClass) Then
                    Prg.DB.Comm.SendModifyOK(TempDBUser)
                    ' One removed-object event goes out per former parent, each with the same
                    ' member name and member WorkUID.
                    For Each TempParentWorkUID In ParentWorkUIDs
                        Prg.DB.Comm.SendRemovedObjectEvent(TempFullMemberName, TempWorkUIDMember, TempParentWorkUID)
                    Next
                Else
                    Prg.DB.Comm.SendModifyError(TempDBUser)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' TempWorkUIDClass is an Integer assigned from text, so non-numeric text throws here.
    ''' TempWorkUIDMember is text built from Val, so "42" stays "42" and serves as the AllObjects
    ''' key below.
    ''' </summary>
    Private Sub ProcessRequestAttachSingleObject(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempWorkUIDClass As Integer
        Dim TempWorkUIDMember As String

        'Attach an object, example: attach a payment to a ShipmentGroup.
        'Parameters: WorkUIDClass, FullMemberName, WorkUIDMember

        TempParameters = General.DecodeMessage(TempParameter)
        Dim TempFullMemberName As String = ""
        TempWorkUIDClass = TempParameters(0)
        TempFullMemberName = TempParameters(1)
        TempWorkUIDMember = Val(TempParameters(2))

        If Prg.DB.AttachSingleObject(TempDBUser, TempWorkUIDClass, TempFullMemberName, TempWorkUIDMember) Then
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            ' Sends the member object itself as modified, looked up after the attach succeeded.
            Prg.DB.Comm.SendModifiedObjectEvent(DBFileClass.AllObjects(TempWorkUIDMember))
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    ''' <summary>
    ''' Reads two decoded entries: the member name and the WorkUID of the object to detach.
    ''' </summary>
    Private Sub ProcessRequestDetachSingleObject(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempWorkUIDMember As String

        'Detach an object, example: detach a payment from a ShipmentGroup.
        'Parameters: TempFullMemberName, WorkUIDMember

        TempParameters = General.DecodeMessage(TempParameter)
        Dim TempFullMemberName As String = ""
        TempFullMemberName = TempParameters(0)
        TempWorkUIDMember = Val(TempParameters(1))

        If Prg.DB.DetachSingleObject(TempDBUser, TempFullMemberName, TempWorkUIDMember) Then
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            Prg.DB.Comm.SendModifiedObjectEvent(DBFileClass.AllObjects(TempWorkUIDMember))
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    Private Sub ProcessRequestAddItemToBasket(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim ProductWorkUID As Long
        Dim SalesRepWorkUID As Long
        Dim NewBasketItemWorkUID As Long

        'Adds item to basket.
        'Parameters: SalesRepWorkUID, ProductWorkUID

        TempParameters = General.DecodeMessage(TempParameter)
        SalesRepWorkUID = Val(TempParameters(0))
        ProductWorkUID = Val(TempParameters(1))
        NewBasketItemWorkUID = 0

        ' AddItemToBasket returns the new item's WorkUID, and any value of 0 or less is treated as
        ' failure.
        NewBasketItemWorkUID = Prg.DB.AddItemToBasket(TempDBUser, SalesRepWorkUID, ProductWorkUID)

        If NewBasketItemWorkUID > 0 Then
            ' When -2 was passed as the sales rep, the event is sent with the requesting user's
            ' SalesRep WorkUID as the parent instead.
            If SalesRepWorkUID = -2 Then
                SalesRepWorkUID = TempDBUser.SalesRep.WorkUID
            End If
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            Prg.DB.Comm.SendAddedObjectEvent("BasketItem", "BasketItems", NewBasketItemWorkUID, SalesRepWorkUID)
        Else
            Prg.DB.Comm.SendModifyError(TempDBUser)
        End If
    End Sub

    ''' <summary>
    ''' The single decoded entry is itself an encoded list of WorkUIDs, which DecodeMessageLong
    ''' turns into Longs.
    ''' </summary>
    Private Sub ProcessRequestRemoveItemsFromBasket(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim BasketItemWorkUIDs As List(Of Long)

        'Removes items from basket.
        'Parameters: WorkUIDs

        TempParameters = General.DecodeMessage(TempParameter)
        BasketItemWorkUIDs = General.DecodeMessageLong(TempParameters(0))

        ' The return of RemoveItemsFromBasket is not checked. The OK reply and the removed event,
        ' with the user's SalesRep as parent, follow whenever the call returns.
        Prg.DB.RemoveItemsFromBasket(TempDBUser, BasketItemWorkUIDs)

        Prg.DB.Comm.SendModifyOK(TempDBUser)
        Prg.DB.Comm.SendRemovedObjectEvent("BasketItems", BasketItemWorkUIDs, TempDBUser.SalesRep.WorkUID)
    End Sub


    'Searchs
    Private Sub ProcessRequestCancelSearch(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' Finds the running process registered under the given UID and sets its Cancel flag.
        ' Nothing is sent back. Only custom searches register a process, so a member search is
        ' never found here.
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempSearchUID As Long
        Dim clsCancelProcess As CancelProcessClass

        'Cancel a search event
        'Parameters: TempSearchUID

        TempParameters = General.DecodeMessage(TempParameter)
        TempSearchUID = 0
        ' The text is converted implicitly to Long, and non-numeric text throws.
        TempSearchUID = TempParameters(0)

        clsCancelProcess = Nothing
        clsCancelProcess = General.FindObjectInObjectList(CurrentProcesses, "UID", TempSearchUID, True)
        If IsNothing(clsCancelProcess) = False Then clsCancelProcess.Cancel = True
    End Sub

    ''' <summary>
    ''' The search runs on its own thread, so this handler returns at once. The user and parameter
    ''' travel in a keyed Collection, and the result is sent later from that thread.
    ''' </summary>
    Private Sub ProcessRequestSearch(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim thrThread As Thread
        Dim TempCollection As Collection

        thrThread = New Thread(AddressOf ProcessRequestSearchThread)
        TempCollection = New Collection
        TempCollection.Add(TempDBUser, "TempDBUser")
        TempCollection.Add(TempParameter, "TempParameter")
        thrThread.Start(TempCollection)
    End Sub
    ''' <summary>
    ''' Reads the Collection by its "TempDBUser" and "TempParameter" keys through late binding.
    ''' These keys must match the ones set in ProcessRequestSearch.
    ''' </summary>
    Private Sub ProcessRequestSearchThread(ByVal TempThreadParameter As Object)
        Dim TempDBUser As DBUserClass
        Dim TempParameter As String
        Dim TempParameters As List(Of String) = New List(Of String)
        Dim TempSearchObjectUID As Long
        Dim TempSearchMember As String
        Dim TempList As List(Of String)
        Dim TempSearchClass As SearchClass
        Dim TempResultList As Object
        Dim TempObjectToSearch As Object
        Dim TempSearchResult As Object
        Dim clsCancelProcess As CancelProcessClass

        'Object search.
        'Parameters: TempSearchObjectUID, TempMember, TempSearchClass

        TempDBUser = TempThreadParameter("TempDBUser")
        TempParameter = TempThreadParameter("TempParameter")
        TempParameters = General.DecodeMessage(TempParameter)
        TempSearchObjectUID = 0
        TempSearchMember = ""
        TempSearchClass = Nothing

        TempSearchObjectUID = Val(TempParameters(0))
        TempSearchMember = TempParameters(1)
        ' The third entry is a serialized SearchClass. Its WorkUID identifies the search in the
        ' reply and in cancellation.
        TempSearchClass = General.DeSerialize(TempParameters(2), True)

        TempResultList = Nothing
        ' A non-empty member name searches the value of that member on the object found by UID. An
        ' empty one runs the named custom search instead.
        If TempSearchMember <> "" Then
            TempObjectToSearch = Nothing
            TempSearchResult = Nothing
            TempObjectToSearch = DBFileClass.AllObjects(TempSearchObjectUID.ToString)
            TempSearchResult = General.GetPropertyValue(TempObjectToSearch, TempSearchMember, False, False)
            TempResultList = TempSearchClass.ProcessSearch(TempSearchResult)
        Else
            ' Registered under the search's WorkUID so ProcessRequestCancelSearch can find it
            ' while the custom search runs. It is removed once the Select finishes.
            clsCancelProcess = New CancelProcessClass
            clsCancelProcess.UID = TempSearchClass.WorkUID
            CurrentProcesses.Add(clsCancelProcess)
            Select Case TempSearchClass.CustomSearch
                Case "WebStats"
                    ' These results are serialized here, and the whole result is passed through
                    ' Serialize again before sending.
                    TempResultList = General.Serialize(Prg.DB.WebStats.GetWebStatsData(TempSearchClass.CustomSearchParameter, TempSearchClass), True)
                Case "Synchronize Preview"
                    TempResultList = General.Serialize(Prg.PHPFileAccess.GetSynchronizePreview(clsCancelProcess), True)
                Case "Synchronize"
                    TempResultList = General.Serialize(Prg.PHPFileAccess.Synchronize(clsCancelProcess), True)
                Case "Invoices"
                    TempResultList = Prg.DB.DBSearchInvoices.SearchInvoices(TempSearchClass)
                Case "Purchases"
                    TempResultList = Prg.DB.DBSearchPurchases.SearchPurchases(TempSearchClass)
                Case "Reports"
                    TempResultList = Prg.DB.ReportsData.GetData(TempSearchClass)
                Case "WebOrders"
                    Dim TempObject As Object = Nothing
                    TempObject = Prg.DB.WebOrdersData.GetWebOrdersData(TempSearchClass)
                    ' When no web orders data comes back, the result stays Nothing and the reply
                    ' carries no result entry.
                    If IsNothing(TempObject) = False Then TempResultList = General.Serialize(TempObject, True)
                Case Else
                    ' An unknown custom search is only logged. The reply is still sent, without a
                    ' result entry.
                    Prg.ErrorManager.AddError("DB->fMain->ProcessRequestSearch: Custom search unknown custom search: " & TempSearchClass.CustomSearch)
            End Select
            CurrentProcesses.Remove(clsCancelProcess)
        End If

        ' The reply has a "[DBSearchResult]" tag, then the search WorkUID, then the serialized
        ' result when there is one, so it holds two or three entries. It is sent to the user by
        ' name.
        TempList = New List(Of String)
        TempList.Add("[DBSearchResult]")
        TempList.Add(TempSearchClass.WorkUID.ToString)
        If IsNothing(TempResultList) = False Then
            TempList.Add(General.Serialize(TempResultList, True))
        End If
        Prg.DB.Client.SendListTo(TempDBUser.Name, TempList)
    End Sub

    Private Sub ProcessRequestGetStatus(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempSearchObject As String

        'Get status
        'Parameters: TempStatus

        TempSearchObject = TempParameter
        ' The parameter is the status name itself, not an encoded list. Only "WebSiteUpdate" is
        ' answered. Other names are logged and get no reply.
        Select Case TempSearchObject
            Case "WebSiteUpdate"
                Prg.DB.Comm.SendObject(TempDBUser, TempSearchObject, Prg.StatusWebSite.Data)
            Case Else
                Prg.ErrorManager.AddError("DB->fMain->ProcessRequestGetStatus: Unknown status object: " & TempSearchObject)
        End Select
    End Sub


    Private Sub ProcessRequestConfirmInvoice(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempInvoice As InvoiceClass = Nothing
        ' DirectCast throws if the deserialized object is not an InvoiceClass. The reply is tagged
        ' "ConfirmedInvoice" and carries ConfirmInvoice's return value.
        TempInvoice = DirectCast(General.DeSerialize(TempParameter, True), InvoiceClass)
        Prg.DB.Comm.SendObject(TempDBUser, "ConfirmedInvoice", Prg.DB.ConfirmInvoice(TempInvoice))
    End Sub

    Private Sub ProcessEventRequestDBUpdateWebSite()
        Dim thrThread As Thread

        ' The update runs on a separate thread so the request handler returns without waiting. The
        ' update is called with False, unlike the menu item, which calls it without arguments.
        thrThread = New Thread(AddressOf DBUpdateWebSiteThread)
        thrThread.Start()
    End Sub
    Private Sub DBUpdateWebSiteThread()
        Prg.DB.UpdateWebSite(False)
    End Sub


    Private Sub InitialisePaths()
        Prg.ResourcePath = Application.ExecutablePath
        ' Cuts at the last backslash or slash of the executable path, so "C:\App\Db.exe" gives
        ' "C:\App\Resources\".
        Prg.ResourcePath = Prg.ResourcePath.Substring(0, Prg.ResourcePath.LastIndexOfAny("\/")) & "\Resources\"
        Prg.ProgramPath = Application.LocalUserAppDataPath
        If Prg.ProgramPath.EndsWith("\") = False Then Prg.ProgramPath &= "\"

        ' Set before LoadDataPath, which checks for and copies this file in the data folder.
        Prg.Settings.SettingsDataFile = "DataBase Data.txt"

        ' The language file is loaded first because LoadDataPath and SelectDataPath show
        ' translated texts.
        LoadLanguageFile()
        LoadDataPath()
    End Sub

    Private Sub LoadLanguageFile()
        Prg.Language.Load(Prg.ResourcePath & "Language.txt")
    End Sub
    Private Sub LoadDataPath()
        Prg.Settings.LoadDataPath()
        ' With no stored data path, the user is asked for one. Cancelling the dialog ends the
        ' process at once.
        If Prg.Settings.DataPath = "" Then
            SelectDataPath()
            If Prg.Settings.DataPath <> "" Then
                Prg.Settings.SaveDataPath()
            Else
                MsgBox(Prg.Language.Translate("Operation canceled, the database will now end."))
                NotifyIcon1.Dispose()
                End
            End If
        End If

        ' On first use, the initial settings file is copied from Resources\Initial Data into the
        ' data folder. File.Copy throws if that source file is missing.
        If IO.File.Exists(Prg.Settings.DataPath & Prg.Settings.SettingsDataFile) = False Then
            IO.File.Copy(Prg.ResourcePath & "Initial Data\" & Prg.Settings.SettingsDataFile, Prg.Settings.DataPath & Prg.Settings.SettingsDataFile)
        End If
    End Sub

    Private Sub LoadConfiguration()
        ' A failed load shows a message and ends the process. On success, the invoice, purchase
        ' and web stats locations are all placed under the data path.
        If Prg.Settings.Load(Prg.SettingObjects, "") = False Then
            MsgBox(Prg.Language.Translate("fServer->Load: Could not load file: ") & Prg.Settings.DataPath & Prg.Settings.SettingsDataFile)
            NotifyIcon1.Dispose()
            End
        Else
            Prg.DB.DBInvoices.File = Prg.Settings.DataPath & "Invoices.txt"
            Prg.DB.DBPurchases.File = Prg.Settings.DataPath & "Purchases.txt"
            Prg.DB.WebStats.WebStatsPath = Prg.Settings.DataPath & "WebStats\"
        End If
    End Sub

    Private Sub InitialiseUINotConnected()

        MenuFile.Enabled = True
        mConnect.Enabled = True
        ' mConnect_Click compares the caption against this exact translated text to decide whether
        ' a click connects or disconnects.
        mConnect.Text = Prg.Language.Translate("&Connect")
        mConfigure.Enabled = True
        mExit.Enabled = True
        lStatus.Text = Prg.Language.Translate("Not Connected")
    End Sub
    Private Sub InitialiseUIConnected()

        MenuFile.Enabled = True
        mConnect.Enabled = True
        mConnect.Text = Prg.Language.Translate("&Disconnect")
        ' Configuration is allowed only while disconnected.
        mConfigure.Enabled = False
        mExit.Enabled = True
        lStatus.Text = Prg.Language.Translate("Connected")
    End Sub

    Private Sub SendSupportedFunctions()
        Dim TempList As List(Of String) = New List(Of String)

        TempList.Add("[SupportedFunctions]")
        TempList.Add("[RequestDBConnection]")
        TempList.Add("[SalesRepPassword]")
        TempList.Add("[RequestDBUnLock]")
        TempList.Add("[DBRequest]")
        TempList.Add("[DBFiles]")
        TempList.Add("[DBUpdateWebSite]")
        TempList.Add("[DBModify]")
        TempList.Add("[DBCreateCoupons]")
        TempList.Add("[DBTransferObjectToObject]")
        ' "[InitDBData]" is announced only while no Business object is loaded.
        If IsNothing(Prg.DB.Business) Then
            TempList.Add("[InitDBData]")
        End If

        Prg.Client.SendList(TempList)
    End Sub

    Private Sub SelectDataPath()
        Dim dirDefaultPath As FolderBrowserDialog

        dirDefaultPath = New FolderBrowserDialog()
        dirDefaultPath.Description = Prg.Language.Translate("[Select Data File Path]")
        ' The dialog result is not checked. An empty SelectedPath is treated as a cancel.
        dirDefaultPath.ShowDialog()

        If dirDefaultPath.SelectedPath <> "" Then
            Prg.Settings.DataPath = dirDefaultPath.SelectedPath
            ' Appends a backslash so file names can be joined directly: "D:\Data" becomes
            ' "D:\Data\".
            If Prg.Settings.DataPath.EndsWith("\") = False Then Prg.Settings.DataPath &= "\"
        Else
            Prg.Settings.DataPath = ""
        End If
    End Sub

    Private Sub Connect()
        Dim AllCorrect As Boolean = True
        Dim TempName As String = ""
        Dim TempPassword As String = ""
        Dim Result As String

        Prg.Client.LoggedIn = False
        ' Without DirectConnect, the server address comes from the web address lookup, which also
        ' writes the resolved IP and port into Prg.Client.
        If Prg.Client.DirectConnect = False Then AllCorrect = GetRemoteServerIPandPort(Prg.Client.ServerIP, Prg.Client.PortNo)
        If AllCorrect Then
            ' The login dialog is skipped only when both a stored name and a stored password
            ' exist.
            If Prg.Client.Name = "" Or Prg.Client.Password = "" Then
                AllCorrect = GetLoginInfo(TempName, TempPassword)
            Else
                TempName = Prg.Client.Name
                TempPassword = Prg.Client.Password
            End If
        End If
        If AllCorrect Then
            Prg.Client.ConnectionName = TempName
            Prg.Client.ConnectionPassword = TempPassword
            lStatus.Text = Prg.Language.Translate("Connecting")
            ' Lets the "Connecting" label repaint before Connect blocks the UI thread.
            Application.DoEvents()

            Result = ""
            ' The password is passed through General.Encrypt with itself as both arguments.
            If Prg.Client.Connect(TempName, General.Encrypt(TempPassword, TempPassword), Result) Then
                InitialiseUIConnected()
            Else
                lStatus.Text = Prg.Language.Translate("Not Connected")
                Prg.Client.Disconnect()
                InitialiseUINotConnected()
                ' On failure with AutoConnect set, TimerConnect is re-armed so TimerConnect_Tick
                ' retries. Without AutoConnect, the error is logged instead.
                If Prg.Client.AutoConnect = False Then
                    Prg.ErrorManager.AddError("fMain->Connect: " & Result)
                Else
                    TimerConnect.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Function GetRemoteServerIPandPort(ByRef TempIP As String, ByRef TempPort As String) As Boolean
        Dim AllCorrect As Boolean = False
        Dim TempError As String

        TempError = ""

        ' With an empty web address, an error is logged and the function returns False.
        If Prg.Client.ConnectWebAddress <> "" Then
            lStatus.Text = Prg.Language.Translate("Connecting to web page") & ":" & vbCrLf & Prg.Client.ConnectWebAddress
            ' If GetRemoteAddress returns False, nothing is logged here. If it returns True but
            ' fills the error text, that text is logged and the result is False.
            If General.GetRemoteAddress(Prg.Client.ConnectWebAddress, TempIP, TempPort, TempError) Then
                If TempError = "" Then
                    Prg.Client.PortNo = Val(TempPort)
                    Prg.Client.ServerIP = TempIP
                    AllCorrect = True
                Else
                    Prg.ErrorManager.AddError("fMain->GetRemoteServerIPandPort: " & TempError)
                    AllCorrect = False
                End If
            Else
                AllCorrect = False
            End If
        Else
            Prg.ErrorManager.AddError("fMain->GetRemoteServerIPandPort: " & Prg.Language.Translate("[Remote address not selected]"))
            AllCorrect = False
        End If
        Return AllCorrect
    End Function

    Private Function GetLoginInfo(ByRef TempName As String, ByRef TempPassword As String) As Boolean
        Dim AllCorrect As Boolean = False

        ' The login form is prefilled with the stored credentials. The output parameters change
        ' only when OK was clicked.
        fLogin.tName.Text = Prg.Client.Name
        fLogin.tPassword.Text = Prg.Client.Password
        fLogin.ShowDialog()
        If fLogin.ClickedOK Then
            TempName = fLogin.tName.Text
            TempPassword = fLogin.tPassword.Text
            AllCorrect = True
        Else
            AllCorrect = False
        End If
        Return AllCorrect
    End Function

End Class
