' Builds typed records such as addresses, shipping locations, rates, taxes and suppliers from
' stored objects identified by a WorkUID. Most methods fetch the object with the
' "ObjectFromWorkUID" kind and return it as is. A few then read reference properties through
' GetPropertyValue or GetPropertiesValues and attach the referenced objects. When several
' references are needed, their WorkUIDs are collected into one list and fetched in a single
' GetObjectsFromWorkUIDs call, whose result is indexed by each WorkUID as a string. Some fetches
' go through Prg.DB and others call GetObject without a qualifier.
Partial Public Class DBClass

    ''' <summary>
    ''' Reads ten property paths in one request and copies the eight plain ones by name onto a new
    ''' AddressClass. It then builds a nested ShippingLocationClass from the two
    ''' DefaultShippingLocation paths and returns the AddressClass.
    ''' </summary>
    Public Function ProcessDataRequestGetAddress(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.AddressClass
        Dim TheObject
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing

        Dim TheOutput As New Collection

        ' The copy loop walks this list in order. Each entry other than the two dotted paths must
        ' match a settable member of AddressClass, because SetPropertyValue receives the name
        ' exactly as written.
        Dim AddressProperties As New List(Of String)
        AddressProperties.Add("WorkUID")
        AddressProperties.add("ParentWorkUIDs")
        AddressProperties.Add("Name")
        AddressProperties.Add("Street")
        AddressProperties.Add("City")
        AddressProperties.Add("State")
        AddressProperties.Add("Country")
        AddressProperties.Add("PostalCode")
        AddressProperties.Add("DefaultShippingLocation.WorkUID")
        AddressProperties.Add("DefaultShippingLocation.Name")

        TheObject = Nothing
        TheObject = Prg.DB.GetPropertiesValues("Address", TempWorkUID, AddressProperties)

        'Declare the output object
        TheReturnObj = New DBClasses.AddressClass

        Dim TempPropertyName As String

        For Each TempPropertyName In AddressProperties
            ' The dotted paths are skipped here because they are not direct members of
            ' AddressClass; they are assembled into a separate object below.
            If TempPropertyName <> "DefaultShippingLocation.WorkUID" And TempPropertyName <> "DefaultShippingLocation.Name" Then
                'Give the value to the object
                General.SetPropertyValue(TheReturnObj, TempPropertyName, TheObject(TempPropertyName))
            End If

        Next

        ' Only the WorkUID is tested. When it is present, Name is copied whatever it holds. When
        ' it is absent, DefaultShippingLocation keeps whatever value AddressClass gives it at
        ' construction.
        If Not IsNothing(TheObject("DefaultShippingLocation.WorkUID")) Then
            Dim TheShippingLocationObj As New DBClasses.ShippingLocationClass
            TheShippingLocationObj.WorkUID = TheObject("DefaultShippingLocation.WorkUID")
            TheShippingLocationObj.Name = TheObject("DefaultShippingLocation.Name")
            TheReturnObj.DefaultShippingLocation = TheShippingLocationObj
        End If

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Returns a Collection rather than a typed object. The "Object Type" key holds the text
    ''' "BasketItem", and the "BasketItem" key holds the "BasketItemData" entry of the object
    ''' fetched with the "SingleBasketItem" kind.
    ''' </summary>
    Public Function ProcessDataRequestGetBasketItem(ByVal TempWorkUID As Long)
        Dim TheReturnObj
        Dim TheObject As Collection
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing

        Dim TheOutput As New Collection
        Dim BasketItemProperties As List(Of String)
        Dim PropertyName As String

        TheReturnObj = Nothing
        TheObject = Nothing
        PropertyName = Nothing

        TheObject = Prg.DB.GetObject("SingleBasketItem", TempWorkUID)

        'SAVE THE DATA RETRIEVED
        TheOutput.Add("BasketItem", "Object Type")
        ' Collection.Add takes the value first and the key second, so "BasketItem" is the key that
        ' callers read.
        TheOutput.Add(TheObject("BasketItemData"), "BasketItem")

        'RETURN VALUE
        Return TheOutput
    End Function
    ''' <summary>
    ''' Fetches the object by WorkUID and returns it typed as ContactPhoneClass. If the fetched
    ''' object is of another class, the assignment raises a cast error at run time.
    ''' </summary>
    Public Function ProcessDataRequestGetContactPhone(ByVal TempWorkUID As Long)
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing

        Dim TheOutput As New Collection
        Dim TheObject As DBClasses.ContactPhoneClass

        TheObject = Nothing

        TheObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'SAVE THE DATA RETRIEVED
        TheOutput.Add("ContactPhone", "Object Type")
        TheOutput.Add(TheObject, "ContactPhone")

        'RETURN VALUE
        Return TheObject

    End Function
    ''' <summary>
    ''' Works the same way as the phone lookup, but with ContactEmailClass.
    ''' </summary>
    Public Function ProcessDataRequestGetContactEmail(ByVal TempWorkUID As Long)
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing
        Dim TheObject As DBClasses.ContactEmailClass

        Dim TheOutput As New Collection

        TheObject = Nothing

        TheObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'SAVE THE DATA RETRIEVED
        TheOutput.Add("ContactEmail", "Object Type")
        TheOutput.Add(TheObject, "ContactEmail")

        'RETURN VALUE
        Return TheObject

    End Function
    ''' <summary>
    ''' Works the same way as the phone lookup, but with ContactWebSiteClass.
    ''' </summary>
    Public Function ProcessDataRequestGetContactWebSite(ByVal TempWorkUID As Long)
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing
        Dim TheObject As DBClasses.ContactWebSiteClass

        Dim TheOutput As New Collection

        TheObject = Nothing

        TheObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'SAVE THE DATA RETRIEVED
        TheOutput.Add("ContactWebSite", "Object Type")
        TheOutput.Add(TheObject, "ContactWebSite")

        'RETURN VALUE
        Return TheObject

    End Function
    ''' <summary>
    ''' Fetches through the unqualified GetObject rather than Prg.DB and returns the result as
    ''' CostClass.
    ''' </summary>
    Public Function ProcessDataRequestGetCost(ByVal TempWorkUID As Long)
        Dim TheObject = Nothing
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing
        Dim TheReturnObj As DBClasses.CostClass

        TheReturnObj = Nothing

        TheReturnObj = GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj
    End Function
    Public Function ProcessDataRequestGetProductList(ByVal TempWorkUID As Long)
        Dim TheObject
        Dim TheReturnContactObj As DBClasses.ContactClass = Nothing
        Dim TheReturnObj As DBClasses.ProductListClass

        TheReturnObj = Nothing
        TheObject = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj

    End Function
    Public Function ProcessDataRequestGetDimensions(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.DimensionsClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj

    End Function
    Public Function ProcessDataRequestGetBusinessPreferences(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.BusinessPreferencesClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj

    End Function
    Public Function ProcessDataRequestGetPropertyDefinition(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.PropertyDefinitionClass

        TheReturnObj = Nothing

        TheReturnObj = GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the object, then reads its "Definition" property in a separate call and assigns that
    ''' value to Definition. This replaces whatever the fetch placed there.
    ''' </summary>
    Public Function ProcessDataRequestGetPropertyValue(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.PropertyValueClass
        Dim TheDefinitionObj As DBClasses.PropertyDefinitionClass

        TheReturnObj = Nothing
        TheDefinitionObj = Nothing

        TheReturnObj = GetObject("ObjectFromWorkUID", TempWorkUID)

        Dim TempValue

        TempValue = GetPropertyValue("PropertyValue", TempWorkUID, "Definition")

        TheReturnObj.Definition = TempValue

        Return TheReturnObj
    End Function
    Public Function ProcessDataRequestGetShippingService(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.ShippingServiceClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the box, reads the WorkUID of its Dimensions, fetches that object separately and
    ''' attaches it.
    ''' </summary>
    Public Function ProcessDataRequestGetBox(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.BoxClass
        Dim TheDimensionsObj As DBClasses.DimensionsClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        ' Because TempValue is declared as Long, a Nothing returned by GetPropertyValue becomes 0,
        ' and the Dimensions fetch is then made with WorkUID 0.
        Dim TempValue As Long

        TempValue = GetPropertyValue("Box", TempWorkUID, "Dimensions.WorkUID")

        TheDimensionsObj = GetObject("ObjectFromWorkUID", TempValue)

        TheReturnObj.Dimensions = TheDimensionsObj

        Return TheReturnObj

    End Function
    ''' <summary>
    ''' Fetches the location, then collects the WorkUIDs of its taxes and rates. It retrieves all of
    ''' them in one batch and appends them to Taxes and Rates in their stored order.
    ''' </summary>
    Public Function ProcessDataRequestGetShippingLocation(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.ShippingLocationClass

        Dim TheObject

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'Add information to an existing (without objects within information) Shipping Location
        TheObject = Nothing

        Dim ShippingLocationProperties As New List(Of String)
        ShippingLocationProperties.Add("Taxes.WorkUID")
        ' This value is read as a list that runs parallel to Taxes.WorkUID: entry i belongs to the
        ' tax at position i.
        ShippingLocationProperties.Add("Taxes.ExcludedProductsByProperties")
        ShippingLocationProperties.Add("Rates.WorkUID")

        TheObject = Prg.DB.GetPropertiesValues("ShippingLocation", TempWorkUID, ShippingLocationProperties)

        If Not IsNothing(TheObject) Then

            Dim WorkUIDsToRetrieve As New List(Of Long)

            Dim Tax As DBClasses.TaxClass
            Dim Rate As DBClasses.ShippingRateClass

            ' Tax and rate IDs are merged into one list so that a single GetObjectsFromWorkUIDs
            ' call serves both loops below.
            General.AddListToList(TheObject("Taxes.WorkUID"), WorkUIDsToRetrieve, True)
            General.AddListToList(TheObject("Rates.WorkUID"), WorkUIDsToRetrieve, True)

            Dim TheRetrievedObjects = Nothing
            TheRetrievedObjects = GetObjectsFromWorkUIDs(WorkUIDsToRetrieve)

            'ASSIGNING THE OBJECTS
            'RETRIEVE THE TAXES
            If Not IsNothing(TheObject("Taxes.WorkUID")) Then
                For TaxWorkUIDIndex As Integer = 0 To TheObject("Taxes.WorkUID").Count - 1

                    ' The batch result is indexed by the WorkUID text. For example, tax WorkUID 42
                    ' is looked up under "42".
                    Tax = TheRetrievedObjects(TheObject("Taxes.WorkUID")(TaxWorkUIDIndex).ToString)

                    'ASSIGNING THE EXCLUDED PRODUCT PROPERTIES
                    If Not IsNothing(TheObject("Taxes.ExcludedProductsByProperties")) Then
                        ' Example: with Taxes.WorkUID holding (42, 57) and the exclusions holding
                        ' (A, B), tax 42 gets A and tax 57 gets B.
                        Tax.ExcludedProductsByProperties = TheObject("Taxes.ExcludedProductsByProperties")(TaxWorkUIDIndex)
                    End If

                    'ADD THE RESULT TO THE COLLECTION
                    TheReturnObj.Taxes.Add(Tax)

                Next
            End If

            'RETRIEVE THE RATES
            If Not IsNothing(TheObject("Rates.WorkUID")) Then
                ' Rates are appended to the existing Rates collection in the order their WorkUIDs
                ' were stored.
                For RateWorkUIDIndex As Integer = 0 To TheObject("Rates.WorkUID").Count - 1

                    Rate = TheRetrievedObjects(TheObject("Rates.WorkUID")(RateWorkUIDIndex).ToString)

                    TheReturnObj.Rates.Add(Rate)

                Next
            End If


        End If

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the rate, then reads ShippingService.WorkUID and Box.WorkUID with the type name
    ''' "Product" and the same WorkUID. The service is taken from the batch result, and the box is
    ''' fetched on its own.
    ''' </summary>
    Public Function ProcessDataRequestGetShippingRate(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.ShippingRateClass

        Dim TheObject

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'Add information to an existing (without objects within information) Product
        TheObject = Nothing

        Dim ProductProperties As New List(Of String)
        ProductProperties.Add("ShippingService.WorkUID")
        ProductProperties.Add("Box.WorkUID")

        TheObject = Prg.DB.GetPropertiesValues("Product", TempWorkUID, ProductProperties)

        If Not IsNothing(TheObject) Then

            Dim WorkUIDsToRetrieve As New List(Of Long)

            'ADD WORKUIDS TO A LIST TO BE RETRIEVED
            WorkUIDsToRetrieve.Add(TheObject("ShippingService.WorkUID"))
            ' Both values are added to the list before the Nothing checks below are made.
            WorkUIDsToRetrieve.Add(TheObject("Box.WorkUID"))

            'RETRIEVE THE OBJECTS
            Dim TheRetrievedObjects = Nothing
            TheRetrievedObjects = GetObjectsFromWorkUIDs(WorkUIDsToRetrieve)

            'ASSIGN THE OBJECTS
            If Not IsNothing(TheObject("ShippingService.WorkUID")) Then

                'ShippingService
                TheReturnObj.ShippingService = TheRetrievedObjects(TheObject("ShippingService.WorkUID").ToString)

            End If

            ' The box is not taken from the batch result. It is fetched on its own, using its
            ' WorkUID as text.
            If Not IsNothing(TheObject("Box.WorkUID")) Then

                'Box
                TheReturnObj.Box = GetObject("ObjectFromWorkUID", TheObject("Box.WorkUID").ToString)

            End If

        End If

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the supplier by WorkUID and returns it with no nested references resolved.
    ''' </summary>
    Public Function ProcessDataRequestGetSupplier(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.SupplierClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the supplier code, then resolves its single Supplier reference through the same
    ''' batch lookup keyed by WorkUID text.
    ''' </summary>
    Public Function ProcessDataRequestGetSupplierCode(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.SupplierCodeClass

        Dim TheObject

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        'Add information to an existing (without objects within information) SupplierCode
        TheObject = Nothing

        Dim SupplierCodeProperties As New List(Of String)
        SupplierCodeProperties.Add("Supplier.WorkUID")

        TheObject = Prg.DB.GetPropertiesValues("SupplierCode", TempWorkUID, SupplierCodeProperties)

        If Not IsNothing(TheObject) Then

            Dim WorkUIDsToRetrieve As New List(Of Long)

            'ADD WORKUIDS TO A LIST TO BE RETRIEVED
            WorkUIDsToRetrieve.Add(TheObject("Supplier.WorkUID"))

            'RETRIEVE THE OBJECTS
            Dim TheRetrievedObjects = Nothing
            TheRetrievedObjects = GetObjectsFromWorkUIDs(WorkUIDsToRetrieve)

            'ASSIGN THE OBJECTS
            If Not IsNothing(TheObject("Supplier.WorkUID")) Then

                'Supplier
                TheReturnObj.Supplier = TheRetrievedObjects(TheObject("Supplier.WorkUID").ToString)

            End If

        End If

        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the tax, then reads TaxAlias.WorkUID into a Long. Only a positive value triggers the
    ''' alias fetch; zero, a negative value or a missing value (Nothing becomes 0) leaves TaxAlias
    ''' as the fetch produced it.
    ''' </summary>
    Public Function ProcessDataRequestGetTax(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.TaxClass

        Dim TaxAliasWorkUID As Long
        Dim TheTaxAlias As DBClasses.TaxClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        TaxAliasWorkUID = GetPropertyValue("Tax", TempWorkUID, "TaxAlias.WorkUID")

        If TaxAliasWorkUID > 0 Then
            TheTaxAlias = GetObject("ObjectFromWorkUID", TaxAliasWorkUID)

            TheReturnObj.TaxAlias = TheTaxAlias
        End If


        Return TheReturnObj
    End Function
    ''' <summary>
    ''' Fetches the template by WorkUID through Prg.DB and returns it unchanged.
    ''' </summary>
    Public Function ProcessDataRequestGetWebHtmlTemplate(ByVal TempWorkUID As Long)
        Dim TheReturnObj As DBClasses.WebHtmlTemplateClass

        TheReturnObj = Nothing

        TheReturnObj = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TheReturnObj
    End Function

End Class
