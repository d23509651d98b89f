''' <summary>
''' Builds and sends the server's replies and event notices to connected clients over the Client
''' link. Most replies are string lists that start with the tag [DBData], then an item name, then a
''' serialized payload. Requested objects are found in DBFileClass.AllObjects by WorkUID string key,
''' in the Business lists, or through the invoice and purchase record stores. Before sending, most
''' methods write the stored object into a string list with SaveToList and read it back into a new
''' instance with LoadFromList, and it is that new instance that is serialized. The Client and DB
''' fields must be set before any method runs; a few methods use Prg.Client or Prg.DB instead.
''' </summary>
Public Class DBCommunicationsClass

    '****************************************************************************
    Public Client As ClientClass = Nothing

    '****************************************************************************
    Public DB As DBClass = Nothing

    '****************************************************************************
    Public Enum eDBObjectType
        ''' <summary>
        ''' Members have explicit values starting at 1, so a value of 0 is not one of them.
        ''' </summary>
        Store = 1
        ContactPhone = 2
        ContactWebSite = 3
        ContactEmail = 4
        ProductList = 5

    End Enum

    '****************************************************************************
    '****************************************************************************
    Public Sub SendNewWorkUIDs(ByRef TempDBUser As DBUserClass, TempWorkUIDs As List(Of Long))

        ' The WorkUID list is packed into a single string with General.EncodeMessage and sent as
        ' the NewWorkUIDs value of a [DBData] message.
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "NewWorkUIDs", General.EncodeMessage(TempWorkUIDs))

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendSalesRep(ByRef TempDBUser As DBUserClass, TempOnlyOneSalesRep As Boolean)

        ' One list is reused for both round trips, so it is cleared between them; that way the
        ' Person load reads only what the Person wrote.
        Dim TempList As New List(Of String)
        Dim TempSalesRep As New DBClasses.SalesRepClass
        Dim TempPerson As New DBClasses.PersonClass

        ' The sales rep goes through SaveToList and LoadFromList into a new SalesRepClass, and the
        ' Person is handled the same way and attached afterwards. The instance that gets
        ' serialized is therefore built separately from the user's own SalesRep object.
        TempDBUser.SalesRep.SaveToList(TempList, True)
        TempSalesRep.LoadFromList(TempList)

        TempList.Clear()

        TempDBUser.SalesRep.Person.SaveToList(TempList, True)
        TempPerson.LoadFromList(TempList)
        TempSalesRep.Person = TempPerson

        ' The access entry is added only to the instance being sent, not to TempDBUser.SalesRep.
        ' SendLoggedInOK passes True when the business has exactly one sales rep.
        If TempOnlyOneSalesRep = True Then TempSalesRep.Access.Add("-SelectSalesRep")

        Client.SendValueTo(TempDBUser.Name, "[SetSalesRep]", General.Serialize(TempSalesRep))

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendStore(ByRef TempDBUser As DBUserClass)

        ' Nothing is sent when the sales rep has no stores. Otherwise only the first store, index
        ' 0, is rebuilt and sent as [SetStore].
        If TempDBUser.SalesRep.Stores.Count > 0 Then

            Dim TempStore As New DBClasses.StoreClass
            Dim TempList As New List(Of String)

            TempDBUser.SalesRep.Stores(0).SaveToList(TempList, True)
            TempStore.LoadFromList(TempList)

            Client.SendValueTo(TempDBUser.Name, "[SetStore]", General.Serialize(TempStore))

        End If

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendLocalWebfilesPath(ByRef TempDBUser As DBUserClass)

        ' Sends the configured web files folder from Prg.Settings as the WebFilesPath value.
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "WebFilesPath", Prg.Settings.WebFilesPath)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendLockOK(ByRef TempDBUser As DBUserClass)

        ' The two lock replies share the LockResult name and differ only in value: [DBLockOK] here
        ' and [NoLock] in SendNoLock.
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "LockResult", "[DBLockOK]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendNoLock(ByRef TempDBUser As DBUserClass)

        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "LockResult", "[NoLock]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendLoggedInOK(ByRef TempDBUser As DBUserClass)

        ' Order of the login reply: password accepted, then [DBReady], then the sales rep, then
        ' the first store. So the client has its sales rep before it receives the store.
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "SalesRepPassword", "[OK]")
        Client.SendMessageTo(TempDBUser.Name, "[DBReady]")
        ' With exactly one sales rep in the business, SendSalesRep marks the rep with
        ' -SelectSalesRep; with any other count the rep is sent without that entry.
        If Prg.DB.Business.SalesReps.Count = 1 Then

            SendSalesRep(TempDBUser, True)

        Else

            SendSalesRep(TempDBUser, False)

        End If
        SendStore(TempDBUser)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendPasswordError(ByRef TempDBUser As DBUserClass)

        ' Same SalesRepPassword value name as the OK and AlreadyLoggedIn replies, with the value
        ' [Wrong]. This one is sent through Prg.Client rather than the Client field.
        Prg.Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "SalesRepPassword", "[Wrong]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendAlreadyLoggedIn(ByRef TempDBUser As DBUserClass)

        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "SalesRepPassword", "[AlreadyLoggedIn]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendModifyOK(ByRef TempDBUser As DBUserClass)

        ' ModifyResult carries [DBEditOK] here and [DBEditError] in SendModifyError.
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "ModifyResult", "[DBEditOK]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendModifyError(ByRef TempDBUser As DBUserClass)

        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "ModifyResult", "[DBEditError]")

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendModifiedObjectEvent(ByRef TempObject As Object)
        ' The branch is chosen by the full type name of the object. For example, a
        ' SimpleDBObjectEvent is sent whole as its type name plus ":_" plus the serialized object.
        Dim TempObjectType As String = TempObject.GetType.ToString
        Select Case TempObjectType
            Case "DBClasses.SimpleDBObjectEvent"
                ' Unlike the methods above, SendValueWithParameter is called without a user name.
                Client.SendValueWithParameter("[DBEvent]", "[DBObjectModified]", TempObject.GetType.ToString & ":_" & General.Serialize(TempObject))
            Case Else
                ' For any other type only the type name and the WorkUID are sent, read late-bound
                ' through Object. An object whose type name is DBClasses.StoreClass with WorkUID
                ' 42 gives "DBClasses.StoreClass:42", so every object sent through this branch
                ' needs a WorkUID member.
                Client.SendValueWithParameter("[DBEvent]", "[DBObjectModified]", TempObject.GetType.ToString & ":" & TempObject.WorkUID.ToString)
        End Select
    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendAddedObjectEvent(ByRef TempObjectType As String, ByRef TempPropertyName As String, TempObjectWorkUID As Long, TempAddedToWorkUID As Long)

        ' The added-object notice is a six-element list in fixed order: the two tags, then the
        ' object type, the property name, the new object's WorkUID and the WorkUID of the object
        ' it was added to. It is sent with Prg.Client.SendList, which takes no user name.
        Dim TempMessage As New List(Of String)
        TempMessage.Add("[DBEvent]")
        TempMessage.Add("[DBObjectAdded]")
        TempMessage.Add(TempObjectType)
        TempMessage.Add(TempPropertyName)
        TempMessage.Add(TempObjectWorkUID.ToString)
        TempMessage.Add(TempAddedToWorkUID.ToString)
        Prg.Client.SendList(TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendRemovedObjectEvent(ByRef TempPropertyName As String, TempObjectWorkUID As Long, TempRemovedFromWorkUID As Long)

        ' Five elements: the two tags, the property name, the removed object's WorkUID and the
        ' WorkUID it was removed from. Unlike the added notice, no object type is included.
        Dim TempMessage As New List(Of String)
        TempMessage.Add("[DBEvent]")
        TempMessage.Add("[DBObjectRemoved]")
        TempMessage.Add(TempPropertyName)
        TempMessage.Add(TempObjectWorkUID.ToString)
        TempMessage.Add(TempRemovedFromWorkUID.ToString)
        Prg.Client.SendList(TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendRemovedObjectEvent(ByRef TempPropertyName As String, TempObjectWorkUIDs As List(Of Long), TempRemovedFromWorkUID As Long)

        ' The list overload uses the [DBMultipleObjectsRemoved] tag and packs all WorkUIDs into
        ' one element with General.EncodeMessage. The message therefore keeps five elements
        ' however many objects were removed.
        Dim TempMessage As New List(Of String)
        TempMessage.Add("[DBEvent]")
        TempMessage.Add("[DBMultipleObjectsRemoved]")
        TempMessage.Add(TempPropertyName)
        TempMessage.Add(General.EncodeMessage(TempObjectWorkUIDs))
        TempMessage.Add(TempRemovedFromWorkUID.ToString)
        Prg.Client.SendList(TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendWebStatsData(ByRef TempDBUser As DBUserClass, TempParameter As String)

        ' The parameter is passed unchanged to GetWebStatsData, and whatever it returns is
        ' serialized as the WebStats value. The invoices and purchases methods below follow the
        ' same pattern with their own getters.
        Dim TempOutput As Object = Nothing
        TempOutput = Prg.DB.WebStats.GetWebStatsData(TempParameter)
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "WebStats", General.Serialize(TempOutput))

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendInvoicesData(ByRef TempDBUser As DBUserClass, TempParameter As String)

        Dim TempOutput As Object = Nothing
        TempOutput = Prg.DB.InvoicesData.GetInvoicesData(TempParameter)
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "Invoices", General.Serialize(TempOutput))

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendPurchasesData(ByRef TempDBUser As DBUserClass, TempParameter As String)

        Dim TempOutput As Object = Nothing
        TempOutput = Prg.DB.PurchasesData.GetData(TempParameter)
        Client.SendValueWithParameterTo(TempDBUser.Name, "[DBData]", "Purchases", General.Serialize(TempOutput))

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendPropertiesValuesStores(ByRef TempDBUser As DBUserClass, TempProperties As List(Of String), Optional TempValuesToFind As List(Of Integer) = Nothing, Optional TempValueName As String = "")

        ' The optional value filter and value name are passed straight to
        ' General.GetPropertiesValuesFromObject along with the property names. When the caller
        ' omits them, Nothing and an empty string go through.
        Dim TempList As New List(Of String)
        Dim TempPropertyValues As New List(Of Collection)
        TempPropertyValues = General.GetPropertiesValuesFromObject(DB.Business.Stores, TempProperties, TempValuesToFind, TempValueName)
        ' The reply is a three-element list: [DBData], the item name Store, then the serialized
        ' property values taken from every store in DB.Business.Stores.
        TempList.Add("[DBData]")
        TempList.Add("Store")
        TempList.Add(General.Serialize(TempPropertyValues))
        Client.SendListTo(TempDBUser.Name, TempList)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendPropertiesValuesSalesReps(ByRef TempDBUser As DBUserClass, TempProperties As List(Of String))

        Dim TempList As New List(Of String)
        Dim TempPropertyValues As New List(Of Collection)
        ' Same three-element layout as the store version, but read from the SalesReps list, with
        ' no value filter, and under the item name SalesReps.
        TempPropertyValues = General.GetPropertiesValuesFromObject(DB.Business.SalesReps, TempProperties)
        TempList.Add("[DBData]")
        TempList.Add("SalesReps")
        TempList.Add(General.Serialize(TempPropertyValues))
        Client.SendListTo(TempDBUser.Name, TempList)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendPropertiesValuesGeneral(ByRef TempDBUser As DBUserClass, TempProperties As List(Of String), TempWorkUID As Integer, TempItem As String)

        Dim TempList As New List(Of String)
        Dim TempPropertyValue As Object = Nothing

        ' AllObjects is keyed by the WorkUID as a string, so the Integer parameter is turned into
        ' text for both the check and the lookup.
        If DBFileClass.AllObjects.Contains(TempWorkUID.ToString) Then

            Dim TempObject As Object = Nothing
            TempObject = DBFileClass.AllObjects(TempWorkUID.ToString)
            ' If the key exists but holds Nothing, TempPropertyValue stays Nothing and a
            ' serialized Nothing is sent as the third element.
            If Not IsNothing(TempObject) Then

                TempPropertyValue = General.GetPropertiesValuesFromObject(TempObject, TempProperties)

            End If

            TempList.Add("[DBData]")
            TempList.Add(TempItem)
            TempList.Add(General.Serialize(TempPropertyValue))
            Client.SendListTo(TempDBUser.Name, TempList)

        Else

            ' For an unknown WorkUID the reply has only two elements, so a missing third element
            ' tells the client that no object was found.
            TempList.Add("[DBData]")
            TempList.Add(TempItem)
            Client.SendListTo(TempDBUser.Name, TempList)

        End If

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendObject(ByRef TempDBUser As DBUserClass, TempObjectName As String, ByRef TempObject As Object)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)

        TempMessage.Add("[DBData]")
        TempMessage.Add(TempObjectName)
        ' Unlike the other senders, the object passed in is serialized directly, without first
        ' being rebuilt through SaveToList and LoadFromList.
        TempMessage.Add(General.Serialize(TempObject))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataBusiness(ByRef TempDBUser As DBUserClass)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        TempMessage.Add("[DBData]")
        TempMessage.Add("Business")
        Dim TempBusiness As New DBClasses.BusinessClass
        ' Only what SaveToList writes for the business reaches the new instance. The Serial
        ' variant below also fills in the child lists and objects.
        DB.Business.SaveToList(TempList, True)
        TempBusiness.LoadFromList(TempList)

        TempMessage.Add(General.Serialize(TempBusiness))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataBusinessSerial(ByRef TempDBUser As DBUserClass)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        TempMessage.Add("[DBData]")
        TempMessage.Add("Business")
        Dim TempBusiness As New DBClasses.BusinessClass
        DB.Business.SaveToList(TempList, True)
        TempBusiness.LoadFromList(TempList)

        ' The list is cleared and reused to hold the property names that are read from DB.Business
        ' in one call.
        TempList.Clear()

        TempList.Add("Tongues")
        TempList.Add("Countries")
        TempList.Add("PropertyDefinitions")
        TempList.Add("PropertyGroups")
        TempList.Add("Preferences")
        TempList.Add("Boxes")
        TempList.Add("ShippingLocations")
        TempList.Add("ShippingRates")
        TempList.Add("ShippingServices")
        TempList.Add("Taxes")
        TempList.Add("SalesReps")

        Dim tempTable As Object = Nothing
        ' The result is indexed by property name in the assignments below. Each name in the list
        ' above must therefore be a property of both DB.Business and BusinessClass, or the lookup
        ' or assignment fails.
        tempTable = General.GetPropertiesValuesFromObject(DB.Business, TempList)

        TempBusiness.Tongues = tempTable("Tongues")
        TempBusiness.Countries = tempTable("Countries")
        TempBusiness.PropertyDefinitions = tempTable("PropertyDefinitions")
        TempBusiness.PropertyGroups = tempTable("PropertyGroups")
        TempBusiness.Preferences = tempTable("Preferences")
        TempBusiness.Boxes = tempTable("Boxes")
        TempBusiness.ShippingLocations = tempTable("ShippingLocations")
        TempBusiness.ShippingRates = tempTable("ShippingRates")
        TempBusiness.ShippingServices = tempTable("ShippingServices")
        TempBusiness.Taxes = tempTable("Taxes")
        TempBusiness.ShippingRates = tempTable("ShippingRates")
        TempBusiness.SalesReps = tempTable("SalesReps")

        ' The shipping grid is rebuilt only when the business has one. Otherwise
        ' TempBusiness.ShippingGrid is left as the new BusinessClass set it.
        If Not IsNothing(DB.Business.ShippingGrid) Then

            Dim TempShippingGrid As New DBClasses.ShippingGridClass()
            ' The list is cleared before each SaveToList so that the following LoadFromList reads
            ' only the entries of that one object.
            TempList.Clear()
            DB.Business.ShippingGrid.SaveToList(TempList, True)
            TempShippingGrid.LoadFromList(TempList)
            TempBusiness.ShippingGrid = TempShippingGrid

        End If

        Dim TempWebSite As New DBClasses.WebSiteClass()
        TempList.Clear()
        ' The web site is rebuilt with no Nothing check, so DB.Business.WebSite must be set before
        ' this method is called.
        DB.Business.WebSite.SaveToList(TempList, True)
        TempWebSite.LoadFromList(TempList)
        TempBusiness.WebSite = TempWebSite

        TempMessage.Add(General.Serialize(TempBusiness))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataBusinessHours(ByRef TempDBUser As DBUserClass, TempWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        TempMessage.Add("[DBData]")
        TempMessage.Add("BusinessHours")
        Dim TempBusinessHours As New DBClasses.BusinessHoursClass
        Dim TempBusinessHoursToSend As DBClasses.BusinessHoursClass = Nothing
        ' The lookup goes straight to AllObjects with no Contains check. The caller must pass the
        ' WorkUID of an existing BusinessHoursClass, because the result is cast to that type and
        ' used at once.
        TempBusinessHoursToSend = DBFileClass.AllObjects(TempWorkUID.ToString)
        TempBusinessHoursToSend.SaveToList(TempList, True)
        TempBusinessHours.LoadFromList(TempList)
        TempMessage.Add(General.Serialize(TempBusinessHours))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataStore(ByRef TempDBUser As DBUserClass, TempWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        TempMessage.Add("[DBData]")
        TempMessage.Add("Store")
        Dim TempStore As New DBClasses.StoreClass
        Dim TempStoreToSend As DBClasses.StoreClass = Nothing
        ' Same rule as the business hours lookup: the WorkUID must belong to a StoreClass that is
        ' present in AllObjects.
        TempStoreToSend = DBFileClass.AllObjects(TempWorkUID.ToString)
        TempStoreToSend.SaveToList(TempList, True)
        TempStore.LoadFromList(TempList)
        TempMessage.Add(General.Serialize(TempStore))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendInvoiceFromInvoiceNumber(ByRef TempDBUser As DBUserClass, TempNumber As String)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        TempMessage.Add("[DBData]")
        TempMessage.Add("InvoiceFromNumber")
        Dim TempInvoice As DBClasses.InvoiceClass = Nothing
        TempInvoice = DB.DBInvoices.LoadRecord(TempNumber)
        ' If LoadRecord returns Nothing, the reply has just the two tags and no serialized
        ' invoice.
        If Not IsNothing(TempInvoice) Then TempMessage.Add(General.Serialize(TempInvoice))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendRecordFromID(ByRef TempDBUser As DBUserClass, TempParams As String)

        Dim TempList As New List(Of String)
        Dim TempParameters As New List(Of String)
        ' The parameters arrive as one encoded string holding at least two parts, database name
        ' then record ID. Decoding a pair of Invoices and 1001, for example, leads to
        ' DB.DBInvoices.LoadRecord("1001").
        TempParameters = General.DecodeMessage(TempParams)
        Dim DBName As String = ""
        Dim ID As String = ""
        DBName = TempParameters(0)
        ID = TempParameters(1)

        TempList.Add("[DBData]")
        TempList.Add("GetRecordFromID")
        Dim TempObject As Object = Nothing

        Select Case DBName

            Case "Invoices"
                TempObject = DB.DBInvoices.LoadRecord(ID)

            Case "Purchases"
                TempObject = DB.DBPurchases.LoadRecord(ID)

            ' An unrecognised database name is logged through Prg.ErrorManager and leaves
            ' TempObject as Nothing, so the reply still goes out with only its two tags.
            Case Else
                Prg.ErrorManager.AddError("DBCommunicationsClass->SendRecordFromID: Unknown DBName: " & DBName)

        End Select

        If Not IsNothing(TempObject) Then TempList.Add(General.Serialize(TempObject))
        Client.SendListTo(TempDBUser.Name, TempList)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataFromObjectWorkUID(ByRef TempDBUser As DBUserClass, TempWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        Dim NewObject As Object = Nothing
        TempMessage.Add("[DBData]")
        TempMessage.Add("ObjectFromWorkUID")
        Dim TempObject As Object = Nothing

        ' The Contains check comes first, so an unknown WorkUID gives a two-element reply rather
        ' than a failed lookup.
        If DBFileClass.AllObjects.Contains(TempWorkUID.ToString) Then

            TempObject = DBFileClass.AllObjects(TempWorkUID.ToString)

            TempObject.SaveToList(TempList, True)
            ' The namespace is cut off at the first dot before the name is passed to
            ' DB.GetNewInstance: DBClasses.StoreClass becomes StoreClass. With no dot, IndexOf
            ' returns -1 and Substring(0) keeps the whole name.
            NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
            NewObject.LoadFromList(TempList)

            TempMessage.Add(General.Serialize(NewObject))

        End If

        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataFromObjectWorkUID(ByRef TempDBUser As DBUserClass, TempWorkUIDs As List(Of Long))

        Dim TempMessage As New List(Of String)
        Dim TempObjects As New Collection
        Dim ErrorCounter As Integer = 0
        TempMessage.Add("[DBData]")
        TempMessage.Add("Multiple Objects")
        Dim NewObject As Object = Nothing
        Dim TempObject As Object = Nothing
        Dim TempWorkUID As Long
        ' Every result goes into one Collection and is sent as a single serialized element under
        ' the tag Multiple Objects.
        For Each TempWorkUID In TempWorkUIDs

            ' WorkUIDs of zero or below, and WorkUIDs missing from AllObjects, both take the error
            ' branch.
            If TempWorkUID > 0 AndAlso DBFileClass.AllObjects.Contains(TempWorkUID.ToString) Then

                TempObject = DBFileClass.AllObjects(TempWorkUID.ToString)
                Dim TempList As New List(Of String)

                TempObject.SaveToList(TempList, True)
                NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
                NewObject.LoadFromList(TempList)

                ' The Collection key is the new instance's WorkUID as text. A WorkUID repeated in
                ' the input is added once, which matters because Collection.Add rejects a key it
                ' already holds.
                If TempObjects.Contains(NewObject.WorkUID.ToString) = False Then TempObjects.Add(NewObject, NewObject.WorkUID.ToString)

            Else

                ErrorCounter += 1
                ' Each failed entry gets its own numbered key. For input 5, 0 and a missing 9999,
                ' the keys are "5", "Error: 1" and "Error: 2".
                TempObjects.Add("DB error: Could WorkUID is zero.", "Error: " & ErrorCounter.ToString)

            End If

        Next

        TempMessage.Add(General.Serialize(TempObjects))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendDataFromObjectID(ByRef TempDBUser As DBUserClass, TempObjectType As String, TempID As String)

        Dim TempMessage As New List(Of String)
        Dim TempList As New List(Of String)
        Dim NewObject As Object = Nothing
        TempMessage.Add("[DBData]")
        ' The reply uses the same ObjectFromWorkUID tag as the WorkUID lookup, so the client
        ' handles both in the same way.
        TempMessage.Add("ObjectFromWorkUID")
        Dim TempObject As Object = Nothing

        Select Case TempObjectType

            Case "Person"
                ' The Persons list is locked while it is scanned, so no other SyncLock on the same
                ' list can run during the search. Every entry whose ID matches appends its own
                ' serialized element to the reply.
                SyncLock DB.Business.Persons
                    Dim i As Integer = 0
                    For i = 0 To DB.Business.Persons.Count - 1
                        If DB.Business.Persons(i).ID = TempID Then

                            TempObject = DB.Business.Persons(i)
                            TempObject.SaveToList(TempList, True)
                            NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
                            NewObject.LoadFromList(TempList)

                            TempMessage.Add(General.Serialize(NewObject))

                        End If
                    Next

                End SyncLock

            Case "PersonFromLoginName"
                SyncLock DB.Business.Persons
                    Dim i As Integer = 0
                    For i = 0 To DB.Business.Persons.Count - 1
                        ' The match key is the lowercased ID, a hyphen and the lowercased login
                        ' name, compared with the lowercased input. An ID of P7 with login name
                        ' Sales1 matches the input p7-sales1.
                        If DB.Business.Persons(i).ID.ToLower & "-" & DB.Business.Persons(i).LoginName.ToLower = TempID.ToLower Then

                            TempObject = DB.Business.Persons(i)
                            TempObject.SaveToList(TempList, True)
                            NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
                            NewObject.LoadFromList(TempList)

                            TempMessage.Add(General.Serialize(NewObject))

                        End If
                    Next

                End SyncLock

            Case "Product"
                ' Products and, below, Suppliers are searched the same way as Persons, matching on
                ' ID while holding a lock on their own list.
                SyncLock DB.Business.Products
                    Dim i As Integer = 0
                    For i = 0 To DB.Business.Products.Count - 1
                        If DB.Business.Products(i).ID = TempID Then

                            TempObject = DB.Business.Products(i)
                            TempObject.SaveToList(TempList, True)
                            NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
                            NewObject.LoadFromList(TempList)

                            TempMessage.Add(General.Serialize(NewObject))

                        End If
                    Next

                End SyncLock

            Case "Supplier"
                SyncLock DB.Business.Suppliers
                    Dim i As Integer = 0
                    For i = 0 To DB.Business.Suppliers.Count - 1
                        If DB.Business.Suppliers(i).ID = TempID Then

                            TempObject = DB.Business.Suppliers(i)
                            TempObject.SaveToList(TempList, True)
                            NewObject = DB.GetNewInstance(TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1))
                            NewObject.LoadFromList(TempList)

                            TempMessage.Add(General.Serialize(NewObject))

                        End If
                    Next

                End SyncLock

        End Select

        ' An object type not listed in the Select Case, or an ID with no match, gives a reply of
        ' only the two tags.
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendSingleBasketItem(ByRef TempDBUser As DBUserClass, TempWorkUID As Long)

        Dim TempSalesRepWorkUID As Long = TempDBUser.SalesRep.WorkUID
        Dim TempMessage As New List(Of String)
        Dim TempBasketItems As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("SingleBasketItem")

        Dim TempSalesRep As DBClasses.SalesRepClass = TempDBUser.SalesRep
        ' The WorkUID must belong to a BasketItemClass in AllObjects, because the item is used
        ' with no Nothing check.
        Dim TempObject As DBClasses.BasketItemClass = DBFileClass.AllObjects(TempWorkUID.ToString)
        Dim BasketItemData As New Collection

        ' The client receives four fields about the item (creator name, item type name, item
        ' WorkUID and GetText), not a serialized BasketItemClass.
        BasketItemData.Add(TempObject.CreatorName, "CreatorName")
        BasketItemData.Add(TempObject.Item.GetType.ToString, "Type")
        BasketItemData.Add(TempObject.Item.WorkUID, "WorkUID")
        BasketItemData.Add(TempObject.Item.GetText, "Text")
        ' A single item is wrapped in an outer Collection under the fixed key BasketItemData.
        TempBasketItems.Add(BasketItemData, "BasketItemData")

        TempMessage.Add(General.Serialize(TempBasketItems))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendBasketItems(ByRef TempDBUser As DBUserClass, TempSalesRepWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempBasketItems As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("BasketItems")

        ' AllObjects stays locked from the sales rep lookup until the last basket item has been
        ' read.
        SyncLock DBFileClass.AllObjects

            Dim TempSalesRep As DBClasses.SalesRepClass
            ' A WorkUID of 0 means the requesting user's own sales rep; any other value is looked
            ' up in AllObjects.
            If TempSalesRepWorkUID = 0 Then

                TempSalesRep = TempDBUser.SalesRep

            Else

                TempSalesRep = DBFileClass.AllObjects(TempSalesRepWorkUID.ToString)

            End If

            ' If no sales rep is found, an empty Collection is still serialized and sent.
            If Not IsNothing(TempSalesRep) Then

                Dim TempObject As DBClasses.BasketItemClass = Nothing
                For Each TempObject In TempSalesRep.BasketItems

                    Dim BasketItemData As New Collection

                    BasketItemData.Add(TempObject.CreatorName, "CreatorName")
                    BasketItemData.Add(TempObject.Item.GetType.ToString, "Type")
                    BasketItemData.Add(TempObject.Item.WorkUID, "WorkUID")
                    BasketItemData.Add(TempObject.Item.GetText, "Text")
                    ' Each entry is keyed by the WorkUID of the item it holds. No two basket items
                    ' of one sales rep may point at the same item, because Collection.Add rejects
                    ' a repeated key.
                    TempBasketItems.Add(BasketItemData, TempObject.Item.WorkUID.ToString)

                Next

            End If

        End SyncLock

        TempMessage.Add(General.Serialize(TempBasketItems))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendThumbnail(ByRef TempDBUser As DBUserClass, TempFileWorkUID As List(Of Long))

        Dim TempMessage As New List(Of String)
        Dim TempFiles As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("Thumbnail")

        For Each TemplFileWorkUID As Long In TempFileWorkUID

            Dim TempFileBinary As String = ""
            Dim TempFile As DBClasses.FileClass = Nothing
            ' File records are found by WorkUID in AllObjects. In this list overload, a WorkUID
            ' that gives Nothing is skipped and has no entry in the reply.
            TempFile = DBFileClass.AllObjects(TemplFileWorkUID.ToString)
            If Not IsNothing(TempFile) Then

                ' The thumbnail name is built from the file name: the part before the last dot,
                ' then -thumb. and the extension from General.GetFileExtension. If that extension
                ' comes back as jpg, photo.jpg maps to Files\photo-thumb.jpg under the data path.
                ' The file name must contain a dot for this Substring to work.
                Dim TempOnlyFileName As String = TempFile.FileName.Substring(0, TempFile.FileName.LastIndexOf("."))
                Dim TempExtension As String = General.GetFileExtension(TempFile.FileName)
                TempFileBinary = General.LoadBinaryFile(Prg.Settings.DataPath & "Files\" & TempOnlyFileName & "-thumb." & TempExtension)
                TempFiles.Add(TempFileBinary, TemplFileWorkUID.ToString)

            End If

        Next

        TempMessage.Add(General.Serialize(TempFiles))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendThumbnail(ByRef TempDBUser As DBUserClass, TempFileWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempFiles As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("Thumbnail")

        Dim TempFileBinary As String = ""
        Dim TempFile As DBClasses.FileClass = Nothing
        TempFile = DBFileClass.AllObjects(TempFileWorkUID.ToString)
        If Not IsNothing(TempFile) Then

            Dim TempOnlyFileName As String = TempFile.FileName.Substring(0, TempFile.FileName.LastIndexOf("."))
            Dim TempExtension As String = General.GetFileExtension(TempFile.FileName)
            TempFileBinary = General.LoadBinaryFile(Prg.Settings.DataPath & "Files\" & TempOnlyFileName & "-thumb." & TempExtension)

        End If

        ' Unlike the list overload, this one always adds an entry under the WorkUID, with an empty
        ' string when no file record is found.
        TempFiles.Add(TempFileBinary, TempFileWorkUID.ToString)

        TempMessage.Add(General.Serialize(TempFiles))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendFile(ByRef TempDBUser As DBUserClass, TempFileWorkUID As Long)

        Dim TempMessage As New List(Of String)
        Dim TempFiles As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("File")

        Dim TempFileBinary As String = ""
        Dim TempFile As DBClasses.FileClass = Nothing
        TempFile = DBFileClass.AllObjects(TempFileWorkUID.ToString)
        If Not IsNothing(TempFile) Then

            ' The full file is loaded, not a thumbnail. The path is the data path, then Files\,
            ' then the stored file name.
            TempFileBinary = General.LoadBinaryFile(Prg.Settings.DataPath & "Files\" & TempFile.FileName)

        End If

        ' An entry is added even when the record is Nothing, so the client gets an empty string
        ' under that WorkUID.
        TempFiles.Add(TempFileBinary, TempFileWorkUID.ToString)

        TempMessage.Add(General.Serialize(TempFiles))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Public Sub SendFile(ByRef TempDBUser As DBUserClass, TempFileName As String)

        Dim TempMessage As New List(Of String)
        Dim TempFiles As New Collection
        TempMessage.Add("[DBData]")
        TempMessage.Add("File")

        Dim TempFileBinary As String = ""
        ' Here the file name comes from the caller, so the built path is checked before anything
        ' is loaded.
        Dim TempFilePath As String = Prg.Settings.DataPath & "Files\" & TempFileName
        ' The file is read only if the resolved path lies inside the Files folder and the file
        ' exists. Otherwise the reply carries an empty string under the requested name.
        If IsInsideFilesFolder(TempFilePath) AndAlso IO.File.Exists(TempFilePath) Then

            TempFileBinary = General.LoadBinaryFile(TempFilePath)

        End If

        TempFiles.Add(TempFileBinary, TempFileName)

        TempMessage.Add(General.Serialize(TempFiles))
        Client.SendListTo(TempDBUser.Name, TempMessage)

    End Sub

    '****************************************************************************
    '****************************************************************************
    Private Function IsInsideFilesFolder(TempPath As String) As Boolean

        Try

            Dim TempBase As String = IO.Path.GetFullPath(Prg.Settings.DataPath & "Files\")
            Dim TempFull As String = IO.Path.GetFullPath(TempPath)
            ' The base path ends in a backslash, so a neighbouring folder whose name only starts
            ' with Files, such as FilesOld, does not pass. The comparison ignores case.
            Return TempFull.StartsWith(TempBase, StringComparison.OrdinalIgnoreCase)

        Catch ex As Exception

            ' Any failure while resolving either path, such as invalid characters, is treated as
            ' being outside the folder.
            Return False

        End Try

    End Function

    '****************************************************************************
    '****************************************************************************

End Class
