' Builds store and sales rep objects from the database in two phases. First,
' Prg.DB.GetPropertiesValues returns the WorkUIDs of a record's related rows, keyed by property
' path. Then those IDs are pooled into one list and loaded in a single GetObjectsFromWorkUIDs
' call, and each object is looked up by its WorkUID string and attached to its parent. The sales
' rep loaders build on ProcessDataRequestGetPerson and ProcessDataRequestGetStores, and the store
' loader uses ProcessDataRequestGetAddress for the address.
Imports DBClasses
Imports StatementBuilder
Imports System.Security.Cryptography

Partial Public Class DBClass

#Region "Stores"

#Region "GetStore"

#Region "Process Data Request"

    ''' <summary>
    ''' Loads the bare store first. If GetPropertiesValues returns Nothing, the store is returned
    ''' with none of its related objects attached.
    ''' </summary>
    Public Function ProcessDataRequestGetStore(ByVal TempWorkUID As Long) As Object
        Dim TempObject As Object = Nothing
        Dim TempObjects As Object

        Dim Store As StoreClass
        Store = CType(GetObject("Store", TempWorkUID), StoreClass)
        Dim FieldsToGet As List(Of String)

        'Get Low Level Values
        FieldsToGet = New System.Collections.Generic.List(Of String)
        FieldsToGet = New System.Collections.Generic.List(Of String)
        FieldsToGet.Add("Address.WorkUID")
        FieldsToGet.Add("Phones.WorkUID")
        FieldsToGet.Add("Emails.WorkUID")
        FieldsToGet.Add("WebSites.WorkUID")
        FieldsToGet.Add("ProductLists.WorkUID")
        FieldsToGet.Add("ProductLists.Products.Count")
        FieldsToGet.Add("DefaultProductList.WorkUID")
        FieldsToGet.Add("SalesReps.WorkUID")
        ' SalesReps.Person.WorkUID must come back in the same order and length as
        ' SalesReps.WorkUID, because the loop below pairs the two lists by index.
        FieldsToGet.Add("SalesReps.Person.WorkUID")
        FieldsToGet.Add("Managers.WorkUID")
        FieldsToGet.Add("Managers.Person.WorkUID")
        FieldsToGet.Add("BusinessHours.WorkUID")
        FieldsToGet.Add("InvoiceTemplates.WorkUID")

        TempObject = Prg.DB.GetPropertiesValues("Store", TempWorkUID, FieldsToGet)


        If Not (IsNothing(TempObject)) Then

            'Get subtables
            Dim DistinctWorkUIDs As New List(Of Long)

            'Nested
            DistinctWorkUIDs.Add(TempObject("Address.WorkUID"))
            General.AddListToList(Of Object)(TempObject("Phones.WorkUID"), DistinctWorkUIDs, False)
            General.AddListToList(Of Object)(TempObject("Emails.WorkUID"), DistinctWorkUIDs, False)
            General.AddListToList(Of Object)(TempObject("WebSites.WorkUID"), DistinctWorkUIDs, False)
            General.AddListToList(Of Object)(TempObject("ProductLists.WorkUID"), DistinctWorkUIDs, False)
            DistinctWorkUIDs.Add(CType(TempObject("DefaultProductList.WorkUID"), Long))
            General.AddListToList(Of Object)(TempObject("SalesReps.WorkUID"), DistinctWorkUIDs, False)
            General.AddListToList(Of Object)(TempObject("SalesReps.Person.WorkUID"), DistinctWorkUIDs, False)
            General.AddListToList(Of Object)(TempObject("Managers.WorkUID"), DistinctWorkUIDs, False)
            DistinctWorkUIDs.Add(CType(TempObject("BusinessHours.WorkUID"), Long))
            General.AddListToList(Of Object)(TempObject("InvoiceTemplates.WorkUID"), DistinctWorkUIDs, False)


            TempObjects = Nothing
            'Get Objects 
            TempObjects = GetObjectsFromWorkUIDs(DistinctWorkUIDs)

            ' BusinessHours is assigned without a check. DefaultProductList is set only when its
            ' WorkUID is above zero, so a WorkUID of 0 leaves the property untouched.
            Store.BusinessHours = CType(TempObjects(TempObject("BusinessHours.WorkUID").ToString), BusinessHoursClass)
            If CType(TempObject("DefaultProductList.WorkUID"), Long) > 0 Then Store.DefaultProductList = CType(TempObjects(TempObject("DefaultProductList.WorkUID").ToString), ProductListClass)

            ' The batch result is used here only to test that the address exists. The address
            ' itself is rebuilt through ProcessDataRequestGetAddress, so its own nested values are
            ' loaded by that method.
            If Not (IsNothing(TempObjects(TempObject("Address.WorkUID").ToString))) Then Store.Address =
            CType(ProcessDataRequestGetAddress(TempObject("Address.WorkUID")), AddressClass)

            ' Each list path can be Nothing when the store has no such children, and the loop is
            ' skipped in that case. The loop variables are Integer, so a WorkUID above
            ' Integer.MaxValue would throw an OverflowException on conversion.
            If Not (IsNothing(TempObject("Phones.WorkUID"))) Then
                For Each tempPhoneWorkUID As Integer In TempObject("Phones.WorkUID")
                    Store.Phones.Add(CType(TempObjects(tempPhoneWorkUID.ToString), ContactPhoneClass))
                Next
            End If

            If Not (IsNothing(TempObject("Emails.WorkUID"))) Then
                For Each tempEmailWorkUID As Integer In TempObject("Emails.WorkUID")
                    Store.Emails.Add(CType(TempObjects(tempEmailWorkUID.ToString), ContactEmailClass))
                Next
            End If

            If Not (IsNothing(TempObject("WebSites.WorkUID"))) Then
                For Each tempWebSiteWorkUID As Integer In TempObject("WebSites.WorkUID")
                    Store.WebSites.Add(CType(TempObjects(tempWebSiteWorkUID.ToString), ContactWebSiteClass))
                Next
            End If

            Dim ProductLists As New List(Of ProductListClass)
            If Not (IsNothing(TempObject("ProductLists.WorkUID"))) Then
                For Each tempProductListWorkUID As Integer In TempObject("ProductLists.WorkUID")
                    Store.ProductLists.Add(CType(TempObjects(tempProductListWorkUID.ToString), ProductListClass))
                    ProductLists.Add(CType(TempObjects(tempProductListWorkUID.ToString), ProductListClass))
                Next
            End If

            'Sales Reps
            If Not (IsNothing(TempObject("SalesReps.WorkUID"))) Then
                Dim TempSalesRep As SalesRepClass = Nothing
                Dim tempSalesRepWorkUID As Integer
                ' An index loop is used instead of For Each so that position i can be read from
                ' both parallel lists. For example, reps [10, 11] with persons [20, 21] give rep
                ' 10 person 20 and rep 11 person 21.
                For i As Integer = 0 To TempObject("SalesReps.WorkUID").Count - 1
                    tempSalesRepWorkUID = CType(TempObject("SalesReps.WorkUID")(i), Integer)
                    TempSalesRep = CType(TempObjects(tempSalesRepWorkUID.ToString), SalesRepClass)

                    ' Reuses the same variable to hold the person's WorkUID. The rep object was
                    ' already fetched on the line above.
                    tempSalesRepWorkUID = CType(TempObject("SalesReps.Person.WorkUID")(i), Integer)

                    TempSalesRep.Person = CType(TempObjects(tempSalesRepWorkUID.ToString), PersonClass)

                    Store.SalesReps.Add(TempSalesRep)
                Next
            End If

            'Managers
            If Not (IsNothing(TempObject("Managers.WorkUID"))) Then
                ' The entries under Managers.WorkUID are cast straight to PersonClass when read
                ' from the batch result.
                For Each TempManagerWorkUID As Integer In TempObject("Managers.WorkUID")
                    Store.Managers.Add(CType(TempObjects(TempManagerWorkUID.ToString), PersonClass))
                Next
            End If

            Dim InvoiceTemplate As New List(Of InvoiceTemplateClass)
            'Invoice Templates
            If Not (IsNothing(TempObject("InvoiceTemplates.WorkUID"))) Then
                For Each tempInvoiceTemplateWorkUID As Integer In TempObject("InvoiceTemplates.WorkUID")
                    Store.InvoiceTemplates.Add(CType(TempObjects(tempInvoiceTemplateWorkUID.ToString), InvoiceTemplateClass))
                    InvoiceTemplate.Add(CType(TempObjects(tempInvoiceTemplateWorkUID.ToString), InvoiceTemplateClass))
                Next
            End If

        End If

        Return Store

    End Function

#End Region

#End Region

#End Region

#Region "Sales Reps"
    ''' <summary>
    ''' Unlike the store loader, this method does no batching. The person and the stores each go
    ''' through their own full loaders, and TempObject is used without a Nothing check.
    ''' </summary>
    Public Function ProcessDataRequestGetSalesRep(ByVal TempWorkUID As Long) As Object

        Dim SalesRep As SalesRepClass
        Dim FieldsToGet As List(Of String)
        Dim TempObject As Object
        SalesRep = CType(Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID), SalesRepClass)

        'Get Low Level Values
        FieldsToGet = New System.Collections.Generic.List(Of String)
        TempObject = Nothing
        FieldsToGet.Add("Person.WorkUID")
        FieldsToGet.Add("Stores.WorkUID")

        TempObject = Prg.DB.GetPropertiesValues("SalesRep", TempWorkUID, FieldsToGet)

        'Get Person
        SalesRep.Person = CType(ProcessDataRequestGetPerson(TempObject("Person.WorkUID")), PersonClass)

        'Get Stores
        Dim Stores As List(Of StoreClass)
        ' The store WorkUIDs are converted to a List(Of Long) for ProcessDataRequestGetStores.
        ' Each returned store is then appended to the rep's own Stores collection.
        Stores = CType(ProcessDataRequestGetStores(General.GetListOfLongFromList(TempObject("Stores.WorkUID"))), List(Of StoreClass))
        For Each Store As StoreClass In Stores
            SalesRep.Stores.Add(Store)
        Next
        Return SalesRep

    End Function
#End Region

#Region "Sales Reps"
    ''' <summary>
    ''' Builds lightweight sales reps that carry only the WorkUID, the person's WorkUID and name,
    ''' phones and emails. They are created with New rather than loaded as full objects.
    ''' </summary>
    Public Function ProcessDataRequestGetSalesReps() As Object

        Dim TempCollection As New Collection
        Dim TempObject As Object
        Dim TempObject2 As Object
        Dim FieldsToGet As List(Of String)

        TempObject = Nothing

        'Get Sales Reps
        FieldsToGet = New System.Collections.Generic.List(Of String)
        FieldsToGet.Add("WorkUID")
        FieldsToGet.Add("Person.WorkUID")
        FieldsToGet.Add("Person.Name")
        FieldsToGet.Add("Person.Phones.WorkUID")
        FieldsToGet.Add("Person.Emails.WorkUID")

        ' The entity name "SalesReps" with WorkUID 0 asks for a set of rows rather than one
        ' record. The loops below iterate each returned row.
        TempObject = Prg.DB.GetPropertiesValues("SalesReps", 0, FieldsToGet)

        TempObject2 = Nothing

        Dim DistinctWorkUIDs As New List(Of Long)
        'Nested
        For Each TempObject2 In TempObject

            General.AddListToList(Of Object)(TempObject2("Person.Phones.WorkUID"), DistinctWorkUIDs, True)
            General.AddListToList(Of Object)(TempObject2("Person.Emails.WorkUID"), DistinctWorkUIDs, True)

        Next

        'Get Objects 
        Dim Objects As Object = Nothing
        Objects = GetObjectsFromWorkUIDs(DistinctWorkUIDs)


        Dim SalesReps As New List(Of SalesRepClass), TempSalesRep As SalesRepClass = Nothing, TempPerson As PersonClass = Nothing

        ' The second pass creates the objects and resolves contacts from the batch result using
        ' the WorkUID string key.
        For Each TempObject2 In TempObject

            TempSalesRep = New SalesRepClass
            TempPerson = New PersonClass
            TempSalesRep.Person = TempPerson

            TempSalesRep.WorkUID = TempObject2("WorkUID")
            TempPerson.WorkUID = TempObject2("Person.WorkUID")
            TempPerson.Name = TempObject2("Person.Name")
            SalesReps.Add(TempSalesRep)

            If Not (IsNothing(TempObject2("Person.Phones.WorkUID"))) Then
                Dim tempPhoneWorkUID As Integer
                For Each tempPhoneWorkUID In TempObject2("Person.Phones.WorkUID")
                    TempPerson.Phones.Add( _
                     CType(Objects(tempPhoneWorkUID.ToString), ContactPhoneClass))
                Next
            End If
            If Not (IsNothing(TempObject2("Person.Emails.WorkUID"))) Then
                Dim tempEmailWorkUID As Integer
                For Each tempEmailWorkUID In TempObject2("Person.Emails.WorkUID")
                    TempPerson.Emails.Add(CType(Objects(tempEmailWorkUID.ToString), ContactEmailClass))
                Next
            End If
        Next

        ' Collection.Add takes the item first and the key second. The "Object Type" key holds the
        ' string "SalesReps", and the "SalesReps" key holds the list itself.
        TempCollection.Add("SalesReps", "Object Type")
        TempCollection.Add(SalesReps, "SalesReps")

        Return TempCollection

    End Function
#End Region

End Class
