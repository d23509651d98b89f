' Routes the client's database requests to a server and passes its notifications on. Most request
' methods put their arguments into a list of strings, encode it with
' ModGeneral.General.EncodeMessage and hand it to RequestClass.GetRequest under a bracketed
' command tag. Searches and search cancels instead send a "[DBRequest]" list straight through
' ModGeneral.Prg.Client.SendList. Replies to searches are matched to callbacks held in the shared
' SearchResults list, which is only touched under a lock on itself. GetObjectHandler turns an
' object-type name into a fetch and usually raises GotObject, and GetObjectGlobal runs that
' dispatch on its own thread.
Imports System.Data.OleDb
Imports DBClasses
Imports System.Threading

Partial Public Class DBClass

#Region "Event Handlers"
    ''' <summary>
    ''' Loads the Business record first. GetSalesReps and GetStores read Business.WorkUID, so a
    ''' Business must have been assigned before they are called.
    ''' </summary>
    Private Sub ProcessDBReady()
        GetObjectHandler("Business", 0)
    End Sub
    ''' <summary>
    ''' Only clears the Connected flag; nothing here tries to reconnect.
    ''' </summary>
    Private Sub LostConnection() Handles Communications.LostConnection
        Connected = False

    End Sub
    ''' <summary>
    ''' A modification involves a single object, so the property-name and related-WorkUID slots of
    ''' ProcessEvent get "" and 0 and the changed object is passed as the payload.
    ''' </summary>
    Private Sub DBObjectModifiedHandler(ByVal TempItem As String, ByVal TempWorkUID As Long, ByRef TempObject As Object) Handles Communications.DBObjectModifiedEvent
        EventMonitorClass.ProcessEvent(EventMonitorClass.eEventType.ObjectModified, TempWorkUID, TempItem, "", 0, TempObject)
    End Sub
    ''' <summary>
    ''' The WorkUID of the object that received the addition goes in the related-object slot. No
    ''' object payload is passed, so listeners must fetch the added object themselves.
    ''' </summary>
    Private Sub DBObjectAddedHandler(ByVal TempItem As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer) Handles Communications.DBObjectAddedEvent
        EventMonitorClass.ProcessEvent(EventMonitorClass.eEventType.ObjectAddedToThisObject, TempWorkUID, TempItem, TempPropertyName, TempObjectAddedToWorkUID, Nothing)
    End Sub
    Private Sub DBObjectRemovedHandler(ByVal TempItem As String, ByVal TempWorkUID As Long, ByVal TempObjectRemovedFromWorkUID As Integer) Handles Communications.DBObjectRemovedEvent
        EventMonitorClass.ProcessEvent(EventMonitorClass.eEventType.ObjectRemovedFromThisObject, TempWorkUID, TempItem, TempItem, TempObjectRemovedFromWorkUID, Nothing)
    End Sub
    ''' <summary>
    ''' The whole basket is replaced by the received data; no merge with the previous value takes
    ''' place.
    ''' </summary>
    Private Sub GotBasket(ByRef TempBasketData As Object) Handles Communications.GotBasket
        Basket = TempBasketData
    End Sub
#End Region

#Region "Exposed Routines"
    Public Sub ObjectEdited(ByVal TempWorkUID As Long, ByRef TempList As List(Of String))
        ModifyObject(TempWorkUID, TempList)
    End Sub
    ''' <summary>
    ''' The arguments reach ModifyObject in a different order (object before database name) from the
    ''' one this overload takes.
    ''' </summary>
    Public Sub ObjectEdited(ByVal TempWorkUID As Long, ByRef TempDBName As String, ByRef TempObject As Object)
        ModifyObject(TempWorkUID, TempObject, TempDBName)
    End Sub
    Public Sub GetSalesRep(ByVal TempWorkUID As Long)
        GetObjectHandler("SalesRep", TempWorkUID)
    End Sub
    Public Sub GetStore(ByVal TempWorkUID As Long)
        GetObjectHandler("Store", TempWorkUID)
    End Sub
    Public Sub GetSalesReps(ByVal TempForceLoad As Boolean)
        ' The flag is set as soon as GetObjectHandler returns, whether or not any data came back.
        ' After that, calls with False send no request until a True forces a reload.
        If SalesRepsLoaded = False Or TempForceLoad = True Then
            GetObjectHandler("SalesReps", Business.WorkUID)
            SalesRepsLoaded = True
        End If
    End Sub
    Public Sub GetStores(ByVal TempForceLoad As Boolean)
        If StoresLoaded = False Or TempForceLoad = True Then
            GetObjectHandler("Stores", Business.WorkUID)
            StoresLoaded = True
        End If
    End Sub
    ''' <summary>
    ''' Parameters are encoded by position only, with no names, so the order of the Add calls is
    ''' part of the message: parent WorkUID, object type, property name, new object WorkUID, then
    ''' the copy source (0 when none is given).
    ''' </summary>
    Public Sub AddObject(ByVal TempObjectToAddToWorkUID As Integer, ByVal TempObjectType As String, ByVal TempPropertyName As String, ByVal TempObjectToAddWorkUID As String, Optional ByVal TempCopyFromThisObjectWorkUID As Integer = 0)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempObjectToAddToWorkUID.ToString)
        ParametersList.Add(TempObjectType)
        ParametersList.Add(TempPropertyName)

        ParametersList.Add(TempObjectToAddWorkUID.ToString)
        ParametersList.Add(TempCopyFromThisObjectWorkUID.ToString)
        ' The reply and the flag are not read; the call is made only for its effect on the server.
        Dim TempObject As Object = RequestClass.GetRequest("[DBAddObject]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    Public Sub AddObjectToObject(ByVal TempObjectToAddToWorkUID As Integer, ByVal TempPropertyName As String, ByVal TempObjectToAddWorkUID As Integer)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempObjectToAddToWorkUID.ToString)
        ParametersList.Add(TempPropertyName)

        ParametersList.Add(TempObjectToAddWorkUID.ToString)
        Dim TempObject As Object = RequestClass.GetRequest("[DBAddObjectToObject]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    ''' <summary>
    ''' Sends the sales-rep WorkUID followed by the person WorkUID, in that order.
    ''' </summary>
    Public Sub AddNewSalesRep(ByVal TempSalesRepWorkUID As Long, ByVal TempPersonWorkUID As Long)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempSalesRepWorkUID.ToString)
        ParametersList.Add(TempPersonWorkUID.ToString)

        Dim TempObject As Object = RequestClass.GetRequest("[DBAddNewSalesRep]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    ''' <summary>
    ''' TempObjectToRemoveWorkUID is already a String, so its ToString below leaves the value
    ''' unchanged.
    ''' </summary>
    Public Sub RemoveObject(ByVal TempObjectToRemoveFromWorkUID As Integer, ByVal TempPropertyName As String, ByVal TempObjectToRemoveWorkUID As String, Optional ByVal TempRemoveMode As eRemoveMode = eRemoveMode.Simple)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempObjectToRemoveFromWorkUID.ToString)
        ParametersList.Add(TempPropertyName)

        ParametersList.Add(TempObjectToRemoveWorkUID.ToString)
        ' Val turns the enum into its number, for example 1 for RemoveFromAllParents.
        ParametersList.Add(Val(TempRemoveMode))
        Dim TempObject As Object = RequestClass.GetRequest("[DBRemoveObject]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    Public Sub AttachSingleObject(ByVal TempObjectToAttachWorkUID As Long, ByVal TempPropertyName As String, ByVal TempObjectToAttachTo As Long)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempObjectToAttachWorkUID.ToString)
        ParametersList.Add(TempPropertyName)

        ParametersList.Add(TempObjectToAttachTo.ToString)
        Dim TempObject As Object = RequestClass.GetRequest("[DBAttachSingleObject]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    ''' <summary>
    ''' The order here is property name first, then WorkUID. AttachSingleObject sends the WorkUID
    ''' first, so the two messages are not mirror images.
    ''' </summary>
    Public Sub DetachSingleObject(ByVal TempObjectToDetachFromWorkUID As Long, ByVal TempPropertyName As String)
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempPropertyName)
        ParametersList.Add(TempObjectToDetachFromWorkUID.ToString)
        Dim TempObject As Object = RequestClass.GetRequest("[DBDetachSingleObject]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    Public Sub AddItemToBasket(ByVal TempSalesRepWhoGetsTheItemWorkUID As Long, ByVal TempCurrentSalesRepGetsTheItem As Boolean, ByVal TempItemWorkUID As Long)
        ' When the current sales rep should get the item, the passed WorkUID is replaced by -2.
        ' For example, AddItemToBasket(57, True, 900) sends "-2" and "900", and the 57 is dropped.
        If TempCurrentSalesRepGetsTheItem = True Then TempSalesRepWhoGetsTheItemWorkUID = -2
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ParametersList.Add(TempSalesRepWhoGetsTheItemWorkUID.ToString)
        ParametersList.Add(TempItemWorkUID.ToString)
        Dim TempObject As Object = RequestClass.GetRequest("[DBAddItemToBasket]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    Public Sub RemoveItemsFromBasket(ByRef TempWorkUIDs As List(Of Long))
        Dim BlankBool As Boolean = False
        Dim ParametersList As New List(Of String)
        ' The WorkUID list is encoded on its own first, and that one string becomes the only
        ' parameter, so the message carries an encoding nested inside another.
        ParametersList.Add(ModGeneral.General.EncodeMessage(TempWorkUIDs))
        Dim TempObject As Object = RequestClass.GetRequest("[DBRemoveItemsFromBasket]", ModGeneral.General.EncodeMessage(ParametersList), BlankBool)
    End Sub
    ''' <summary>
    ''' Sent straight to the client connection, without RequestClass, so no reply is awaited. Any
    ''' callback registered in SearchResults for this search stays there.
    ''' </summary>
    Public Sub CancelSearch(ByVal TempSearchWorkUID As Long)
        Dim DataList As New List(Of String)
        Dim ParametersList As New List(Of String)

        DataList.Add("[DBRequest]")
        DataList.Add("[DBCancelSearch]")

        ParametersList.Add(TempSearchWorkUID.ToString)

        DataList.Add(ModGeneral.General.EncodeMessage(ParametersList))

        ModGeneral.Prg.Client.SendList(DataList)
    End Sub
    Public Sub Search(ByVal TempWorkUIDOfObjectToSearch As Long, ByVal TempPropertyNameToSearch As String, ByRef TempSearch As SearchClass, ByRef TempFormToInvokeOnResult As Control, ByRef TempRoutineToInvokeOnResult As Object)
        ' The callback is registered and the request sent while the lock is held.
        ' ProcessSearchResult takes the same lock, so a fast reply cannot be handled before its
        ' entry exists.
        SyncLock (SearchResults)
            Dim SearchResult As New SearchResultClass
            ' Replies are matched on the SearchClass's WorkUID, so two searches that share a
            ' WorkUID both receive the same result.
            SearchResult.WorkUID = TempSearch.WorkUID
            SearchResult.FormToInvoke = TempFormToInvokeOnResult
            SearchResult.RoutineToInvoke = TempRoutineToInvokeOnResult
            SearchResults.Add(SearchResult)
            PerformSearch(TempWorkUIDOfObjectToSearch, TempPropertyNameToSearch, TempSearch)
        End SyncLock
    End Sub
    Private Sub PerformSearch(ByVal TempWorkUIDOfObjectToSearch As Long, ByVal TempPropertyNameToSearch As String, ByRef TempSearch As SearchClass)
        Dim DataList As New List(Of String)
        Dim ParametersList As New List(Of String)

        DataList.Add("[DBRequest]")
        DataList.Add("[DBSearch]")
        ParametersList.Add(TempWorkUIDOfObjectToSearch.ToString)
        ParametersList.Add(TempPropertyNameToSearch)
        ' The SearchClass goes across as a serialized string in the third position, after the
        ' target WorkUID and property name.
        ParametersList.Add(ModGeneral.General.Serialize(TempSearch, True))

        DataList.Add(ModGeneral.General.EncodeMessage(ParametersList))

        ModGeneral.Prg.Client.SendList(DataList)
    End Sub
    ''' <summary>
    ''' Shared, because SearchResults is shared, so a reply reaches callbacks registered through any
    ''' DBClass instance.
    ''' </summary>
    Public Shared Sub ProcessSearchResult(TempWorkUID As Long, ByRef TempData As Object)
        Dim SearchResult As SearchResultClass
        SyncLock (SearchResults)
            Dim TempResults As List(Of SearchResultClass) = New List(Of SearchResultClass)
            SearchResult = Nothing
            ' Every entry with a matching WorkUID gets ProcessResult once. For example, with
            ' entries 5, 7 and 5, a reply for 5 runs both 5s and leaves 7 in the list.
            For Each SearchResult In SearchResults
                If SearchResult.WorkUID = TempWorkUID Then
                    SearchResult.ProcessResult(TempData)
                    TempResults.Add(SearchResult)
                End If
            Next
            ' Removal waits until after the first loop because removing from a List during For
            ' Each over it throws. Once removed, a second reply with the same WorkUID finds no
            ' callback.
            For Each SearchResult In TempResults
                SearchResults.Remove(SearchResult)
            Next
        End SyncLock
    End Sub
#End Region

#Region "Send Data"
    Public Sub GetObjectGlobal(ByVal TempObjectType As String, ByVal TempWorkUID As Long)
        Dim TempParameters As New List(Of Object)
        TempParameters.Add(TempObjectType)
        TempParameters.Add(TempWorkUID)
        ' The fetch runs on a new thread so the caller is not blocked. Events raised by
        ' GetObjectHandler therefore fire on that worker thread, not the caller's.
        Dim TempThread As New Thread(AddressOf ProcessGetObjectHandler)
        TempThread.Start(TempParameters)
    End Sub
    Private Sub ProcessGetObjectHandler(ByVal TempParameters As Object)
        ' The untyped list is read by position (index 0 type name, index 1 WorkUID) and converted
        ' at run time to the handler's parameter types.
        GetObjectHandler(TempParameters(0), TempParameters(1))
    End Sub
    Private Sub GetObjectHandler(ByVal TempObjectType As String, ByVal TempWorkUID As Long)
        Dim ReturnValue As Object = Nothing
        Dim TempData As Object = Nothing
        Dim ReturnValueCollection As New Collection
        Dim ReturnCollection As Collection

        ' BasketItems and Stores wrap their data in a Collection with an "Object Type" key plus a
        ' key named after the type. SalesRep, SalesReps and Store raise GotObject with the
        ' helper's own return value. The remaining cases raise no event here.
        Select Case TempObjectType
            Case "BasketItems"
                ReturnCollection = New Collection
                ReturnCollection.Add("BasketItems", "Object Type")
                ReturnCollection.Add(GetObject("BasketItems", TempWorkUID), "BasketItems")

                RaiseEvent GotObject(ReturnCollection)

            Case "Business"
                ProcessDataRequestGetBusiness()
            Case "BusinessHours"
                ProcessDataRequestGetBusinessHours(TempWorkUID)
            Case "SalesRep"
                RaiseEvent GotObject(ProcessDataRequestGetSalesRep(TempWorkUID))
            Case "SalesReps"
                RaiseEvent GotObject(ProcessDataRequestGetSalesReps)
            Case "Store"
                RaiseEvent GotObject(ProcessDataRequestGetStore(TempWorkUID))
            Case "Stores"
                ReturnCollection = New Collection
                ReturnCollection.Add("Stores", "Object Type")
                ReturnCollection.Add(ProcessDataRequestGetStores(Nothing), "Stores")

                RaiseEvent GotObject(ReturnCollection)
            Case "Person"
                ProcessDataRequestGetPerson(TempWorkUID)
            Case "Address"
                ProcessDataRequestGetAddress(TempWorkUID)
            Case "ContactPhone"
                ProcessDataRequestGetContactPhone(TempWorkUID)
            Case "ContactEmail"
                ProcessDataRequestGetContactEmail(TempWorkUID)
            Case "ContactWebSite"
                ProcessDataRequestGetContactWebSite(TempWorkUID)
            Case "ProductList"
                ProcessDataRequestGetProductList(TempWorkUID)
            Case Else
                ' An unknown type name is only logged; no GotObject is raised, so a caller waiting
                ' on that event gets nothing.
                ModGeneral.Prg.ErrorManager.AddError("DBClass->GetObjectHandler: " & TempObjectType)
        End Select
    End Sub
    Public Function GetObjectFromWorkUID(ByVal TempWorkUID As Long) As Object
        GetObjectFromWorkUID = GetObject("ObjectFromWorkUID", TempWorkUID)
    End Function
    Public Function GetObjectFromID(ByVal TempObjectType As String, ByVal TempID As String) As Object
        Dim TempList As New List(Of String)
        TempList.Add(TempObjectType)
        TempList.Add(TempID)
        ' Type and ID are encoded together into one string, which GetObject passes on as its
        ' WorkID argument.
        GetObjectFromID = GetObject("ObjectFromID", ModGeneral.General.EncodeMessage(TempList))
    End Function
    Public Function GetObject(ByVal TempObjectName As String, ByVal TempObjectWorkID As Object) As Object
        Dim ReturnValue As Object = Nothing
        Dim ReturnWithError As Boolean = False
        Dim TempList As New List(Of String)
        TempList.Add(TempObjectName)
        TempList.Add(TempObjectWorkID)
        Dim TempReply As Object = RequestClass.GetRequest("[Data]", ModGeneral.General.EncodeMessage(TempList), ReturnWithError)
        ' The reply is kept only when GetRequest sets this flag to True; otherwise the caller gets
        ' Nothing. Here the flag works as a has-result indicator.
        If ReturnWithError = True Then
            ReturnValue = TempReply
        Else
            ReturnValue = Nothing
        End If
        GetObject = ReturnValue
    End Function
    Public Function GetObjectsFromWorkUIDs(ByVal TempObjectWorkID As List(Of Long)) As Object
        Dim ReturnValue As Object = Nothing
        Dim ReturnWithError As Boolean = False
        Dim TempList As New List(Of String)
        TempList.Add("Multiple Objects")

        TempList.Add(ModGeneral.General.EncodeMessage(TempObjectWorkID))
        Dim TempReply As Object = RequestClass.GetRequest("[Data]", ModGeneral.General.EncodeMessage(TempList), ReturnWithError)
        ' Same rule as GetObject. In addition, a Nothing reply is logged, but a non-Nothing reply
        ' whose flag stays False still returns Nothing without a log entry.
        If ReturnWithError = True Then
            ReturnValue = TempReply
        End If
        If IsNothing(TempReply) Then
            ModGeneral.Prg.ErrorManager.AddError("DBClass->GetObjectsFromWorkUIDs: TempReply is nothing.")
        End If
        GetObjectsFromWorkUIDs = ReturnValue
    End Function

    Public Function GetSimpleDBRecord(ByVal TempDBName As String, ByVal TempRecordID As String) As Object
        Dim ReturnValue As Object = Nothing
        ' An empty ID returns Nothing before any request is made.
        If TempRecordID = "" Then Return Nothing
        Dim SearchTerms As List(Of String) = Nothing
        Dim Data As Object = Nothing
        Dim TempList As New List(Of String)
        TempList.Add(TempDBName)
        TempList.Add(TempRecordID)
        ReturnValue = GetObject("GetRecordFromID", ModGeneral.General.EncodeMessage(TempList))
        ' A Nothing reply is passed through as Nothing; only a real reply is deserialized into an
        ' object.
        If IsNothing(ReturnValue) = False Then
            ReturnValue = ModGeneral.General.DeSerialize(ReturnValue, True)
        End If
        GetSimpleDBRecord = ReturnValue
    End Function

    Public Sub ProcessDataRequestGetBusiness()
        Dim TempBusiness As BusinessClass = Nothing
        Try
            ' Goes through the program-wide ModGeneral.Prg.DB instance rather than Me. A reply
            ' that cannot convert to BusinessClass throws here and lands in the Catch.
            TempBusiness = ModGeneral.Prg.DB.GetObject("BusinessSerial", 0)
            ModGeneral.Prg.DB.Business = TempBusiness
            ' Raised only after the assignment succeeds. On any exception the message is logged
            ' and GotBusiness is not raised.
            RaiseEvent GotBusiness()
        Catch ex As Exception
            ModGeneral.Prg.ErrorManager.AddError("DBClass->ProcessDataRequestGetBusiness: " & ex.Message)
        End Try

    End Sub
#End Region

End Class
