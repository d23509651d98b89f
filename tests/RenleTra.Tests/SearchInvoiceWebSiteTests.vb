Imports System.IO
Imports DBClasses
Imports Xunit

''' <summary>
''' A point of sale's searches, confirmed invoices and web site update through VelsaTor.
''' </summary>
<Collection("Sessions")>
Public Class SearchInvoiceWebSiteTests
    Implements IClassFixture(Of SessionFixture)

    Private ReadOnly Fixture As SessionFixture
    ''' <summary>
    ''' It is PosClient's instance, so searches here serialize and deserialize the same way as
    ''' PosClient's requests.
    ''' </summary>
    Private Shared ReadOnly General As ClientServerGeneralClass = PosClient.General

    Public Sub New(ByVal TempFixture As SessionFixture)
        Fixture = TempFixture
    End Sub

    ''' <summary>
    ''' [DBSearch] as CalleRex's DBClass.Search sends it, and the data of its [DBSearchResult].
    ''' </summary>
    Private Shared Function Search(ByVal TempPos As PosClient, ByVal TempMember As String, ByVal TempSearch As SearchClass) As Object
        ' The business's WorkUID goes into the request's first item.
        Dim TempBusiness As BusinessClass = TempPos.RequestData("Business")
        ' A fresh work UID is asked for and set on the search, so that WaitFor below can match
        ' this search's [DBSearchResult] by it and skip any other result.
        TempSearch.WorkUID = CLng(General.DecodeMessage(TempPos.Request("[NewWorkUIDs]", "1", "NewWorkUIDs"))(0))
        TempPos.Client.SendList(New List(Of String)({"[DBRequest]", "[DBSearch]", General.EncodeMessage(New List(Of String)({TempBusiness.WorkUID.ToString, TempMember, General.Serialize(TempSearch, True)}))}))
        Dim TempResult As List(Of String) = PosClient.WaitFor("[DBSearchResult]", TempSearch.WorkUID.ToString)
        ' A result with only two items carries no data and gives Nothing; otherwise item 2 is
        ' deserialized.
        Return If(TempResult.Count > 2, General.DeSerialize(TempResult(2), True), Nothing)
    End Function

    Private Shared Function CustomSearch(ByVal TempPos As PosClient, ByVal TempName As String, ParamArray TempParameters() As String) As Object
        ' A custom search has an empty member name; its parameters travel as one encoded list.
        Return Search(TempPos, "", New SearchClass With {.CustomSearch = TempName, .CustomSearchParameter = General.EncodeMessage(New List(Of String)(TempParameters))})
    End Function

    ''' <summary>
    ''' A new product with 5 in stock, as conProducts adds it and tabPageProduct locks it and sets its stock.
    ''' </summary>
    Public Shared Function AddProduct(ByVal TempPos As PosClient) As ProductClass
        ' The steps must keep this order: add the object under the new work UID, lock it, and only
        ' then modify it.
        Dim TempBusiness As BusinessClass = TempPos.RequestData("Business")
        Dim TempWorkUID As String = General.DecodeMessage(TempPos.Request("[NewWorkUIDs]", "1", "NewWorkUIDs"))(0)
        Assert.Equal("[DBEditOK]", TempPos.Request("[DBAddObject]", General.EncodeMessage(New List(Of String)({TempBusiness.WorkUID.ToString, "Product", "Products", TempWorkUID, "0"})), "ModifyResult"))
        ' The modification names InStock by its short key from GetShortProperties, prefixed with
        ' "=".
        Dim TempInStock As String = "=" & DBClasses.DBClasses.GetShortProperties(New ProductClass)("InStock").ToString
        Assert.Equal("[DBLockOK]", TempPos.Request("[Lock]", TempWorkUID, "LockResult"))
        ' The list ends with "[-]"; the WorkUID is given twice, as the object and as its owner of
        ' the property.
        TempPos.Client.SendValue("[DBModify]", General.EncodeMessage(New List(Of String)({"List", TempWorkUID, TempWorkUID, TempInStock, "5", "[-]"})))
        ' The [DBObjectModified] event only reaches the shared queue if some client monitors it,
        ' so callers log in with TempMonitor True; otherwise this wait fails after 60 s.
        PosClient.WaitFor("[DBObjectModified]", "DBClasses.ProductClass:" & TempWorkUID)
        Return TempPos.RequestData("ObjectFromWorkUID", TempWorkUID)
    End Function

    ''' <summary>
    ''' tabPageProduct's picture import: a jpg, which gets its thumbnail in Files. Returns the picture's WorkUID.
    ''' </summary>
    Public Shared Function AddPicture(ByVal TempPos As PosClient, ByVal TempProduct As ProductClass) As String
        ' A 40 × 30 bitmap is saved as JPEG into memory, so no file is needed.
        Dim TempJpg As New MemoryStream
        Using TempBitmap As New Drawing.Bitmap(40, 30)
            TempBitmap.Save(TempJpg, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ' As CalleRex monitors it, the [DBObjectAdded] event tells the picture's WorkUID.
        TempPos.Client.SendValue("[Monitor]", "[DBObjectAdded]")
        ' Code page 1252 is single-byte, so the JPEG's bytes become a string of one character per
        ' byte that can travel as a message item.
        TempPos.Client.SendList(New List(Of String)({"[DBFiles]", "AddFileToObject", TempProduct.WorkUID.ToString, "Pictures", Text.Encoding.GetEncoding(1252).GetString(TempJpg.ToArray), "jpg", ""}))
        ' Item 3 of the [DBObjectAdded] message for a FileClass in Pictures is the new file's
        ' WorkUID.
        Return PosClient.WaitFor("[DBObjectAdded]", "DBClasses.FileClass", "Pictures")(3)
    End Function

    <Fact>
    Public Sub ConfirmInvoice_GetsTheDaysNumberTakesTheStock_AndTheSearchesFindIt()
        Using TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1", True)
            Dim TempProduct As ProductClass = AddProduct(TempPos)
            Dim TempTax As String = "GST"
            Dim TempInvoice As New InvoiceClass With {.InvoiceDate = Today}
            TempInvoice.InvoiceItems.Add(New InvoiceProductItemClass With {.ProductID = TempProduct.ID, .Quantity = 2, .BundleQty = 1, .Price = 10D})
            TempInvoice.Taxes.Add(New InvoiceTaxItemClass With {.Description = TempTax, .Amount = 1D})

            ' The answer is a dictionary; a failed confirmation is shown by an "Error" key rather
            ' than by a missing number.
            Dim TempAnswer As Dictionary(Of String, Object) = General.DeSerialize(TempPos.Request("[ConfirmInvoice]", General.Serialize(TempInvoice, True), "ConfirmedInvoice"), True)
            ' The number is the day as yyyyMMdd followed by a counter; only this test in the class
            ' confirms an invoice, so it is "-001".
            Dim TempNumber As String = Today.ToString("yyyyMMdd") & "-001"
            Assert.Equal(TempNumber, TempAnswer("InvoiceNumber"))
            Assert.False(TempAnswer.ContainsKey("Error"))
            ' AddProduct left 5 in stock; selling Quantity 2 with BundleQty 1 must leave 3.
            Assert.Equal(3, CType(TempPos.RequestData("ObjectFromWorkUID", TempProduct.WorkUID.ToString), ProductClass).InStock)

            ' conInvoicesSearch: the year's months, then the month's invoices.
            Assert.Equal({Today.ToString("MM")}, General.DeSerialize(TempPos.Request("[Invoices]", General.EncodeMessage(New List(Of String)({"[GetMonths]", Today.Year.ToString})), "Invoices"), True))
            ' The search is given as its name followed by year and month.
            Dim TempSearch As New SearchClass With {.CustomSearch = "Invoices", .CustomSearchParameter = General.EncodeMessage(New List(Of String)({"Search invoices by date", Today.Year.ToString, Today.ToString("MM"), "00"}))}
            TempSearch.PropertiesToGet.AddRange({"InvoiceNumber", "Total"})
            Dim TempRows As List(Of Collection) = Search(TempPos, "", TempSearch)
            Assert.Equal(TempNumber, TempRows.Single()("InvoiceNumber"))
            ' Each tax of the invoice comes back in the row under ">TaxAmount:" followed by its
            ' description, here ">TaxAmount:GST".
            Assert.Equal(1D, TempRows.Single()(">TaxAmount:" & TempTax))

            ' tabReportsTaxesYear and tabReportsInventoryYear.
            Dim TempTaxes As Dictionary(Of String, Object) = CustomSearch(TempPos, "Reports", "[ReportTaxesYear]", Today.Year.ToString)
            ' SalesReport is indexed by the month number, and each tax is keyed "Tax:" plus its
            ' description.
            Assert.Equal(1D, TempTaxes("SalesReport")(Today.Month)("Tax:" & TempTax))
            Dim TempInventory As Dictionary(Of String, Object) = CustomSearch(TempPos, "Reports", "[ReportInventoryYear]", Today.Year.ToString)
            ' InStockProducts is keyed by product ID.
            Assert.True(CType(TempInventory("InStockProducts"), IDictionary).Contains(TempProduct.ID))
        End Using
    End Sub

    <Fact>
    Public Sub Searches_StatementAndWebOrders_FindTheProduct()
        Using TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1", True)
            Dim TempProduct As ProductClass = AddProduct(TempPos)

            ' The products search bar's statement.
            Dim TempSearch As New SearchClass
            ' The statement filter keeps only the product with this ID, so exactly one row comes
            ' back.
            TempSearch.SearchFilters.Add(New SearchFilterWithStatementClass With {.Statement = "ID == " & TempProduct.ID})
            TempSearch.PropertiesToGet.AddRange({"ID", "InStock"})
            Dim TempRows As List(Of Collection) = Search(TempPos, "Products", TempSearch)
            Assert.Equal(5, TempRows.Single()("InStock"))

            ' conPOSWebOrders: the web site's orders file, through PHPFileAccessClass.
            Directory.CreateDirectory(Fixture.Folder & "site/TempFiles")
            ' The orders file is read from the folder that the web site process serves; the lines
            ' are joined by LF, and the empty last item makes the file end with a line break.
            File.WriteAllText(Fixture.Folder & "site/TempFiles/SoldItems.txt", String.Join(vbLf, {"[OrderNo]", "W1", "[Name]", "Eve", "[ID]", TempProduct.ID,
                "[Quantities]", "1", "[BundleQuantities]", "1", "[Prices]", "9.5", "[EndProduct]", "[EndOrder]", ""}))
            Dim TempOrders As Dictionary(Of String, WebOrderClass) = General.DeSerialize(CustomSearch(TempPos, "WebOrders", "[GetWebOrders]"), True)
            Assert.Equal(TempProduct.ID, TempOrders("W1").Products.Single().ID)
            Assert.Equal("OK", General.DeSerialize(CustomSearch(TempPos, "WebOrders", "[MarkWebOrderAsProcessed]", "W1"), True))
            ' Marking the order as processed must write "[Processed]" into the site's own file.
            Assert.Contains("[Processed]", File.ReadAllText(Fixture.Folder & "site/TempFiles/SoldItems.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateWebSite_WritesTheWebFiles_ThatSynchronizeSends()
        Using TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1", True)
            AddPicture(TempPos, AddProduct(TempPos))
            Dim TempWeb As String = Fixture.Folder & "db/web/"
            ' The web folder is deleted first, so every check below sees only what the update
            ' writes.
            Directory.Delete(TempWeb, True)
            ' conManagementWebSiteUpdater: the update, then its status until it is finished.
            TempPos.Client.SendMessage("[DBUpdateWebSite]")
            Dim TempStatus As Collection
            ' The status is polled every half second until its Collection holds a "Finished" key.
            Do
                Threading.Thread.Sleep(500)
                TempStatus = General.DeSerialize(TempPos.Request("[GetStatus]", "WebSiteUpdate", "WebSiteUpdate"), True)
            Loop Until TempStatus.Contains("Finished")
            Assert.Empty(CType(TempStatus("Errors"), List(Of String)))
            For Each TempFolder As String In {"Data", "Pictures", "Templates", "PHPLibraries"}
                Assert.True(Directory.Exists(TempWeb & TempFolder), TempFolder)
            Next
            Assert.NotEmpty(Directory.GetFiles(TempWeb & "Data", "*.php"))
            ' AddPicture is the only call in this class that adds a picture, so exactly one
            ' thumbnail is expected, both in the data files and in the web pictures.
            Assert.Single(Directory.GetFiles(Fixture.Folder & "db/data/Files", "*-thumb.jpg", SearchOption.AllDirectories))
            Assert.Single(Directory.GetFiles(TempWeb & "Pictures", "*-thumb.jpg", SearchOption.AllDirectories))
            Assert.True(File.Exists(TempWeb & "PHPFileAccess.php"))

            ' Synchronize preview, then synchronize: the web files go to the site, its stats come back.
            Directory.CreateDirectory(Fixture.Folder & "site/WebStats/2024/05")
            File.WriteAllText(Fixture.Folder & "site/WebStats/2024/05/Agents.txt", "Robot" & vbCrLf)
            Dim TempPreview As Dictionary(Of String, List(Of String)) = General.DeSerialize(CustomSearch(TempPos, "Synchronize Preview"), True)
            Assert.Contains("PHPFileAccess.php", TempPreview("Files to add"))
            Assert.Contains("2024/05/Agents.txt", TempPreview("Local WebStats files to add"))
            Dim TempDone As Dictionary(Of String, List(Of String)) = General.DeSerialize(CustomSearch(TempPos, "Synchronize"), True)
            ' The files synchronized must be the same list that the preview announced.
            Assert.Equal(TempPreview("Files to add"), TempDone("Files to add"))
            Assert.True(File.Exists(Fixture.Folder & "site/PHPFileAccess.php"))

            ' tabPageWebStatsAgentActivity: the agents of the synchronized month.
            Assert.Equal({"Robot"}, General.DeSerialize(CustomSearch(TempPos, "WebStats", "GetAgents", General.EncodeMessage(New List(Of String)({"2024", "05"}))), True))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateWebSite_AskedAgainWhileItRuns_FinishesTheWebFiles_AndGoesOnServing()
        Using TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1", True)
            Dim TempWeb As String = Fixture.Folder & "db/web/"
            ' The folder may already have been deleted by the other update test of this class, so
            ' it is only removed when it exists.
            If Directory.Exists(TempWeb) Then Directory.Delete(TempWeb, True)
            ' Two clicks of conManagementWebSiteUpdater's update, the second before the first is done.
            TempPos.Client.SendMessage("[DBUpdateWebSite]")
            ' The second request is sent before any status is asked for, so it arrives while the
            ' first update is still running.
            TempPos.Client.SendMessage("[DBUpdateWebSite]")
            Dim TempStatus As Collection
            Do
                Threading.Thread.Sleep(500)
                TempStatus = General.DeSerialize(TempPos.Request("[GetStatus]", "WebSiteUpdate", "WebSiteUpdate"), True)
            Loop Until TempStatus.Contains("Finished")
            Assert.True(File.Exists(TempWeb & "PHPFileAccess.php"))
            ' After a pause, the business request must still be answered, which shows the host
            ' goes on serving after the second update.
            Threading.Thread.Sleep(2000)
            Assert.Equal("Test Shop", CType(TempPos.RequestData("Business"), BusinessClass).Name)
        End Using
    End Sub

End Class
