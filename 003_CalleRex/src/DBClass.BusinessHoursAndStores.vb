' Loads the business record and its store records from Prg.DB into typed objects.
' ProcessDataRequestGetBusinessOld fetches the business and reads a batch of property paths for it
' in one call. It then turns the referenced WorkUIDs into child objects on Business and announces
' the result through GotObject, a one-time UI.DBReady call and GotBusiness.
' ProcessDataRequestGetBusinessHours is a direct lookup by WorkUID. ProcessDataRequestGetStores
' turns per-store property maps into StoreClass objects with address, phones and emails,
' optionally filtered to a set of WorkUIDs; their multi-valued fields arrive as parallel lists
' aligned by index.
Imports Microsoft.VisualBasic
Imports System.Web
Imports DBClasses

Partial Public Class DBClass

#Region "Properties"

#End Region

#Region "Public Events"

#End Region

#Region "Data"

    ''' <summary>
    ''' Builds the business and its children and publishes them. GotBusiness is raised at the end on
    ''' every path that does not stop the program, whether loading succeeded or an error was logged.
    ''' </summary>
    Public Sub ProcessDataRequestGetBusinessOld()
        Dim TempObject As Object = Nothing
        Dim ReplyCollection As New Collection

        Dim TempBusiness As BusinessClass = Nothing

        ' The business is requested with WorkUID 0 rather than a specific id.
        TempObject = Prg.DB.GetObject("Business", 0)
        If IsNothing(TempObject) = False Then
            ' The type is compared by its full name string. Any other type shows a message box,
            ' and the End statement then terminates the whole application, so a wrong object never
            ' reaches Prg.DB.Business.
            If TempObject.GetType().ToString = "DBClasses.BusinessClass" Then
                TempBusiness = TempObject
            Else
                If IsNothing(TempObject) = False Then
                    MsgBox("POS->DBClass->ProcessDataRequestGetBusiness: Requested business object but got " & TempObject.GetType().ToString())
                Else
                    MsgBox("POS->DBClass->ProcessDataRequestGetBusiness: Requested business object but got nothing.")
                End If
                End
            End If
            If IsNothing(TempBusiness) = False Then
                ' Assigned before its children are loaded; the steps below fill the tongues,
                ' definitions, groups and other members afterwards.
                Prg.DB.Business = TempBusiness
                'Start Initializing the Business object using the savings of other objects.
                'Get The Business PropertiesValues
                Dim PVL As New List(Of String)
                ' Each entry is a dotted property path. GetPropertiesValues returns a keyed object
                ' whose Item(path) holds that value, and paths through collections, such as
                ' ProductLists.Name, give a list with one entry per child.
                PVL.Add("Tongues.WorkUID")
                PVL.Add("ProductLists.WorkUID")
                PVL.Add("ProductLists.Name")
                PVL.Add("ProductLists.Products.Count")
                PVL.Add("Countries")
                PVL.Add("PropertyDefinitions.WorkUID")
                PVL.Add("PropertyGroups.WorkUID")
                PVL.Add("Preferences.WorkUID")
                PVL.Add("Boxes")
                PVL.Add("ShippingLocations")
                PVL.Add("ShippingRates")
                PVL.Add("ShippingServices")
                PVL.Add("Taxes")
                PVL.Add("WebSite.WorkUID")


                TempObject = Prg.DB.GetPropertiesValues("Business", TempBusiness.WorkUID, PVL)
                If IsNothing(TempObject) = False Then
                    Dim TempList As Object = Nothing
                    Dim TempPropertyKey As String
                    Dim TempTongue As TongueClass = Nothing

                    Dim TempPropertyDefinition As PropertyDefinitionClass = Nothing
                    Dim TempPropertyGroup As GroupPropertyDefinitionsClass = Nothing
                    Dim TempPreferences As BusinessPreferencesClass
                    Dim TempWebSite As WebSiteClass

                    TempList = Nothing
                    ' Tongue WorkUIDs are converted to Longs and resolved in one batch. Each key
                    ' is then looked up in the returned collection, so Business.Tongues follows
                    ' the order the keys were stored in.
                    TempList = GetObjectsFromWorkUIDs(General.GetListOfLongFromList(TempObject.Item("Tongues.WorkUID")))
                    TempTongue = Nothing
                    For Each TempPropertyKey In TempObject.Item("Tongues.WorkUID")
                        TempTongue = TempList.Item(TempPropertyKey)
                        Business.Tongues.Add(TempTongue)
                    Next

                    If IsNothing(TempObject.Item("PropertyDefinitions.WorkUID")) = False Then
                        TempList = Nothing
                        TempList = GetObjectsFromWorkUIDs(General.GetListOfLongFromList(TempObject.Item("PropertyDefinitions.WorkUID")))
                        TempPropertyDefinition = Nothing
                        For Each TempPropertyKey In TempObject.Item("PropertyDefinitions.WorkUID")
                            TempPropertyDefinition = TempList.Item(TempPropertyKey)
                            Business.PropertyDefinitions.Add(TempPropertyDefinition)
                        Next
                    End If
                    If IsNothing(TempObject.Item("PropertyGroups.WorkUID")) = False Then
                        TempList = Nothing
                        TempList = GetObjectsFromWorkUIDs(General.GetListOfLongFromList(TempObject.Item("PropertyGroups.WorkUID")))
                        TempPropertyGroup = Nothing
                        For Each TempPropertyKey In TempObject.Item("PropertyGroups.WorkUID")
                            ' Each group is built by ProcessDataRequestGetGroupPropertyDefinitions
                            ' from its WorkUID key, in stored order.
                            TempPropertyGroup = ProcessDataRequestGetGroupPropertyDefinitions(TempPropertyKey)
                            Business.PropertyGroups.Add(TempPropertyGroup)
                        Next
                    End If

                    'Initialize the rest of the child objects 
                    Prg.DB.Business.Boxes = TempObject.Item("Boxes")
                    ' These values, like Boxes above, are assigned as GetPropertiesValues returned
                    ' them, with no WorkUID resolution.
                    Prg.DB.Business.ShippingLocations = TempObject.Item("ShippingLocations")
                    Prg.DB.Business.ShippingRates = TempObject.Item("ShippingRates")
                    Prg.DB.Business.ShippingServices = TempObject.Item("ShippingServices")
                    Prg.DB.Business.Taxes = TempObject.Item("Taxes")

                    ' The reply is a Collection keyed by name. "Object Type" marks the reply kind
                    ' as Business, and the "Business" key holds the object itself.
                    ReplyCollection.Add("Business", "Object Type")
                    ReplyCollection.Add(TempBusiness, "Business")

                    'Initialize the product list new grid.
                    Dim Temp As Integer = 0
                    Dim Temp1 As Integer
                    Dim TempProductListsGrid As New List(Of Object)
                    Dim TempProductListRow As List(Of Object)
                    'Products & Price Lists grid
                    If IsNothing(TempObject.Item("ProductLists.WorkUID")) = False Then
                        ' The three product list paths are parallel lists, so row i pairs
                        ' WorkUID(i), Name(i) and the product count(i). With two product lists the
                        ' grid gets two rows of three values each. The loop length comes from the
                        ' Name list, so the other two lists must be at least as long.
                        For Temp1 = Temp To TempObject.Item("ProductLists.Name").Count - 1
                            TempProductListRow = New List(Of Object)
                            TempProductListRow.Add(TempObject.Item("ProductLists.WorkUID").Item(Temp1))
                            TempProductListRow.Add(TempObject.Item("ProductLists.Name").Item(Temp1))
                            TempProductListRow.Add(TempObject.Item("ProductLists.Products.Count").Item(Temp1))
                            TempProductListsGrid.Add(TempProductListRow)
                        Next
                        ReplyCollection.Add(TempProductListsGrid, "ProductListsGrid")
                    End If

                    'Initialize the Preferences
                    If IsNothing(TempObject.Item("Preferences.WorkUID")) = False Then
                        ' Preferences and the web site are single references, resolved through
                        ' GetObject with the "ObjectFromWorkUID" request kind.
                        TempPreferences = GetObject("ObjectFromWorkUID", TempObject.Item("Preferences.WorkUID"))
                        Business.Preferences = TempPreferences
                    End If
                    'Initialize the Web Site
                    If IsNothing(TempObject.Item("WebSite.WorkUID")) = False Then
                        TempWebSite = GetObject("ObjectFromWorkUID", TempObject.Item("WebSite.WorkUID"))
                        Business.WebSite = TempWebSite
                    End If

                    RaiseEvent GotObject(ReplyCollection)
                    ' CallUIReady makes UI.DBReady run only once, because the flag is cleared
                    ' right after the call. Later loads only raise the events.
                    If CallUIReady = True Then
                        UI.DBReady()
                        CallUIReady = False
                    End If
                Else
                    ' All three error branches log the same text, so the log does not tell a
                    ' missing properties result apart from a missing business object.
                    Prg.ErrorManager.AddError("POS->DBClass->ProcessDataRequestGetBusiness: Data problem (a)")
                End If
            Else
                Prg.ErrorManager.AddError("POS->DBClass->ProcessDataRequestGetBusiness: Data problem (a)")
            End If
        Else
            Prg.ErrorManager.AddError("POS->DBClass->ProcessDataRequestGetBusiness: Data problem (a)")
        End If
        RaiseEvent GotBusiness()
    End Sub

    ''' <summary>
    ''' Returns the BusinessHoursClass that GetObject gives for the WorkUID. The function declares
    ''' no return type, so callers receive it as Object. Unlike the business loader, it raises no
    ''' event.
    ''' </summary>
    Public Function ProcessDataRequestGetBusinessHours(ByVal TempWorkUID As Long)
        Dim TempObject As Object = Nothing
        Dim ReplyCollection As New Collection
        Dim TempBusinessHours As BusinessHoursClass = Nothing

        TempBusinessHours = Prg.DB.GetObject("BusinessHours", TempWorkUID)

        ReplyCollection.Add("BusinessHours", "Object Type")
        ReplyCollection.Add(TempBusinessHours, "BusinessHours")
        Return TempBusinessHours
    End Function

    ''' <summary>
    ''' Passing Nothing for TempStoresWorkUIDs returns every store. Passing a list returns only the
    ''' stores whose WorkUID is in it, so an empty list returns no stores. The list is only read,
    ''' even though it is passed ByRef.
    ''' </summary>
    Private Function ProcessDataRequestGetStores(Optional ByRef TempStoresWorkUIDs As List(Of Long) = Nothing)
        Dim TempObject As Object = Nothing
        Dim PropertyNames As List(Of String)
        Dim TempStore As StoreClass
        PropertyNames = New List(Of String)
        PropertyNames.Add("WorkUID")
        PropertyNames.Add("Address.WorkUID")
        PropertyNames.Add("Address.ParentWorkUIDs")
        PropertyNames.Add("Address.Street")
        PropertyNames.Add("Address.City")
        PropertyNames.Add("Address.State")
        PropertyNames.Add("Address.Country")
        PropertyNames.Add("Address.PostalCode")
        PropertyNames.Add("Phones.WorkUID")
        PropertyNames.Add("Phones.Phone")
        PropertyNames.Add("Phones.Description")
        PropertyNames.Add("Emails.WorkUID")
        PropertyNames.Add("Emails.Email")
        PropertyNames.Add("Emails.Description")
        ' The "Stores" kind with WorkUID 0 asks for the property values of all stores at once. The
        ' result is enumerated as one property map per store.
        TempObject = Prg.DB.GetPropertiesValues("Stores", 0, PropertyNames)
        Dim TempStoresList As New List(Of StoreClass)
        Dim TempAddress As AddressClass
        Dim TempPhoneIndex As Integer
        Dim TempPhone As ContactPhoneClass
        Dim TempEmailIndex As Integer
        Dim TempEmail As ContactEmailClass

        For Each TempObj In TempObject
            Dim ApproveStore As Boolean
            ApproveStore = False
            If IsNothing(TempStoresWorkUIDs) = False Then
                If TempStoresWorkUIDs.Contains(TempObj.Item("WorkUID")) Then
                    ApproveStore = True
                End If
            End If
            ' With no filter list every store passes; otherwise only a store approved by the check
            ' above is built.
            If IsNothing(TempStoresWorkUIDs) Or ApproveStore = True Then
                TempStore = New StoreClass
                TempStore.WorkUID = TempObj.Item("WorkUID")

                'Address
                If IsNothing(TempObj.Item("Address.WorkUID")) = False Then
                    TempAddress = New AddressClass
                    TempAddress.WorkUID = TempObj.Item("Address.WorkUID")
                    TempAddress.ParentWorkUIDs = TempObj.Item("Address.ParentWorkUIDs")
                    TempAddress.Street = TempObj.Item("Address.Street")
                    TempAddress.City = TempObj.Item("Address.City")
                    TempAddress.Country = TempObj.Item("Address.Country")
                    TempAddress.State = TempObj.Item("Address.State")
                    TempAddress.PostalCode = TempObj.Item("Address.PostalCode")
                    TempStore.Address = TempAddress
                End If

                'Phones
                If IsNothing(TempObj.Item("Phones.WorkUID")) = False Then
                    ' Phone fields are parallel lists read at the same index, so
                    ' Phones.WorkUID(1), Phones.Description(1) and Phones.Phone(1) form the second
                    ' phone. The count comes from the WorkUID list, so the other two lists must be
                    ' at least that long.
                    For TempPhoneIndex = 0 To TempObj.Item("Phones.WorkUID").Count - 1
                        TempPhone = New ContactPhoneClass
                        TempPhone.WorkUID = TempObj.Item("Phones.WorkUID").Item(TempPhoneIndex)
                        TempPhone.Description = TempObj.Item("Phones.Description").Item(TempPhoneIndex)
                        TempPhone.Phone = TempObj.Item("Phones.Phone").Item(TempPhoneIndex)
                        TempStore.Phones.Add(TempPhone)
                    Next
                End If

                'Emails
                If IsNothing(TempObj.Item("Emails.WorkUID")) = False Then
                    ' Emails follow the same parallel-list pattern, with the Emails.WorkUID list
                    ' setting the count.
                    For TempEmailIndex = 0 To TempObj.Item("Emails.WorkUID").Count - 1
                        TempEmail = New ContactEmailClass
                        TempEmail.WorkUID = TempObj.Item("Emails.WorkUID").Item(TempEmailIndex)
                        TempEmail.Description = TempObj.Item("Emails.Description").Item(TempEmailIndex)
                        TempEmail.Email = TempObj.Item("Emails.Email").Item(TempEmailIndex)
                        TempStore.Emails.Add(TempEmail)
                    Next
                End If

                ' Stores are added in the order their property maps were enumerated.
                TempStoresList.Add(TempStore)
            End If
        Next
        ' The list may be empty. Because the function declares no return type, callers see it as
        ' Object.
        Return TempStoresList
    End Function

#End Region

End Class
