' Loads stored objects by WorkUID and attaches their related objects. Each ProcessDataRequestGet
' method starts from GetObject("ObjectFromWorkUID", ...). The product, bundle and group-definition
' loaders then ask Prg.DB.GetPropertiesValues for the WorkUIDs of related records along dotted
' property paths. They fetch those records in one batch with GetObjectsFromWorkUIDs and attach
' each one by looking up its WorkUID as a string. The price loader instead reads its discount and
' weight unit one at a time through GetPropertyValue and the matching loader methods.
Partial Public Class DBClass

#Region "Process Data Request"

    ''' <summary>
    ''' Returns the product with its price, discount, weight unit, dimensions, bundles, pictures and
    ''' costs attached. It returns Nothing when GetObject finds nothing or when the property lookup
    ''' returns Nothing.
    ''' </summary>
    Public Function ProcessDataRequestGetProduct(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.ProductClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        If IsNothing(TempObject) = False Then


            ' Each path names a chain of properties starting at the product. The same strings are
            ' used later as keys into TypeSentValue.
            Dim MyPropertiesDirection As New List(Of String)

            MyPropertiesDirection.Add("Price.WorkUID")
            MyPropertiesDirection.Add("Price.Discount.WorkUID")
            MyPropertiesDirection.Add("Price.WeightUnit.WorkUID")
            MyPropertiesDirection.Add("Bundles.WorkUID")
            MyPropertiesDirection.Add("Bundles.Price.WorkUID")
            MyPropertiesDirection.Add("Bundles.Dimensions.WorkUID")
            MyPropertiesDirection.Add("Pictures.WorkUID")
            MyPropertiesDirection.Add("Dimensions.WorkUID")
            MyPropertiesDirection.Add("Costs.WorkUID")
            MyPropertiesDirection.Add("Sold.WorkUID")

            ' Single-valued paths come back as one WorkUID each. Bundles, Pictures and Costs come
            ' back as lists, since they are indexed and counted below.
            TypeSentValue = Prg.DB.GetPropertiesValues("Product", TempWorkUID, MyPropertiesDirection)


            If IsNothing(TypeSentValue) = False Then


                ' All related WorkUIDs are gathered into one list so that GetObjectsFromWorkUIDs
                ' is called once, not once per related record.
                Dim WorkUIDList As New Generic.List(Of Long)

                WorkUIDList.Add(TypeSentValue("Price.WorkUID"))
                WorkUIDList.Add(TypeSentValue("Price.Discount.WorkUID"))
                WorkUIDList.Add(TypeSentValue("Price.WeightUnit.WorkUID"))
                WorkUIDList.Add(TypeSentValue("Dimensions.WorkUID"))
                General.AddListToList(TypeSentValue("Bundles.WorkUID"), WorkUIDList, True)
                General.AddListToList(TypeSentValue("Bundles.Price.WorkUID"), WorkUIDList, True)
                General.AddListToList(TypeSentValue("Bundles.Dimensions.WorkUID"), WorkUIDList, True)
                General.AddListToList(TypeSentValue("Pictures.WorkUID"), WorkUIDList, True)
                General.AddListToList(TypeSentValue("Costs.WorkUID"), WorkUIDList, True)
                General.AddListToList(TypeSentValue("Sold.WorkUID"), WorkUIDList, True)

                Prog = Nothing
                ' The result is keyed by the WorkUID's string form, so WorkUID 42 is looked up as
                ' "42".
                Prog = GetObjectsFromWorkUIDs(WorkUIDList)

                If IsNothing(TypeSentValue("Price.WorkUID")) = False Then

                    TempObject.Price = Prog(TypeSentValue("Price.WorkUID").ToString)

                End If
                ' Discount and WeightUnit are written into the Price object attached just above,
                ' so these steps must come after the price assignment.
                If IsNothing(TypeSentValue("Price.Discount.WorkUID")) = False Then

                    TempObject.Price.Discount = Prog(TypeSentValue("Price.Discount.WorkUID").ToString)

                End If
                If IsNothing(TypeSentValue("Price.WeightUnit.WorkUID")) = False Then

                    TempObject.Price.WeightUnit = Prog(TypeSentValue("Price.WeightUnit.WorkUID").ToString)

                End If
                If IsNothing(TypeSentValue("Dimensions.WorkUID")) = False Then

                    TempObject.Dimensions = Prog(TypeSentValue("Dimensions.WorkUID").ToString)

                End If


                If IsNothing(TypeSentValue("Bundles.WorkUID")) = False Then

                    Dim IndexNumber As Integer
                    Dim TempWorkUID2 As Long
                    Dim TempValue2 As DBClasses.BundleClass

                    ' Bundles.Price.WorkUID and Bundles.Dimensions.WorkUID are read at the same
                    ' index as Bundles.WorkUID. For example, with bundles [10, 11] and prices [20,
                    ' Nothing], bundle 10 gets the object keyed "20", and bundle 11's price is
                    ' left as loaded.
                    For IndexNumber = 0 To TypeSentValue("Bundles.WorkUID").Count - 1

                        TempWorkUID2 = TypeSentValue("Bundles.WorkUID")(IndexNumber)
                        TempValue2 = Prog(TempWorkUID2.ToString)

                        If IsNothing(TypeSentValue("Bundles.Price.WorkUID")(IndexNumber)) = False Then

                            TempValue2.Price = Prog(TypeSentValue("Bundles.Price.WorkUID")(IndexNumber).ToString)

                        End If

                        If IsNothing(TypeSentValue("Bundles.Dimensions.WorkUID")(IndexNumber)) = False Then

                            TempValue2.Dimensions = Prog(TypeSentValue("Bundles.Dimensions.WorkUID")(IndexNumber).ToString)

                        End If
                        ' Bundles are appended to whatever the product's Bundles collection
                        ' already holds, in the order of the returned WorkUID list.
                        TempObject.Bundles.Add(TempValue2)

                    Next

                End If

                If IsNothing(TypeSentValue("Pictures.WorkUID")) = False Then

                    Dim IndexNumber As Object
                    Dim TempValue2 As DBClasses.FileClass

                    ' Pictures and costs are added in the order their WorkUIDs were returned. Each
                    ' one must be present in the batch result under its string key.
                    For IndexNumber = 0 To TypeSentValue("Pictures.WorkUID").Count - 1

                        TempValue2 = Prog(TypeSentValue("Pictures.WorkUID")(IndexNumber).ToString)

                        TempObject.Pictures.Add(TempValue2)

                    Next

                End If

                If IsNothing(TypeSentValue("Costs.WorkUID")) = False Then

                    Dim IndexNumber As Object
                    Dim TempValue2 As DBClasses.CostClass

                    For IndexNumber = 0 To TypeSentValue("Costs.WorkUID").Count - 1

                        TempValue2 = Prog(TypeSentValue("Costs.WorkUID")(IndexNumber).ToString)

                        TempObject.Costs.Add(TempValue2)

                    Next

                End If

            Else

                ' A product whose related WorkUIDs cannot be read is discarded, so the caller
                ' receives Nothing rather than a partly filled object.
                TempObject = Nothing

            End If

        End If


        Return TempObject

    End Function

    ''' <summary>
    ''' Attaches the bundle's price and dimensions using the same batch lookup as the product
    ''' loader. Nothing is attached when the property lookup or the batch fetch returns Nothing.
    ''' </summary>
    Public Function ProcessDataRequestGetBundle(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.BundleClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        Dim MyPropertiesDirection As New List(Of String)

        MyPropertiesDirection = New List(Of String)
        MyPropertiesDirection.Add("Price.WorkUID")
        MyPropertiesDirection.Add("Dimensions.WorkUID")
        TypeSentValue = Prg.DB.GetPropertiesValues("Bundle", TempWorkUID, MyPropertiesDirection)

        If IsNothing(TypeSentValue) = False Then

            Dim WorkUIDList As New Generic.List(Of Long)
            ' Both WorkUIDs go into a single batch, so one GetObjectsFromWorkUIDs call serves both
            ' assignments below.
            WorkUIDList.Add(TypeSentValue("Price.WorkUID"))
            WorkUIDList.Add(TypeSentValue("Dimensions.WorkUID"))

            Prog = Nothing
            Prog = GetObjectsFromWorkUIDs(WorkUIDList)

            ' The batch result is checked here before either key is read from it.
            If IsNothing(Prog) = False Then

                If IsNothing(TypeSentValue("Price.WorkUID")) = False Then

                    TempObject.Price = Prog(TypeSentValue("Price.WorkUID").ToString)

                End If

                If IsNothing(TypeSentValue("Dimensions.WorkUID")) = False Then

                    TempObject.Dimensions = Prog(TypeSentValue("Dimensions.WorkUID").ToString)

                End If

            End If


        End If


        Return TempObject

    End Function

    ''' <summary>
    ''' Loads a group of property definitions and appends every object fetched for its GroupObjects
    ''' WorkUIDs to TempObject.GroupObjects.
    ''' </summary>
    Public Function ProcessDataRequestGetGroupPropertyDefinitions(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.GroupPropertyDefinitionsClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        Dim MyPropertiesDirection As New List(Of String)

        MyPropertiesDirection = New List(Of String)
        MyPropertiesDirection.Add("GroupObjects.WorkUID")
        ' The requested WorkUID is read here, so this does not depend on GetObject finding the record.
        TypeSentValue = Prg.DB.GetPropertiesValues("GroupPropertyDefinitions", TempWorkUID, MyPropertiesDirection)


        If IsNothing(TypeSentValue) = False Then

            If IsNothing(TypeSentValue("GroupObjects.WorkUID")) = False Then

                Dim TempWorkUID2 As Long

                Dim WorkUIDList As New Generic.List(Of Long)
                ' The loop variable is a Long, so each element of the returned collection is
                ' converted to Long as it is copied.
                For Each TempWorkUID2 In TypeSentValue("GroupObjects.WorkUID")

                    WorkUIDList.Add(TempWorkUID2)

                Next

                Prog = Nothing
                Prog = GetObjectsFromWorkUIDs(WorkUIDList)

                Dim TempValue2 As Object

                If IsNothing(TypeSentValue("GroupObjects.WorkUID")) = False Then

                    ' The batch result itself is enumerated, so objects are added in its
                    ' enumeration order, not looked up by key. Each item is cast to
                    ' PropertyDefinitionClass.
                    For Each TempValue2 In Prog
                        TempObject.GroupObjects.Add(CType(TempValue2, DBClasses.PropertyDefinitionClass))
                    Next

                End If

            End If

        End If


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the file exactly as GetObject loads it. No related objects are attached.
    ''' </summary>
    Public Function ProcessDataRequestGetFile(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.FileClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

    ''' <summary>
    ''' Loads a price, then reads its Discount and WeightUnit references with separate
    ''' GetPropertyValue calls. Each reference is reloaded through its own loader by WorkUID.
    ''' </summary>
    Public Function ProcessDataRequestGetPrice(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.PriceClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        TypeSentValue = Nothing
        TypeSentValue = GetPropertyValue("Price", TempWorkUID, "Discount")

        If IsNothing(TypeSentValue) = False Then

            ' The discount is rebuilt from the WorkUID of the value that was read, using the
            ' discount loader below.
            TempObject.Discount = ProcessDataRequestGetDiscount(TypeSentValue.WorkUID)

        End If


        'We need to specify this as in reality we have to return the database value of what is there - just in case the actual value changed
        TypeSentValue = Nothing
        TypeSentValue = GetPropertyValue("Price", TempWorkUID, "WeightUnit")

        If IsNothing(TypeSentValue) = False Then

            ' The weight unit is replaced only when the stored property is not Nothing. Otherwise
            ' it keeps whatever GetObject loaded.
            TempObject.WeightUnit = ProcessDataRequestGetWeightPriceUnit(TypeSentValue.WorkUID)

        End If


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the deposit exactly as GetObject loads it.
    ''' </summary>
    Public Function ProcessDataRequestGetDeposit(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.DepositClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the discount exactly as GetObject loads it. The price loader calls this for its
    ''' Discount.
    ''' </summary>
    Public Function ProcessDataRequestGetDiscount(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.DiscountClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the coupon exactly as GetObject loads it.
    ''' </summary>
    Public Function ProcessDataRequestGetCoupon(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.CouponClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the note exactly as GetObject loads it.
    ''' </summary>
    Public Function ProcessDataRequestGetNote(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.NoteClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

    ''' <summary>
    ''' Returns the object exactly as GetObject loads it, with no related objects attached.
    ''' </summary>
    Public Function ProcessDataRequestGetTongue(TempWorkUID As Long)
        Dim TypeSentValue = Nothing
        Dim Prog = Nothing
        Dim TempObject As DBClasses.TongueClass = Nothing


        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)


        Return TempObject

    End Function

#End Region

End Class
