' Builds a fully populated person from one WorkUID. It fetches the person's related WorkUID lists
' in a single filtered property read, then bulk-loads all related objects in one call into a
' lookup keyed by WorkUID string. The person's collections are filled from that lookup. The
' addresses must be attached before the shipping and billing addresses can be picked out of them
' by WorkUID.
Imports System.Xml.Serialization
Imports System.Web

Imports DBClasses
Imports StatementBuilderBP

#Region "DB Classes"

Partial Public Class DBClass

    Public Function ProcessDataRequestGetPerson(ByVal TempWorkUID As Long)
        Dim TempPerson As Object = Nothing
        Dim TempObjects As Object = Nothing
        Dim TempLoadFilter As List(Of String)

        Dim ActualPerson As PersonClass = Nothing

        ' The base person object comes from a separate lookup. If the property read below returns
        ' Nothing, this object is returned without its related collections being filled.
        ActualPerson = CType(GetObject("ObjectFromWorkUID", TempWorkUID), PersonClass)

        TempLoadFilter = New List(Of String)

        TempLoadFilter = New List(Of String)
        ' Each filter entry names a property path, and the same string is used as the key to read
        ' that path's values back from TempPerson.
        TempLoadFilter.Add("Deposits.WorkUID")
        TempLoadFilter.Add("Addresses.WorkUID")
        TempLoadFilter.Add("ShippingAddress.WorkUID")
        TempLoadFilter.Add("BillingAddress.WorkUID")
        TempLoadFilter.Add("Phones.WorkUID")
        TempLoadFilter.Add("Emails.WorkUID")
        TempLoadFilter.Add("WebSites.WorkUID")
        TempLoadFilter.Add("Holdings.WorkUID")
        TempLoadFilter.Add("Holdings.Product.WorkUID")
        TempLoadFilter.Add("Holdings.DepositInvoice.WorkUID")
        TempPerson = Prg.DB.GetPropertiesValues("Person", TempWorkUID, TempLoadFilter)
        'Get Objects




        If Not IsNothing(TempPerson) Then
            ' The related WorkUIDs are gathered into one list so that GetObjectsFromWorkUIDs runs
            ' once instead of once per collection. Shipping and billing address IDs are not added
            ' here because they are resolved from the loaded Addresses.
            Dim TempWorkUIDsList As New List(Of Long)

            General.AddListToList(TempPerson("Deposits.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("Addresses.WorkUID"), TempWorkUIDsList, True)

            General.AddListToList(TempPerson("Phones.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("Emails.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("WebSites.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("Holdings.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("Holdings.Product.WorkUID"), TempWorkUIDsList, True)
            General.AddListToList(TempPerson("Holdings.DepositInvoice.WorkUID"), TempWorkUIDsList, True)

            TempObjects = Nothing
            TempObjects = GetObjectsFromWorkUIDs(TempWorkUIDsList)

            'Sorry I will separately find the shipping and the billing address.  

            If Not IsNothing(TempPerson("Deposits.WorkUID")) Then
                Dim TempDep As DepositClass = Nothing
                Dim I As Integer = 0

                For I = 0 To TempPerson("Deposits.WorkUID").Count - 1
                    ' TempObjects is indexed by the WorkUID's string form, so each ID is converted
                    ' with ToString before the lookup.
                    TempDep = TempObjects(TempPerson("Deposits.WorkUID")(I).ToString)
                    ActualPerson.Deposits.Add(TempDep)
                Next

            End If

            If Not IsNothing(TempPerson("Addresses.WorkUID")) Then
                Dim TempAddress As AddressClass = Nothing
                Dim I As Integer = 0

                For I = 0 To TempPerson("Addresses.WorkUID").Count - 1
                    TempAddress = TempObjects(TempPerson("Addresses.WorkUID")(I).ToString)
                    ActualPerson.Addresses.Add(TempAddress)
                Next

            End If

            Dim TempShippingAddress As AddressClass
            Dim TempBillingAddress As AddressClass

            TempShippingAddress = Nothing
            TempBillingAddress = Nothing
            ' With no addresses loaded there is nothing to search, so both shipping and billing
            ' stay Nothing.
            If ActualPerson.Addresses.Count > 0 Then
                ' The address is matched by WorkUID against the already-loaded Addresses, so the
                ' shipping address is the same object as the matching entry in that list.
                TempShippingAddress = General.FindObjectInObjectList(ActualPerson.Addresses, "WorkUID", TempPerson("ShippingAddress.WorkUID"), True)
                TempBillingAddress = General.FindObjectInObjectList(ActualPerson.Addresses, "WorkUID", TempPerson("BillingAddress.WorkUID"), True)
            End If


            ActualPerson.ShippingAddress = TempShippingAddress
            ActualPerson.BillingAddress = TempBillingAddress

            If Not IsNothing(TempShippingAddress) Then
                Dim TempShippingLocation As Object = Nothing

                ' DefaultShippingLocation is not part of the bulk load and is read with a separate
                ' property query on the shipping address.
                TempShippingLocation = GetPropertyValue("Address", TempShippingAddress.WorkUID, "DefaultShippingLocation")
                ActualPerson.ShippingAddress.DefaultShippingLocation = TempShippingLocation
            End If



            If Not IsNothing(TempPerson("Phones.WorkUID")) Then
                Dim I As Integer

                For Each I In TempPerson("Phones.WorkUID")
                    ActualPerson.Phones.Add(TempObjects(I.ToString))
                Next
            End If

            If Not IsNothing(TempPerson("Emails.WorkUID")) Then
                Dim I As Integer

                For Each I In TempPerson("Emails.WorkUID")
                    ActualPerson.Emails.Add(TempObjects(I.ToString))
                Next
            End If

            If Not IsNothing(TempPerson("WebSites.WorkUID")) Then
                Dim I As Integer

                For Each I In TempPerson("WebSites.WorkUID")
                    ActualPerson.WebSites.Add(TempObjects(I.ToString))
                Next
            End If

            If Not IsNothing(TempPerson("Holdings.WorkUID")) Then
                Dim TempHoldings As HoldingClass = Nothing
                Dim TempProduct As ProductClass = Nothing
                Dim TempInvoice As InvoiceClass = Nothing
                Dim I As Integer = 0

                For I = 0 To TempPerson("Holdings.WorkUID").Count - 1
                    TempHoldings = TempObjects(TempPerson("Holdings.WorkUID")(I).ToString)
                    TempProduct = TempObjects(TempPerson("Holdings.Product.WorkUID")(I).ToString)
                    TempHoldings.Product = TempProduct
                    ActualPerson.Holdings.Add(TempHoldings)
                Next

            End If

        End If
        Return ActualPerson
    End Function




End Class 'DBClass

#End Region
