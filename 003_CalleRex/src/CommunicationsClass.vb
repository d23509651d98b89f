''' <summary>
''' Connects the client to the server, turns the server's tagged messages into state changes and
''' events, and serves queued database requests one at a time. Connect picks credentials and calls
''' Prg.Client.Connect, and the server answers with [Connected], then [SetUID], then [InitialiseDB]
''' or [DBReady]; each answer moves _ConnectionStatus forward and raises ConnectionStatusUpdated.
''' From [SetUID] until the database answers, a waiting form is shown, and WaitingTimedOut
''' disconnects if the answer never comes. ProcessRequests starts the head of RequestsList, and the
''' matching [DBData] reply fills that request, moves it to RequestsFilledList and starts the next.
''' </summary>
Public Class CommunicationsClass
    WithEvents ClientEvent As New ClientClass
    Dim UI As UIClass = Nothing
    Public WaitingSatus As New WaitingStatusClass
    WithEvents WaitingStatusEvent As WaitingStatusClass = WaitingSatus
    Dim WaitingStatusForm As fWaitingStatus = Nothing
    Dim _ConnectionStatus As eConnectionStatus = eConnectionStatus.NotConnected
    Dim ProgramStep As eWaitingStep = eWaitingStep.NotWaiting
    Public RequestsList As New List(Of RequestClass)
    Dim RequestsFilledList As New List(Of RequestClass)
    Public ProcessingRequests As Boolean = False


    Public Event DBDisconnected()
    Public Event ConnectionStatusUpdated()
    Public Event DBReady()
    Public Event LostConnection()
    Public Event InitialiseDB()
    Public Event CouldNotConnectToDB()
    Public Event RequestSalesRepPassword()
    Public Event UserMessage(ByVal TempMessage As String)
    Public Event SetSalesRep(ByRef TempSalesRep As DBClasses.SalesRepClass)
    Public Event SetStore(ByRef TempSalesRep As DBClasses.StoreClass)
    Public Event DBObjectModifiedEvent(ByVal TempItem As String, ByVal TempWorkUID As Long, ByRef TempObject As Object)
    Public Event DBObjectAddedEvent(ByVal TempItem As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempAddedToObjectWorkUID As Integer)
    Public Event DBObjectRemovedEvent(ByVal TempItem As String, ByVal TempWorkUID As Long, ByVal TempRemovedFromObjectWorkUID As Integer)
    Public Event GotBasket(ByRef TempBasketData As Object)
    Public Enum eConnectionStatus
        Connecting
        Connected
        ConnectedToDB
        NotConnected
        Disconnected
        NeedLogin
        EditInitializationDB
    End Enum

    Public Enum eWaitingStep
        NotWaiting
        DatabaseConnection
    End Enum
    Public ReadOnly Property ConnectionStatus As String
        Get
            Return _ConnectionStatus
        End Get
    End Property

    Public Sub SetUI(ByRef TempUI As UIClass)
        UI = TempUI
    End Sub
    Public Sub Connect(Optional ByVal TempName As String = "", Optional ByVal TempPassword As String = "")
        Dim TempBool As Boolean = True
        Prg.Client.LoggedIn = False
        _ConnectionStatus = eConnectionStatus.Connecting
        RaiseEvent ConnectionStatusUpdated()
        If Prg.Client.DirectConnect = False Then
            TempBool = GetRemoteServerIPandPort(Prg.Client.ServerIP, Prg.Client.PortNo)
        End If
        If TempBool = True Then
            If TempName = "" Or TempPassword = "" Then
                If Prg.Client.Name = "" Or Prg.Client.Password = "" Then
                    _ConnectionStatus = eConnectionStatus.NeedLogin
                    RaiseEvent ConnectionStatusUpdated()
                    Dim TempPassWordInfo As New List(Of String)
                    TempPassWordInfo = UI.MainForm.RequestSalesRepPassword

                    If TempPassWordInfo.Count > 0 AndAlso TempPassWordInfo(0) <> "" Then
                        TempBool = True
                        TempName = TempPassWordInfo(0)
                        TempPassword = TempPassWordInfo(1)
                    Else
                        TempBool = False
                    End If
                Else
                    TempName = Prg.Client.Name
                    TempPassword = Prg.Client.Password
                End If
            End If

            If TempBool = True Then
                Prg.Client.ConnectionName = TempName
                Prg.Client.ConnectionPassword = TempPassword
                _ConnectionStatus = eConnectionStatus.Connecting
                RaiseEvent ConnectionStatusUpdated()
                Application.DoEvents()
                Dim TempReason As String = ""
                If Prg.Client.Connect(TempName, General.Encrypt(TempPassword, TempPassword), TempReason) = False Then
                    _ConnectionStatus = eConnectionStatus.NotConnected
                    RaiseEvent ConnectionStatusUpdated()
                    Prg.Client.Disconnect()
                End If
            End If
        End If
    End Sub
    Public Sub SendSalesRepPassword(ByVal TempPassword As String)
        Prg.Client.SendValue("[SalesRepPassword]", TempPassword)
    End Sub
    Public Sub AddRequest(ByRef TempRequest As RequestClass)
        RequestsList.Add(TempRequest)
        ProcessRequests()
    End Sub
    Private Function GetRemoteServerIPandPort(ByRef TempIP As String, ByRef TempPort As String) As Boolean
        Dim TempError As String
        GetRemoteServerIPandPort = False
        TempError = ""
        If Prg.Client.ConnectWebAddress <> "" Then
            If General.GetRemoteAddress(Prg.Client.ConnectWebAddress, TempIP, TempPort, TempError) = True Then
                If TempError = "" Then
                    Prg.Client.PortNo = Val(TempPort)
                    Prg.Client.ServerIP = TempIP
                    GetRemoteServerIPandPort = True
                Else
                    Prg.ErrorManager.AddError("CommunicationsClass->GetRemoteServerIPandPort: " & TempError)
                    GetRemoteServerIPandPort = False
                End If
            Else
                GetRemoteServerIPandPort = False
            End If
        Else
            MsgBox(Prg.Language.Translate("[Remote address not selected]"))
            GetRemoteServerIPandPort = False
        End If
    End Function
    Private Sub WaitForDBConnection()
        WaitingStatusForm = New fWaitingStatus
        ProgramStep = eWaitingStep.DatabaseConnection
        WaitingStatusForm.Status = Prg.Language.Translate("Connecting to database")
        WaitingSatus.StartWaiting()
    End Sub
    Private Sub ShowWaitingForm() Handles WaitingStatusEvent.ShowWaitingForm
        UI.ShowForm(WaitingStatusForm)
    End Sub
    Private Sub CloseWaitingForm() Handles WaitingStatusEvent.CloseWaitingForm
        UI.CloseForm(WaitingStatusForm)
    End Sub
    Private Sub WaitingTimedOut() Handles WaitingStatusEvent.TimedOut
        Select Case ProgramStep
            Case eWaitingStep.DatabaseConnection
                Prg.Client.Disconnect()
                _ConnectionStatus = eConnectionStatus.NotConnected
                RaiseEvent CouldNotConnectToDB()
                RaiseEvent ConnectionStatusUpdated()
        End Select
    End Sub
    Public Sub ProcessRequests()
        Dim TempRequest As RequestClass = Nothing
        If RequestsList.Count > 0 And ProcessingRequests = False Then
            ProcessingRequests = True
            TempRequest = RequestsList(0)
            TempRequest.ProcessRequest()
        End If
    End Sub
    Public Sub ClearRequests()
        For Each TempRequest As RequestClass In RequestsList
            TempRequest.Filled = False
            TempRequest.Delete = True
        Next
        ProcessingRequests = False
    End Sub
    Public Sub GotMessage(ByVal TempList As List(Of String)) Handles ClientEvent.GotMessage
        Prg.SetCulture()
        Select Case TempList(0)
            Case "[AccessDenied]" 'from server
                TempList.RemoveAt(0)
            Case "[Connected]" 'from server
                TempList.RemoveAt(0)
                ProcessEventConnected(TempList)
            Case "[SetUID]" 'from server
                TempList.RemoveAt(0)
                ProcessEventSetUID(TempList)
            Case "[Disconnect]" 'from server
                TempList.RemoveAt(0)
                ProcessEventDisconnect()
            Case "[Test]" 'from server
                TempList.RemoveAt(0)
                ProcessEventTest()
            Case "[User Message]" 'from server
                TempList.RemoveAt(0)
                ProcessEventUserMessage(TempList)
            Case "[InitialiseDB]" 'from server
                TempList.RemoveAt(0)
                ProcessEventInitialiseDB(TempList)
            Case "[DBReady]" 'from server
                TempList.RemoveAt(0)
                ProcessEventDBReady(TempList)
            Case "[RequestSalesRepPassword]" 'from server
                TempList.RemoveAt(0)
                ProcessEventRequestSalesRepPassword()
            Case "[SetSalesRep]" 'from server
                TempList.RemoveAt(0)
                ProcessEventSetSalesRep(TempList)
            Case "[SetStore]" 'from server
                TempList.RemoveAt(0)
                ProcessEventSetStore(TempList)

            Case "[DBData]" 'from server
                TempList.RemoveAt(0)
                ProcessEventRequestFilled(TempList)
            Case "[DBObjectModified]" 'from server
                TempList.RemoveAt(0)
                ProcessDBEventObjectModified(TempList)
            Case "[DBObjectAdded]" 'from server
                TempList.RemoveAt(0)
                ProcessDBEventObjectAdded(TempList)
            Case "[DBObjectRemoved]" 'from server
                TempList.RemoveAt(0)
                ProcessDBEventObjectRemoved(TempList)
            Case "[DBMultipleObjectsRemoved]" 'from server
                TempList.RemoveAt(0)
                ProcessDBEventMultipleObjectsRemoved(TempList)
            Case "[DBSearchResult]" 'from server
                TempList.RemoveAt(0)
                ProcessDBEventSearchResult(TempList)

            Case "[EventUserDisconnected]" 'from server
                TempList.RemoveAt(0)
                ProcessEventUserDisconnected(TempList)
            Case Else
                Prg.ErrorManager.AddError("CommunicationsClass->GotMessage: Unknown message: " & TempList(0))
        End Select
    End Sub
    Private Sub ServerEventDisconnected() Handles ClientEvent.Disconnected
        Prg.Client.LoggedIn = False
        ProcessEventDisconnect()
        RaiseEvent LostConnection()
    End Sub
    Private Sub ProcessEventConnected(ByRef TempList As List(Of String))
        _ConnectionStatus = eConnectionStatus.Connected
        RaiseEvent ConnectionStatusUpdated()
        Prg.Client.RandomKey = General.Decrypt(Prg.Client.ConnectionPassword, TempList(0))
        Prg.Client.LoggedIn = True
    End Sub
    Private Sub ProcessEventSetUID(ByRef TempList As List(Of String))
        Prg.Client.UID = TempList(0)
        Prg.Client.SendValue("[Monitor]", "[DBObjectModified]")
        Prg.Client.SendValue("[Monitor]", "[DBObjectAdded]")
        Prg.Client.SendValue("[Monitor]", "[DBObjectRemoved]")
        Prg.Client.SendValue("[Monitor]", "[DBMultipleObjectsRemoved]")
        WaitForDBConnection()
        Prg.Client.SendMessage("[RequestDBConnection]")
    End Sub
    Private Sub ProcessEventDisconnect()
        Prg.Client.Disconnect()
        _ConnectionStatus = eConnectionStatus.Disconnected
        RaiseEvent ConnectionStatusUpdated()
    End Sub
    Private Sub ProcessEventUserDisconnected(ByRef TempList As List(Of String))
        Dim TempUID As String = ""
        Dim TempUIDType As String = ""
        TempUID = TempList(0)
        TempUIDType = TempList(1)
        Select Case TempUIDType
            Case "DB"
                RaiseEvent DBDisconnected()
        End Select
    End Sub
    Private Sub ProcessEventTest()
        Prg.Client.SendMessage("[TestOK]")
    End Sub
    Private Sub ProcessEventUserMessage(ByRef TempList As List(Of String))
        WaitingSatus.StopWaiting()
        RaiseEvent UserMessage(TempList(0))
    End Sub
    Private Sub ProcessEventInitialiseDB(ByRef TempList As List(Of String))
        Prg.DB.Business = General.DeSerialize(TempList(0), True)
        WaitingSatus.StopWaiting()
        _ConnectionStatus = eConnectionStatus.EditInitializationDB
        RaiseEvent ConnectionStatusUpdated()

        RaiseEvent InitialiseDB()


    End Sub
    Private Sub ProcessEventDBReady(ByRef TempList As List(Of String))
        WaitingSatus.StopWaiting()
        Prg.Client.SendValue("[Monitor]", "[EventUserDisconnected]")
        _ConnectionStatus = eConnectionStatus.ConnectedToDB
        RaiseEvent ConnectionStatusUpdated()
        RaiseEvent DBReady()

        ProcessRequests()
        Prg.DB.GetObjectGlobal("BasketItems", 0)

    End Sub
    Private Sub ProcessEventSetSalesRep(ByRef TempList As List(Of String))
        RaiseEvent SetSalesRep(General.DeSerialize(TempList(0), True))
    End Sub
    Private Sub ProcessEventSetStore(ByRef TempList As List(Of String))
        RaiseEvent SetStore(General.DeSerialize(TempList(0), True))
    End Sub
    Private Sub ProcessEventRequestSalesRepPassword()
        WaitingSatus.StopWaiting()
        RaiseEvent RequestSalesRepPassword()
    End Sub
    Private Sub ProcessEventRequestFilled(ByRef TempList As List(Of String))
        Dim TempData As Object = Nothing
        SyncLock RequestsList
            If TempList.Count > 1 Then
                Select Case TempList(0)
                    Case "Address", "BasketItem", "Box", "Bundle", "Business", "BusinessHours", "ClubMemberInfo",
                         "Country", "Coupon", "Deposit", "File", "Group", "GroupPropertyDefinition", "GroupPropertyDefinitions",
                         "Inventories", "InvoiceTemplate",
                         "Multiple Objects",
                         "Note",
                         "ObjectFromWorkUID",
                         "Person", "Price", "Product", "PropertyDefinition", "PropertyValue",
                         "SalesRep", "SalesReps", "ShippingGrid", "ShippingLocation", "ShippingRate", "ShippingService",
                         "SingleBasketItem",
                         "State", "Store", "Stores", "Supplier", "SupplierCode",
                         "Tax", "Thumbnail",
                         "WebHtmlTemplate", "WebCommand", "WebSite", "WebSiteUpdate", "WeightPriceUnit"
                        TempData = General.DeSerialize(TempList(1), True)
                    Case "BasketItems"
                        TempData = General.DeSerialize(TempList(1), True)
                        RaiseEvent GotBasket(TempData)
                    Case Else
                        TempData = TempList(1)
                End Select
            End If

            If RequestsList.Count > 0 Then
                RequestsList(0).ReturnedObject = TempData
                RequestsList(0).Filled = True
                RequestsFilledList.Add(RequestsList(0))
                RequestsList.RemoveAt(0)
            End If
            ProcessingRequests = False
        End SyncLock

        If RequestsList.Count > 0 Then
            ProcessRequests()
        End If

    End Sub
    Private Sub ProcessDBEventObjectModified(ByRef TempList As List(Of String))
        Dim TempItemInfo As String = TempList(0).Substring(TempList(0).IndexOf(":") + 1)
        Dim TempObject As Object
        Dim TempClass As DBClasses.SimpleDBObjectEvent
        Dim TempWorkUID As Long
        Dim TempWorkUIDLong As Long
        Dim TempType As String
        If TempItemInfo.StartsWith("_") Then 'item is not a simple property
            TempObject = General.DeSerialize(TempItemInfo.Substring(1), True)
            TempType = TempObject.GetType.ToString
            Select Case TempType
                Case "DBClasses.SimpleDBObjectEvent"
                    TempClass = CType(TempObject, DBClasses.SimpleDBObjectEvent)
                    TempWorkUID = TempClass.ObjectWorkUID
                    RaiseEvent DBObjectModifiedEvent(TempList(0).Substring(0, TempList(0).IndexOf(":")), TempWorkUID, TempClass)
                Case Else
                    Prg.ErrorManager.AddError("CommunicationsClass->ProcessDBEventObjectModified: Unknown object type: " & TempObject.GetType.ToString)
            End Select

        Else
            TempWorkUIDLong = Val(TempList(0).Substring(TempList(0).IndexOf(":") + 1))
            RaiseEvent DBObjectModifiedEvent(TempList(0).Substring(0, TempList(0).IndexOf(":")), TempWorkUIDLong, Nothing)
        End If
    End Sub
    Private Sub ProcessDBEventObjectAdded(ByRef TempList As List(Of String))

        RaiseEvent DBObjectAddedEvent(TempList(0), TempList(1), Val(TempList(2)), Val(TempList(3)))
    End Sub
    Private Sub ProcessDBEventObjectRemoved(ByRef TempList As List(Of String))
        RaiseEvent DBObjectRemovedEvent(TempList(0), Val(TempList(1)), Val(TempList(2)))
    End Sub
    Private Sub ProcessDBEventMultipleObjectsRemoved(ByRef TempList As List(Of String))
        For Each TempListItem As Long In General.DecodeMessageLong(TempList(1))
            RaiseEvent DBObjectRemovedEvent(TempList(0), TempListItem, Val(TempList(2)))
        Next
    End Sub
    Private Sub ProcessDBEventSearchResult(ByRef TempList As List(Of String))
        Dim TempLoadUID As Long = 0
        Dim TempData As Object = Nothing
        TempLoadUID = TempList(0)
        If TempList.Count > 1 Then
            TempData = General.DeSerialize(TempList(1), True)
        End If
        DBClass.ProcessSearchResult(TempLoadUID, TempData)
    End Sub

End Class
