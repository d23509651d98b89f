Imports DBClasses
Imports Xunit

''' <summary>
''' SearchClass as CalleRex builds it, serializes it into [DBSearch], and RenleTra runs it on the
''' searched member and sends back the rows.
''' </summary>
Public Class SearchClassTests

    ''' <summary>
    ''' xUnit creates a new test-class instance for each test, so no serializer state carries from
    ''' one test to the next.
    ''' </summary>
    Private General As New ClientServerGeneralClass

    Private Function PersonWithPhone(ByVal TempName As String, ByVal TempPhone As String) As PersonClass
        ' The ID comes from the name's length, e.g. "Ann" gives "C3" and "Élise" gives "C5".
        Dim TempPerson As New PersonClass With {.Name = TempName, .ID = "C" & TempName.Length}
        TempPerson.Phones.Add(New ContactPhoneClass With {.Phone = TempPhone})
        Return TempPerson
    End Function

    <Fact>
    Public Sub StatementSearch_AfterTheTrip_ReturnsRowsKeyedByPropertiesToGet()
        Dim TempSearch As New SearchClass With {.WorkUID = 77}
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("Phones.Phone")
        ' Only Élise comes back, so of these three [OR] conditions just the phone comparison
        ' selects anyone here.
        TempSearch.SearchFilters.Add(New SearchFilterWithStatementClass With {.Statement = "NameForSearch = NULL [OR] Phones.Phone = 555-0101 [OR] Emails.Email = NULL"})
        Dim TempPersons As New List(Of PersonClass)({PersonWithPhone("Ann", "555-0199"), PersonWithPhone("Élise", "555-0101")})

        ' A serialize and deserialize pair stands in for the trip to the server; WorkUID 77 must
        ' survive it.
        Dim TempReceived As SearchClass = General.DeSerialize(General.Serialize(TempSearch, True), True)
        ' The rows make the return trip the same way, as a list of collections.
        Dim TempRows As List(Of Collection) = General.DeSerialize(General.Serialize(TempReceived.ProcessSearch(TempPersons), True), True)

        Assert.Equal(77L, TempReceived.WorkUID)
        Assert.Single(TempRows)
        ' Each row is keyed by the exact strings in PropertiesToGet. The dotted path through
        ' Phones yields a list, hence the (0) on the next line.
        Assert.Equal("Élise", TempRows(0)("Name"))
        Assert.Equal("555-0101", TempRows(0)("Phones.Phone")(0))
    End Sub

    <Fact>
    Public Sub Filters_GetAll_ByObjectType_ByScanCode()
        Dim TempPerson As New PersonClass With {.Name = "Ann"}
        Dim TempStore As New StoreClass
        Dim TempBolt As New ProductClass With {.ID = "P1"}
        TempBolt.ScanCodes.Add("036000291452")
        Dim TempNut As New ProductClass With {.ID = "P2"}
        TempNut.ScanCodes.Add("012345678905")
        Dim TempBasket As New List(Of Object)({TempPerson, TempStore, TempBolt, TempNut})

        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.SearchFilters.Add(New SearchFilterGetAllObjects)
        ' The get-all filter keeps every object whatever its type: one row each, so 4.
        Assert.Equal(4, TempSearch.ProcessSearch(TempBasket).Count)

        ' The type is given namespace-qualified, and only the person matches it.
        TempSearch.SearchFilters(0) = New SearchFilterByObjectTypeClass With {.ObjectType = "DBClasses.PersonClass"}
        Assert.Equal(TempPerson.WorkUID, TempSearch.ProcessSearch(TempBasket)(0)("WorkUID"))
        Assert.Single(TempSearch.ProcessSearch(TempBasket))

        ' Only the nut carries this exact code; the bolt's differs, so one row comes back.
        TempSearch.SearchFilters(0) = New SearchFilterScanCodeClass With {.ScanCode = "012345678905"}
        Dim TempRows = TempSearch.ProcessSearch(TempBasket)
        Assert.Single(TempRows)
        Assert.Equal(TempNut.WorkUID, TempRows(0)("WorkUID"))
    End Sub
End Class
