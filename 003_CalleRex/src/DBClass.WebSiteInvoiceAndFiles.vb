' Loads website, location, invoice, invoice template, page setup, shipping grid and weight price
' unit objects by WorkUID, sends file add, modify and remove messages, and fetches thumbnails.
' Each loader first gets the base object through GetObject with "ObjectFromWorkUID". The website
' and invoice template loaders then read the WorkUIDs of referenced objects with
' GetPropertiesValues, resolve them in one batch with GetObjectsFromWorkUIDs, and assign them from
' the result, which is keyed by WorkUID string. The file Subs build a string list that starts with
' "[DBFiles]" and an action name, then hand it to Prg.Client.SendList. GetThumbnail instead makes
' a "[Data]" request and pairs each reply entry with the input WorkUID at the same position.
Imports DBClasses
Imports StatementBuilderBP.Builder
Imports System.Web

Partial Public Class DBClass

    ''' <summary>
    ''' Returns the website object with DefaultSortProperty and Templates filled in from a second
    ''' property lookup. If that lookup returns Nothing, the object comes back exactly as GetObject
    ''' produced it.
    ''' </summary>
    Public Function ProcessDataRequestGetWebSite(ByVal TempWorkUID As Long) As Object

        Dim TempObject As WebSiteClass = Nothing

        TempObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        ' The Return at the end replaces this value, so the function always yields TempObject.
        ProcessDataRequestGetWebSite = Nothing

        ' The ".WorkUID" suffix asks for the WorkUID of the referenced object rather than the
        ' object itself. "Templates" has no suffix and is read as a plain value. Values are read
        ' back by key, so this list's order does not need to match the order used to build
        ' TempList.
        Dim TempPropertiesList As New List(Of String)
        TempPropertiesList.Add("DefaultSortProperty.WorkUID")
        TempPropertiesList.Add("PaidOrderTemplate.WorkUID")
        TempPropertiesList.Add("MainPageTemplate.WorkUID")
        TempPropertiesList.Add("FullProductTemplate.WorkUID")
        TempPropertiesList.Add("FullProductSpecialTemplate.WorkUID")
        TempPropertiesList.Add("ProductResultsTemplate.WorkUID")
        TempPropertiesList.Add("SmallProductTemplate.WorkUID")
        TempPropertiesList.Add("SmallProductSpecialTemplate.WorkUID")
        TempPropertiesList.Add("SingleThumbnailTemplate.WorkUID")
        TempPropertiesList.Add("ThumbnailSectionTemplate.WorkUID")
        TempPropertiesList.Add("MemberLoginTemplate.WorkUID")
        TempPropertiesList.Add("MemberLoggedInTemplate.WorkUID")
        TempPropertiesList.Add("AddToCartTemplate.WorkUID")
        TempPropertiesList.Add("ReleaseDateTemplate.WorkUID")
        TempPropertiesList.Add("SpecialOrderTemplate.WorkUID")
        TempPropertiesList.Add("OutOfStockTemplate.WorkUID")
        TempPropertiesList.Add("DiscontinuedTemplate.WorkUID")
        TempPropertiesList.Add("PropertySectionTemplate.WorkUID")
        TempPropertiesList.Add("SoldOnlyInStoreTemplate.WorkUID")
        TempPropertiesList.Add("NoPreviousPageTemplate.WorkUID")
        TempPropertiesList.Add("PreviousPageTemplate.WorkUID")
        TempPropertiesList.Add("PageNumberTemplate.WorkUID")
        TempPropertiesList.Add("CurrentPageTemplate.WorkUID")
        TempPropertiesList.Add("NextPageTemplate.WorkUID")
        TempPropertiesList.Add("NoNextPageTemplate.WorkUID")
        TempPropertiesList.Add("CartTemplate.WorkUID")
        TempPropertiesList.Add("CartSingleItemTemplate.WorkUID")
        TempPropertiesList.Add("CartSingleItemSpecialTemplate.WorkUID")
        TempPropertiesList.Add("CartBundleFormTemplate.WorkUID")
        TempPropertiesList.Add("CartBundleLineTemplate.WorkUID")
        TempPropertiesList.Add("TaxLineTemplate.WorkUID")
        TempPropertiesList.Add("CartShippingDelayTemplate.WorkUID")
        TempPropertiesList.Add("CartReleaseDateTemplate.WorkUID")
        TempPropertiesList.Add("CartDelayNoteTemplate.WorkUID")
        TempPropertiesList.Add("CartReleaseDateNoteTemplate.WorkUID")
        TempPropertiesList.Add("CartShippingFoundTemplate.WorkUID")
        TempPropertiesList.Add("CartNoShippingFoundTemplate.WorkUID")
        TempPropertiesList.Add("CartShippingRequestTemplate.WorkUID")
        TempPropertiesList.Add("CartInformationsEntryTemplate.WorkUID")
        TempPropertiesList.Add("CartInformationsRevisionTemplate.WorkUID")
        TempPropertiesList.Add("ConfirmedOrderTemplate.WorkUID")
        TempPropertiesList.Add("ConfirmedOrderSingleItemTemplate.WorkUID")
        TempPropertiesList.Add("ConfirmedOrderBundleLineTemplate.WorkUID")
        TempPropertiesList.Add("Templates")
        ' The result is indexed by the same property path strings requested above.
        Dim TempPropertiesValues As Object = Prg.DB.GetPropertiesValues("WebSite", TempWorkUID, TempPropertiesList)

        If IsNothing(TempPropertiesValues) = False Then

            ' TempList is a List(Of Long), so a property value of Nothing is converted to 0 when
            ' it is added. An unset reference therefore still adds an entry to the batch.
            Dim TempList As New List(Of Long)
            TempList.Add(TempPropertiesValues("DefaultSortProperty.WorkUID"))
            TempList.Add(TempPropertiesValues("PaidOrderTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("MainPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("FullProductTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("FullProductSpecialTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ProductResultsTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("SmallProductTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("SmallProductSpecialTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("SingleThumbnailTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ThumbnailSectionTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("MemberLoginTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("MemberLoggedInTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("AddToCartTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ReleaseDateTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("SpecialOrderTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("OutOfStockTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("DiscontinuedTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("PropertySectionTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("SoldOnlyInStoreTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("NoPreviousPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("PreviousPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("PageNumberTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CurrentPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("NextPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("NoNextPageTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartSingleItemTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartSingleItemSpecialTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartBundleFormTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartBundleLineTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("TaxLineTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartShippingDelayTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartReleaseDateTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartDelayNoteTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartReleaseDateNoteTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartInformationsEntryTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartInformationsRevisionTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartShippingFoundTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartNoShippingFoundTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("CartShippingRequestTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ConfirmedOrderTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ConfirmedOrderSingleItemTemplate.WorkUID"))
            TempList.Add(TempPropertiesValues("ConfirmedOrderBundleLineTemplate.WorkUID"))
            Dim TempValues As Object = Nothing
            TempValues = GetObjectsFromWorkUIDs(TempList)

            ' The Nothing check skips the assignment when no sort property is set. For example, if
            ' the stored WorkUID is 42, the object is read from TempValues("42").
            If IsNothing(TempPropertiesValues("DefaultSortProperty.WorkUID")) = False Then
                TempObject.DefaultSortProperty = TempValues(TempPropertiesValues("DefaultSortProperty.WorkUID").ToString)
            End If
            If IsNothing(TempPropertiesValues("Templates")) = False Then
                ' Templates is taken straight from the property values and is not resolved through
                ' TempValues.
                TempObject.Templates = TempPropertiesValues("Templates")
            End If

        End If

        Return TempObject

    End Function

    ''' <summary>
    ''' No property lookup is done here, so the location is returned exactly as GetObject builds it.
    ''' </summary>
    Public Function ProcessDataRequestGetLocation(ByVal TempWorkUID As Long) As Object

        Dim TempObject As LocationClass = Nothing

        TempObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TempObject

    End Function

    Public Function ProcessDataRequestGetInvoice(ByVal TempWorkUID As Long) As Object

        Dim TempPropertiesValues As Object = Nothing
        Dim TempValues As Object = Nothing
        Dim TempObject As InvoiceClass = Nothing

        ' This calls GetObject on the current instance rather than through Prg.DB. No reference
        ' properties are resolved afterwards.
        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TempObject

    End Function

    ''' <summary>
    ''' Uses the same two-step pattern as the website loader, with PageSetup as the only reference
    ''' resolved.
    ''' </summary>
    Public Function ProcessDataRequestGetInvoiceTemplate(ByVal TempWorkUID As Long) As Object

        Dim TempObject As InvoiceTemplateClass = Nothing

        TempObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        ProcessDataRequestGetInvoiceTemplate = Nothing

        Dim TempPropertiesList As New List(Of String)
        TempPropertiesList.Add("PageSetup.WorkUID")
        Dim TempPropertiesValues As Object = Prg.DB.GetPropertiesValues("InvoiceTemplate", TempWorkUID, TempPropertiesList)

        If IsNothing(TempPropertiesValues) = False Then

            Dim TempList As New List(Of Long)
            ' The batch contains just this one WorkUID, or 0 if the property value is Nothing.
            TempList.Add(TempPropertiesValues("PageSetup.WorkUID"))
            Dim TempValues As Object = Nothing
            TempValues = GetObjectsFromWorkUIDs(TempList)

            If IsNothing(TempPropertiesValues("PageSetup.WorkUID")) = False Then
                ' Assigned only when the stored WorkUID is present. The resolved object is looked
                ' up by its string form, for example "15" for WorkUID 15.
                TempObject.PageSetup = TempValues(TempPropertiesValues("PageSetup.WorkUID").ToString)
            End If

        End If

        Return TempObject

    End Function

    Public Function ProcessDataRequestGetPageSetup(ByVal TempWorkUID As Long) As Object

        Dim TempPropertiesValues As Object = Nothing
        Dim TempValues As Object = Nothing
        Dim TempObject As PageSetupClass = Nothing

        ' The page setup is returned as GetObject builds it, with no extra property lookup.
        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TempObject

    End Function

    Public Function ProcessDataRequestGetShippingGrid(ByVal TempWorkUID As Long) As Object

        Dim TempPropertiesValues As Object = Nothing
        Dim TempValues As Object = Nothing
        Dim TempObject As ShippingGridClass = Nothing

        ' The shipping grid is returned as GetObject builds it, with no extra property lookup.
        TempObject = GetObject("ObjectFromWorkUID", TempWorkUID)

        Return TempObject

    End Function

    ''' <summary>
    ''' Attaches file data to a property of the object identified by TempWorkUID. TempFileData is
    ''' only read here, even though it is passed ByRef. TempDescription defaults to an empty string,
    ''' so the message always has seven entries.
    ''' </summary>
    Public Sub AddFileToObject(ByVal TempWorkUID As Long, ByVal TempProperty As String, ByRef TempFileData As String, ByVal TempFileExtension As String, Optional ByVal TempDescription As String = "")

        'the message "[DBFiles]" "AddFileToObject" "WorkUID" "Property" "FileData" "FileExtension" "Description"

        Dim TempList As New List(Of String)
        TempList.Add("[DBFiles]")
        TempList.Add("AddFileToObject")
        ' Every list entry is a string, so the WorkUID is sent in text form.
        TempList.Add(TempWorkUID.ToString)
        TempList.Add(TempProperty)
        TempList.Add(TempFileData)
        TempList.Add(TempFileExtension)
        TempList.Add(TempDescription)

        ' The Sub returns no result to its caller, so nothing here shows whether the add
        ' succeeded.
        Prg.Client.SendList(TempList)

    End Sub

    ''' <summary>
    ''' Loads the weight price unit through Prg.DB.GetObject and returns it; the object is the only
    ''' value returned.
    ''' </summary>
    Public Function ProcessDataRequestGetWeightPriceUnit(ByVal TempWorkUID As Long) As Object

        Dim TempPropertiesValues As Object = Nothing
        Dim TempCollection As New Collection
        Dim TempObject As WeightPriceUnitClass = Nothing

        TempObject = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)

        TempCollection.Add("WeightPriceUnit", "Object Type")
        TempCollection.Add(TempObject, "WeightPriceUnit")

        Return TempObject

    End Function

    ''' <summary>
    ''' Unlike AddFileToObject, this identifies the file only by its own WorkUID and sends no owner
    ''' object or property.
    ''' </summary>
    Public Sub ModifyFile(ByVal TempWorkUID As Long, ByRef TempFileData As String)

        'the message "[DBFiles]" "ModifyFile" "WorkUID" "FileData"

        Dim TempList As New List(Of String)
        TempList.Add("[DBFiles]")
        TempList.Add("ModifyFile")
        TempList.Add(TempWorkUID.ToString)
        TempList.Add(TempFileData)

        Prg.Client.SendList(TempList)

    End Sub

    ''' <summary>
    ''' Removal needs the owning object's WorkUID, the file's WorkUID and the property name, sent in
    ''' that order as the comment below describes.
    ''' </summary>
    Public Sub RemoveFileFromObject(ByVal TempObjectWorkUID As Long, ByVal TempFileWorkUID As Long, ByVal TempProperty As String)

        'the message "[DBFiles]" "RemoveFileFromObject" "ObjectWorkUID" "FileWorkUID" "Property"

        Dim TempList As New List(Of String)
        TempList.Add("[DBFiles]")
        TempList.Add("RemoveFileFromObject")
        TempList.Add(TempObjectWorkUID.ToString)
        TempList.Add(TempFileWorkUID.ToString)
        TempList.Add(TempProperty)

        Prg.Client.SendList(TempList)

    End Sub

    ''' <summary>
    ''' Returns a Collection keyed by each requested file WorkUID as a string, holding an image or
    ''' Nothing.
    ''' </summary>
    Public Function GetThumbnail(ByVal TempFileWorkUID As List(Of Long)) As Collection

        Dim TempReply As New Collection
        Dim Temp As Object = Nothing
        Dim TempHasArgument As Boolean = False
        Dim Ctr As Integer

        Temp = Nothing
        TempHasArgument = False

        Dim TempList As New List(Of String)
        TempList.Add("GetThumbnail")
        TempList.Add(General.EncodeMessage(TempFileWorkUID))

        Temp = RequestClass.GetRequest("[Data]", General.EncodeMessage(TempList), TempHasArgument)

        ' Reply entries are matched to input WorkUIDs by index. For input {7, 9} and reply {data,
        ' ""}, key "7" gets the decoded image and key "9" gets Nothing. Keys are added with
        ' Collection.Add, which throws on a key that already exists, so a WorkUID repeated in the
        ' input raises an error.
        For Ctr = 0 To Temp.Count - 1
            Dim TempString As String = Temp(Ctr)
            If TempString.Length > 0 Then
                Dim TempImage As System.Drawing.Image = Nothing
                TempImage = General.GetImageFromString(Temp(Ctr))
                TempReply.Add(TempImage, TempFileWorkUID(Ctr).ToString)
            Else
                ' Files with no thumbnail still get an entry, so a caller can look up any
                ' requested WorkUID without a missing-key error.
                TempReply.Add(Nothing, TempFileWorkUID(Ctr).ToString)
            End If
        Next

        Return TempReply

    End Function

End Class
