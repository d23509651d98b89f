Imports DBClasses
Imports Xunit

''' <summary>
''' What DBClasses does as RenleTra and CalleRex call them.
''' </summary>
Public Class LibraryTests

    <Fact>
    Public Sub PersonWithAddress_SaveToListAndLoadFromList_RestoresTheLink()
        ' UID 2 must agree with the key "AddressClass(2)" used below, or the person's references
        ' would find no object.
        Dim TempAddress As New AddressClass With {.UID = 2, .Street = "12 Main St", .City = "Québec"}
        Dim TempPerson As New PersonClass With {.UID = 1, .Name = "Ann Roy"}
        TempPerson.Addresses.Add(TempAddress)
        TempPerson.ShippingAddress = TempAddress

        Dim TempList As New List(Of String)
        ' The address is written first, so its records start at index 0. TempPersonStart records
        ' where the person's records begin in the same list.
        TempAddress.SaveToList(TempList, True)
        Dim TempPersonStart As Integer = TempList.Count
        TempPerson.SaveToList(TempList, True)

        ' As RenleTra's DBFileClass loads: records keyed "TypeName(UID)" resolve the references.
        Dim TempAllObjects As New Collection
        Dim TempLoadedAddress As New AddressClass
        ' The collection is still empty here, so the address must load without resolving any
        ' reference.
        TempLoadedAddress.LoadFromList(TempList, 0, Nothing, TempAllObjects)
        ' Added before the person loads so the person's references resolve to this very instance.
        ' The two Assert.Same checks depend on this order.
        TempAllObjects.Add(TempLoadedAddress, "AddressClass(2)")
        Dim TempLoadedPerson As New PersonClass
        ' LoadFromList returns the index after the last line it read. Reaching TempList.Count
        ' shows the person's records run to the end of the list.
        Dim TempNext As Integer = TempLoadedPerson.LoadFromList(TempList, TempPersonStart, Nothing, TempAllObjects)

        Assert.Equal(TempList.Count, TempNext)
        Assert.Equal("Ann Roy", TempLoadedPerson.Name)
        Assert.Equal(1L, TempLoadedPerson.UID)
        Assert.Equal("Québec", TempLoadedAddress.City)
        Assert.Same(TempLoadedAddress, TempLoadedPerson.ShippingAddress)
        Assert.Same(TempLoadedAddress, TempLoadedPerson.Addresses(0))
    End Sub

    <Fact>
    Public Sub GetNewInstanceOf_TakesTheNameFormsOfItsCallers()
        ' Three name forms are accepted: the bare class name, the namespace-qualified name, and
        ' "List of X", which gives a generic list. An unknown name gives Nothing instead of
        ' throwing.
        Assert.IsType(Of PersonClass)(DBClasses.DBClasses.GetNewInstanceOf("PersonClass"))
        Assert.IsType(Of StoreClass)(DBClasses.DBClasses.GetNewInstanceOf("DBClasses.StoreClass"))
        Assert.IsType(Of List(Of AddressClass))(DBClasses.DBClasses.GetNewInstanceOf("List of AddressClass"))
        Assert.Null(DBClasses.DBClasses.GetNewInstanceOf("NoSuchClass"))
    End Sub

    <Fact>
    Public Sub GetFinalPrice_AppliesPercentAndAmountDiscounts()
        Dim TempPrice As New PriceClass With {.Price = 20D}
        TempPrice.Discount = New DiscountClass With {.Active = True, .DiscountType = DiscountTypes.Percent, .Value = 15D}
        ' 20 less 15% is 20 − 3 = 17.
        Assert.Equal(17D, TempPrice.GetFinalPrice())

        ' The new discount replaces the percent one, so only the amount applies: 20 − 2.5 = 17.5.
        TempPrice.Discount = New DiscountClass With {.Active = True, .DiscountType = DiscountTypes.AmountFromPrice, .Value = 2.5D}
        Assert.Equal(17.5D, TempPrice.GetFinalPrice())

        ' A member pays the member price when it is lower.
        TempPrice.MemberPriceActive = True
        TempPrice.MemberPrice = 16D
        ' 16 is below the discounted 17.5, so a member pays 16. A non-member still pays 17.5.
        Assert.Equal(16D, TempPrice.GetFinalPrice(True))
        Assert.Equal(17.5D, TempPrice.GetFinalPrice(False))
    End Sub

    <Fact>
    Public Sub WeightPrice_TruncatesToCentsThenRoundsUpToTheStep()
        ' 2.5 x 110% x 3.99 = 10.9725, truncated to 10.97, rounded up to the 0.05 step.
        Dim TempUnit As New WeightPriceUnitClass With {.Price = 3.99D, .RoundToClosest = 0.05D}
        ' Price is read right after these properties are set, with no other call, so it is derived
        ' from Weight, WeightPercentageToAdd and the unit's price and step.
        Dim TempPrice As New PriceClass With {.UseWeightBasedPrice = True, .Weight = 2.5D, .WeightPercentageToAdd = 10D, .WeightUnit = TempUnit}
        Assert.Equal(11D, TempPrice.Price)
        ' The point of sale bills the final price, which the weight-based price replaces too.
        Assert.Equal(11D, TempPrice.GetFinalPrice())
    End Sub

    <Fact>
    Public Sub WeightPrice_AlreadyOnTheStep_IsNotRaised()
        ' 0.25 x 3.80 = 0.95, already a multiple of the 0.05 step.
        Dim TempUnit As New WeightPriceUnitClass With {.Price = 3.8D, .RoundToClosest = 0.05D}
        ' WeightPercentageToAdd is left at its default, and the expected 0.95 holds only if
        ' nothing is added to the weight.
        Dim TempPrice As New PriceClass With {.UseWeightBasedPrice = True, .Weight = 0.25D, .WeightUnit = TempUnit}
        Assert.Equal(0.95D, TempPrice.Price)
    End Sub

    <Fact>
    Public Sub IsItemTaxable_ExcludesByPropertyIgnoringCaseAndAccents()
        Dim TempTax As New TaxClass
        Dim TempExclusion As New PropertyValueClass With {.Value = "Livre"}
        TempExclusion.Name.Add("Catégorie")
        TempTax.ExcludedProductsByProperties.Add(TempExclusion)

        Dim TempBook As New ProductClass
        Dim TempProperty As New PropertyValueClass With {.Value = "livre"}
        TempProperty.Name.Add("categorie")
        TempBook.PropertyValues.Add(TempProperty)
        Dim TempPen As New ProductClass
        Dim TempOther As New PropertyValueClass With {.Value = "Stylo"}
        TempOther.Name.Add("Catégorie")
        TempPen.PropertyValues.Add(TempOther)

        ' Both the property name ("Catégorie" against "categorie") and the value ("Livre" against
        ' "livre") match once case and accents are ignored, so the book is excluded. The pen's
        ' value differs, so it stays taxable.
        Assert.False(TempTax.IsItemTaxable(TempBook))
        Assert.True(TempTax.IsItemTaxable(TempPen))
    End Sub

    <Fact>
    Public Sub InvoiceTotals_AddItemsShippingTaxesLessDiscounts()
        Dim TempInvoice As New InvoiceClass
        TempInvoice.InvoiceItems.Add(New InvoiceProductItemClass With {.Quantity = 2, .Price = 10D, .Profit = 6D})
        TempInvoice.InvoiceItems.Add(New InvoiceProductItemClass With {.Quantity = 1, .Price = 5.5D})
        TempInvoice.ShippingInfos = New InvoiceShippingInfosClass With {.ShippingHandling = 4D}
        TempInvoice.Discounts.Add(New InvoiceDiscountClass With {.Amount = 2D})
        TempInvoice.Taxes.Add(New InvoiceTaxItemClass With {.Amount = 1.5D})
        TempInvoice.Fees.Add(New InvoiceFeeClass With {.Amount = 1D})
        TempInvoice.Payments.Add(New InvoicePaymentClass With {.Amount = 30D})

        ' Items 2 × 10 + 5.5 = 25.5, plus shipping 4 = 29.5, less the 2 discount = 27.5. The fee
        ' is not part of this sum.
        Assert.Equal(27.5D, TempInvoice.TotalBeforeTaxes)
        ' 27.5 + 1.5 tax = 29. The 1 fee is still not added.
        Assert.Equal(29D, TempInvoice.Total)
        ' 29 − 30 paid = −1: the total less the payments, negative when the customer paid more.
        ' Profit works out as 6 + 5.5 + 4 − 1 = 14.5.
        Assert.Equal(-1D, TempInvoice.Change)
        ' Item profit, or the line total where none is stored, plus shipping, less fees.
        Assert.Equal(14.5D, TempInvoice.Profit)
    End Sub

    <Fact>
    Public Sub GetObjectsByCondition_CombinesAndOr()
        Dim TempAnn As New PersonClass With {.Name = "Ann", .Title = "Dr"}
        Dim TempBob As New PersonClass With {.Name = "Bob", .Title = "Dr"}
        Dim TempCid As New PersonClass With {.Name = "Cid", .Title = "Mr"}
        Dim TempPeople As New List(Of PersonClass)({TempAnn, TempBob, TempCid})
        Dim TempGeneral As New GeneralClass

        ' "dr" matches "Dr", so the comparison ignores case. Ann and Bob share the title, and the
        ' second condition removes Ann, leaving only Bob.
        Dim TempAnd = TempGeneral.GetObjectsByCondition(TempPeople, "Title = dr [AND] Name <> Ann")
        Assert.Equal(New Object() {TempBob}, TempAnd.ToArray)
        ' The expected order is Cid, then Ann. Matches follow the order of the [OR] conditions,
        ' not their order in the source list.
        Dim TempOr = TempGeneral.GetObjectsByCondition(TempPeople, "Name = cid [OR] Name == nn")
        Assert.Equal(New Object() {TempCid, TempAnn}, TempOr.ToArray)
    End Sub

    <Fact>
    Public Sub SerializedObject_TravelsZippedAndEncryptedBetweenTheTwoGeneralClasses()
        ' A program serializes and zips with its General; ClientClass encrypts the payload with the
        ' library's GeneralClass, the server decrypts it with its General.
        Dim TempProgramGeneral As New ClientServerGeneralClass
        ' Encryption by the library's class and decryption by the program's class with the same
        ' key must round-trip. The accented letters and the euro sign check that non-ASCII text
        ' survives.
        Dim TempLibraryGeneral As New GeneralClass
        Dim TempProduct As New ProductClass
        TempProduct.Name.Add("Thé vert €")
        TempProduct.Price = New PriceClass With {.Price = 4.25D}

        Dim TempData As String = TempProgramGeneral.Serialize(TempProduct, True)
        Dim TempKey As String = TempProgramGeneral.GenerateSecurityKey(16, "")
        Dim TempEncrypted As String = TempLibraryGeneral.Encrypt(TempKey, TempData)
        Dim TempBack As ProductClass = TempProgramGeneral.DeSerialize(TempProgramGeneral.Decrypt(TempKey, TempEncrypted), True)

        Assert.Equal("Thé vert €", TempBack.Name(0))
        Assert.Equal(4.25D, TempBack.Price.Price)
        Assert.Equal(TempData, TempLibraryGeneral.UnZip(TempLibraryGeneral.Zip(TempData)))

        ' The zipped text a caller keeps can be read again.
        TempProgramGeneral.DeSerialize(TempData, True)
        ' The same text is deserialized twice and still gives the product, so reading it does not
        ' use it up.
        Assert.Equal(4.25D, DirectCast(TempProgramGeneral.DeSerialize(TempData, True), ProductClass).Price.Price)
    End Sub

    <Fact>
    Public Sub SaveObjectToString_WithSubObjects_PassesOverAnEmptyEntryOfAChildList()
        ' An error manager is attached, yet the assertion expects the text to be produced: the
        ' Nothing entry in Addresses is skipped rather than ending the save.
        Dim TempGeneral As New ClientServerGeneralClass With {.ErrorManager = New fErrors}
        Dim TempPerson As New PersonClass With {.Name = "Ann Roy"}
        TempPerson.Addresses.Add(New AddressClass With {.City = "Laval"})
        TempPerson.Addresses.Add(Nothing)

        ' The typed Nothing selects the overload whose second parameter is a list of strings.
        Assert.Contains("Laval", TempGeneral.SaveObjectToString(TempPerson, CType(Nothing, List(Of String)), True))
    End Sub

    <Fact>
    Public Sub ListHelpers_TakeRepeatedEntries_AnEmptyCollection_And64BitValues()
        ' Two property definitions may share a name.
        Dim TempNames As New List(Of String)({"Size", "Color", "Size"})
        ' Sorting also removes repeats: {"Size", "Color", "Size"} becomes {"Color", "Size"}.
        Call New ClientServerGeneralClass().SortListOfString(TempNames)
        Assert.Equal({"Color", "Size"}, TempNames.ToArray)

        Dim TempGeneral As New GeneralClass
        Dim TempLibraryNames As New List(Of String)({"b", "a", "b"})
        TempGeneral.SortListOfString(TempLibraryNames)
        Assert.Equal({"a", "b"}, TempLibraryNames.ToArray)
        ' An empty collection gives −1, the not-found result.
        Assert.Equal(-1, TempGeneral.FindObjectInCollection(New Collection, TempGeneral))
        ' 5,000,000,000 is above the UInt32 maximum of 4,294,967,295, so getting it back intact
        ' shows the encoding keeps all 64 bits.
        Assert.Equal(5000000000UL, CULng(TempGeneral.DecodeMessageUint64(TempGeneral.EncodeMessage(New List(Of ULong)({5000000000UL})))(0)))
    End Sub

    <Fact>
    Public Sub GetBarCodeCheck_GivesTheUpcCheckDigit()
        ' Digits in odd positions (0+6+0+2+1+5 = 14) are tripled to 42, and the even-position
        ' digits add 16, for 58. The check digit is then 10 − 8 = 2.
        Assert.Equal("2", New ClientServerGeneralClass().GetBarCodeCheck("03600029145"))
    End Sub
End Class
