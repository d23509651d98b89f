' Loads the point-of-sale database at startup and builds the shipping zone lists for a customer's
' location. OpenDatabase reads the database file, applies data-version updates and runs a few
' one-time migrations, each of which cleans the database and ends the program so it can be
' restarted. Only after those checks pass does it set Prg.DBReady and start a background thread
' that preloads invoices and then purchases. AdjustShipping rewrites the zone names on the shared
' shipping grid and on each shipping location. It relies on Prg.DB.Business.ShippingGrid, which
' OpenDatabase creates when it is missing.
Imports System.IO
Imports System.Threading
Imports DBClasses

Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the zone lists used to price shipping to the location held in TempLocationInfos,
    ''' which must contain a "Country" key and, for Canada, a "State" key. For Canada, each Canadian
    ''' shipping location gets the generic "CAD" zone plus one zone chosen by pairing that
    ''' location's province with the customer's province. Any other country gets a fixed three-zone
    ''' list. The method returns nothing and works only by changing the shared grid and location
    ''' objects.
    ''' </summary>
    Private Sub AdjustShipping(ByRef TempLocationInfos As Dictionary(Of String, Object))
        ' The grid is the shared Business object, so clearing its ZoneNames here means each call
        ' rebuilds the list from scratch instead of adding to the previous result.
        Dim MyGrid = Prg.DB.Business.ShippingGrid
        MyGrid.ZoneNames.Clear()
        Dim TempLocations = Prg.DB.Business.ShippingLocations
        Dim MyLocation As ShippingLocationClass
        Dim TempState As String
        ' Only the exact value "Canada" takes the per-province path; every other country,
        ' including a missing one, falls to the fixed list in the Else branch.
        If TempLocationInfos("Country") = "Canada" Then
            ' The customer's province is compared in English, while the shipping locations are
            ' named in French, so each Select Case below maps between the two spellings.
            TempState = CType(TempLocationInfos("State"), String)
            'Prepare the zones to calculate from this location.
            For Each MyLocation In TempLocations
                ' The US and international locations are not touched here, so their ZoneNamesToUse
                ' keep whatever they held before this call.
                If MyLocation.Name(0) <> "États-Unis" And MyLocation.Name(0) <> "International" Then
                    ' Each Canadian location is rebuilt as "CAD" followed by exactly one
                    ' provincial zone, or by "CAD, Other" when the customer's province has no
                    ' special pairing with it.
                    MyLocation.ZoneNamesToUse.Clear()
                    MyLocation.ZoneNamesToUse.Add("CAD")
                    ' Example: a customer in Saskatchewan gives "Canada, Saskatchewan" the zone
                    ' "CAD, SK", "Canada, Alberta" and "Canada, Manitoba" the zone "CAD, AB/MB",
                    ' and every other Canadian location the zone "CAD, Other".
                    Select Case MyLocation.Name(0)
                        Case "Canada, Alberta"
                            Select Case TempState
                                Case "Alberta"
                                    MyLocation.ZoneNamesToUse.Add("CAD, AB")
                                Case "British Columbia"
                                    MyLocation.ZoneNamesToUse.Add("CAD, AB/YT")
                                Case "Saskatchewan"
                                    MyLocation.ZoneNamesToUse.Add("CAD, AB/MB")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Colombie-Britannique"
                            Select Case TempState
                                Case "British Columbia"
                                    MyLocation.ZoneNamesToUse.Add("CAD, BC")
                                Case "Alberta"
                                    MyLocation.ZoneNamesToUse.Add("CAD, BC/SK")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Manitoba"
                            Select Case TempState
                                Case "Manitoba"
                                    MyLocation.ZoneNamesToUse.Add("CAD, MB")
                                Case "Ontario"
                                    MyLocation.ZoneNamesToUse.Add("CAD, MB/QC")
                                Case "Saskatchewan"
                                    MyLocation.ZoneNamesToUse.Add("CAD, AB/MB")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Nouveau-Brunswick"
                            Select Case TempState
                                Case "New Brunswick"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NB")
                                Case "Nova Scotia"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NB")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Terre-Neuve et Labrador"
                            Select Case TempState
                                Case "New foundland and Labrador"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NL")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Territoires du Nord-Ouest"
                            Select Case TempState
                                Case "Northwest Territories"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NT")
                                Case "Nunavut"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NT")
                                Case "Yukon"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NT")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Nouvelle-Écosse"
                            Select Case TempState
                                Case "Nova Scotia"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NS")
                                Case "New Brunswick"
                                    MyLocation.ZoneNamesToUse.Add("CAD, QC/NS")
                                Case "Prince Edward Island"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NS")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Nunavut"
                            Select Case TempState
                                Case "Nunavut"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NU")
                                Case "Northwest Territories"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NU/YT")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Ontario"
                            Select Case TempState
                                Case "Ontario"
                                    MyLocation.ZoneNamesToUse.Add("CAD, ON")
                                Case "Manitoba"
                                    MyLocation.ZoneNamesToUse.Add("CAD, ON/SK")
                                Case "Quebec"
                                    MyLocation.ZoneNamesToUse.Add("CAD, ON")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Île du Prince Édouard"
                            Select Case TempState
                                Case "Prince Edward Island"
                                    MyLocation.ZoneNamesToUse.Add("CAD, PE")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Québec"
                            Select Case TempState
                                Case "Quebec"
                                    MyLocation.ZoneNamesToUse.Add("CAD, QC")
                                Case "New Brunswick"
                                    MyLocation.ZoneNamesToUse.Add("CAD, QC/NS")
                                Case "New foundland and Labrador"
                                    MyLocation.ZoneNamesToUse.Add("CAD, QC")
                                Case "Ontario"
                                    MyLocation.ZoneNamesToUse.Add("CAD, MB/QC")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Saskatchewan"
                            Select Case TempState
                                Case "Saskatchewan"
                                    MyLocation.ZoneNamesToUse.Add("CAD, SK")
                                Case "Alberta"
                                    MyLocation.ZoneNamesToUse.Add("CAD, BC/SK")
                                Case "Manitoba"
                                    MyLocation.ZoneNamesToUse.Add("CAD, ON/SK")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case "Canada, Yukon"
                            Select Case TempState
                                Case "Yukon"
                                    MyLocation.ZoneNamesToUse.Add("CAD, YT")
                                Case "British Columbia"
                                    MyLocation.ZoneNamesToUse.Add("CAD, AB/YT")
                                Case "Northwest Territories"
                                    MyLocation.ZoneNamesToUse.Add("CAD, NU/YT")
                                Case Else
                                    MyLocation.ZoneNamesToUse.Add("CAD, Other")
                            End Select
                        Case Else
                            ' A location name missing from this list only triggers a message, so
                            ' that location is left with the single "CAD" zone and the loop goes
                            ' on.
                            MsgBox("fMain->AdjustShipping: Unknown location: " & MyLocation.Name(0))
                    End Select
                End If
            Next
            'Prepare the zones to use on the order.
            MyGrid.ZoneNames.Add("CAD")
            ' Every zone label that the loop above can give a location for this province must also
            ' be added here. For example, Alberta can produce "CAD, AB" and "CAD, BC/SK", and
            ' those are the two zones listed. Changing one block without the other leaves a
            ' location zone that is absent from the grid.
            Select Case TempLocationInfos("State")
                Case "Alberta"
                    MyGrid.ZoneNames.Add("CAD, AB")
                    MyGrid.ZoneNames.Add("CAD, BC/SK")
                Case "British Columbia"
                    MyGrid.ZoneNames.Add("CAD, BC")
                    MyGrid.ZoneNames.Add("CAD, AB/YT")
                Case "Manitoba"
                    MyGrid.ZoneNames.Add("CAD, MB")
                    MyGrid.ZoneNames.Add("CAD, ON/SK")
                Case "New Brunswick"
                    MyGrid.ZoneNames.Add("CAD, NB")
                    MyGrid.ZoneNames.Add("CAD, QC/NS")
                Case "New foundland and Labrador"
                    MyGrid.ZoneNames.Add("CAD, NL")
                    MyGrid.ZoneNames.Add("CAD, QC")
                Case "Northwest Territories"
                    MyGrid.ZoneNames.Add("CAD, NT")
                    MyGrid.ZoneNames.Add("CAD, NU/YT")
                Case "Nova Scotia"
                    MyGrid.ZoneNames.Add("CAD, NS")
                    MyGrid.ZoneNames.Add("CAD, NB")
                Case "Nunavut"
                    MyGrid.ZoneNames.Add("CAD, NU")
                    MyGrid.ZoneNames.Add("CAD, NT")
                Case "Ontario"
                    MyGrid.ZoneNames.Add("CAD, ON")
                    MyGrid.ZoneNames.Add("CAD, MB/QC")
                Case "Prince Edward Island"
                    MyGrid.ZoneNames.Add("CAD, PE")
                    MyGrid.ZoneNames.Add("CAD, NS")
                Case "Quebec"
                    MyGrid.ZoneNames.Add("CAD, QC")
                    MyGrid.ZoneNames.Add("CAD, ON")
                Case "Saskatchewan"
                    MyGrid.ZoneNames.Add("CAD, SK")
                    MyGrid.ZoneNames.Add("CAD, AB/MB")
                Case "Yukon"
                    MyGrid.ZoneNames.Add("CAD, YT")
                    MyGrid.ZoneNames.Add("CAD, NT")
            End Select
            ' A province that matches no case, such as an empty one, leaves the grid with just
            ' "CAD", "CAD, Other", "US" and "Inter". This agrees with the loop, where every
            ' location then falls into its "CAD, Other" case.
            MyGrid.ZoneNames.Add("CAD, Other")
            MyGrid.ZoneNames.Add("US")
            MyGrid.ZoneNames.Add("Inter")
        Else
            ' Outside Canada, the grid gets a fixed list and the shipping locations' zone lists
            ' are left unchanged.
            MyGrid.ZoneNames.Clear()
            MyGrid.ZoneNames.Add("USA")
            MyGrid.ZoneNames.Add("CAD")
            MyGrid.ZoneNames.Add("Inter")
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence: it loads the data file, applies any version update, and then runs one-time
    ''' migrations. Each migration cleans the database and stops the process with End, so a normal
    ''' start only reaches the end of this method once all migrations are already done. Prg.DBReady
    ''' is False for the whole load and becomes True just before the preload thread starts.
    ''' </summary>
    Private Sub OpenDatabase()
        Prg.SetCulture()
        Prg.DBReady = False
        ' The loading timer runs for the whole load and is switched off further down, once the
        ' database and website data are prepared.
        timerLoading.Enabled = True
        Prg.DB.DBFile = New DBFileClass
        Prg.DB.DBFile.FileName = Prg.Settings.DataPath & "POS Database.txt"
        ' When the file is missing, the error is only recorded and the method carries on with the
        ' checks below.
        If General.Exists(Prg.DB.DBFile.FileName) Then
            Prg.DB.Business = New BusinessClass
            DBFileEvent = Prg.DB.DBFile
            Dim MyTempData As Collection = Nothing
            ' UpdateData's result is handed to LoadDB. LoadDB's return value starts the UpdatedDB
            ' flag, and the version check below can also set it.
            MyTempData = UpdateData()
            Dim UpdatedDB As Boolean = False
            UpdatedDB = Prg.DB.LoadDB(MyTempData)
            ' A fresh BusinessClass carries the current data version. Any difference from the
            ' loaded data triggers UpdateDB and the prompt to clean the database.
            If Not Prg.DB.Business.DataVersion = New BusinessClass().DataVersion Then
                UpdatedDB = True
                Prg.DB.UpdateDB()
            End If
            If UpdatedDB Then MsgBox(Prg.Language.Translate("Database has been updated, please clean the database."))
            ' The invoice index is loaded only when the file was found, after the business data
            ' and any version update.
            Prg.DB.DBInvoices.LoadDBIndex()
        Else
            Prg.ErrorManager.AddError("fMain->OpenDatabase: " & Prg.Language.Translate("File not found: ") & Prg.DB.DBFile.FileName)
        End If
        Dim AddedID As Boolean = False
        ' Every FileClass object known to DBFileClass without an ID receives the next number from
        ' the shared counter. For example, with FileIDCount at 7, the next file gets "F8" and the
        ' counter stays at 8.
        For Each MyObject In DBFileClass.AllObjects
            If MyObject.GetType().ToString = "DBClasses.FileClass" Then
                Dim MyFile As FileClass = MyObject
                If MyFile.ID = "" Then
                    Prg.DB.Business.FileIDCount += 1
                    MyFile.ID = "F" & Prg.DB.Business.FileIDCount.ToString
                    AddedID = True
                End If
            End If
        Next
        ' End stops the whole application right after cleaning, so the added IDs take effect on
        ' the next launch and nothing below runs in this session.
        If AddedID Then
            MsgBox(Prg.Language.Translate("File IDs were added, the database will now be cleaned."))
            Prg.DB.CleanDB()
            MsgBox(Prg.Language.Translate("Done, please restart the Database."))
            End
        End If
        ' Data saved without a shipping grid gets an empty one. AdjustShipping can then use it on
        ' the next launch, after this clean-and-exit.
        If IsNothing(Prg.DB.Business.ShippingGrid) Then
            Prg.DB.Business.ShippingGrid = New ShippingGridClass
            MsgBox("ShippingGrid data was added, the database will now be cleaned.")
            Prg.DB.CleanDB()
            MsgBox("Done, please restart the Database")
            End
        End If
        'Update templates FileNames if they haven't been updated yet:
        If Prg.DB.Business.WebSite.Templates.Count > 0 Then
            ' Only the first template is checked for the "TT" prefix, which marks the renaming as
            ' already done. The whole list is renamed in one pass, and the program exits, whenever
            ' that first name lacks the prefix.
            If Not Prg.DB.Business.WebSite.Templates(0).FileName.StartsWith("TT") Then
                For Each MyTemplate In Prg.DB.Business.WebSite.Templates
                    ' Template names not listed below are kept unchanged. The clean-and-exit still
                    ' happens once the loop ends.
                    Select Case MyTemplate.FileName
                        Case "ProductPropertyValues.txt" : MyTemplate.FileName = "TTemplateProductPropertyValues.txt"
                        Case "ProductBundleLine.txt" : MyTemplate.FileName = "TTemplateProductBundleLine.txt"
                        Case "Cart.txt" : MyTemplate.FileName = "TTemplateCartPage.txt"
                        Case "CartInformationsEntry.txt" : MyTemplate.FileName = "TTemplateCartPageCustomerInfosEdit.txt"
                        Case "CartInformationsRevision.txt" : MyTemplate.FileName = "TTemplateCartPageReviewBeforeConfirm.txt"
                        Case "CartBundleLine.txt" : MyTemplate.FileName = "TTemplateCartBundleLineQuantityEdit.txt"
                        Case "CartBundleForm.txt" : MyTemplate.FileName = "TTemplateCartBundleFormModifyButton.txt"
                        Case "CartDelayNote.txt" : MyTemplate.FileName = "TTemplateCartNotesDelay.txt"
                        Case "CartReleaseDateNote.txt" : MyTemplate.FileName = "TTemplateCartNotesReleaseDate.txt"
                        Case "CartSingleItemSpecial.txt" : MyTemplate.FileName = "TTemplateCartProductDiscountedPrice.txt"
                        Case "CartSingleItem.txt" : MyTemplate.FileName = "TTemplateCartProductRegularPrice.txt"
                        Case "CartDelayWeeks.txt" : MyTemplate.FileName = "TTemplateCartProductInfosDelay.txt"
                        Case "CartReleaseDate.txt" : MyTemplate.FileName = "TTemplateCartProductInfosReleaseDate.txt"
                        Case "TaxLine.txt" : MyTemplate.FileName = "TTemplateCartTaxLine.txt"
                        Case "CartShippingFound.txt" : MyTemplate.FileName = "TTemplateCartConfirmationShippingFound.txt"
                        Case "CartNoShippingFound.txt" : MyTemplate.FileName = "TTemplateCartConfirmationShippingNotFound.txt"
                        Case "ConfirmedOrder.txt" : MyTemplate.FileName = "TTemplateConfirmedOrderEmail.txt"
                        Case "ConfirmedOrderBundleLine.txt" : MyTemplate.FileName = "TTemplateConfirmedOrderEmailBundleLine.txt"
                        Case "ConfirmedOrderSingleItem.txt" : MyTemplate.FileName = "TTemplateConfirmedOrderEmailProduct.txt"
                        Case "CartShippingRequest.txt" : MyTemplate.FileName = "TTemplateConfirmedOrderPageShippingNotFound.txt"
                        Case "Paid.txt" : MyTemplate.FileName = "TTemplateConfirmedOrderPagePaymentLink.txt"
                        Case "MemberLoggedIn.txt" : MyTemplate.FileName = "TTemplateMemberLoginLoggedIn.txt"
                        Case "MemberLogin.txt" : MyTemplate.FileName = "TTemplateMemberLoginLogin.txt"
                        Case "PropertySection.txt" : MyTemplate.FileName = "TTemplateMenuPropertyLink.txt"
                        Case "FullProductSpecial.txt" : MyTemplate.FileName = "TTemplateProductPageDiscountedPrice.txt"
                        Case "FullProduct.txt" : MyTemplate.FileName = "TTemplateProductPageRegularPrice.txt"
                        Case "SmallProductSpecial.txt" : MyTemplate.FileName = "TTemplateProductSmallDiscountedPrice.txt"
                        Case "SmallProduct.txt" : MyTemplate.FileName = "TTemplateProductSmallRegularPrice.txt"
                        Case "SingleThumbnail.txt" : MyTemplate.FileName = "TTemplateProductThumbnail.txt"
                        Case "ThumbnailSection.txt" : MyTemplate.FileName = "TTemplateProductThumbnailSection.txt"
                        Case "Discontinued.txt" : MyTemplate.FileName = "TTemplateProductStatusDiscontinued.txt"
                        Case "AddToCart.txt" : MyTemplate.FileName = "TTemplateProductStatusInStock.txt"
                        Case "OutOfStock.txt" : MyTemplate.FileName = "TTemplateProductStatusOutOfStock.txt"
                        Case "ReleaseDate.txt" : MyTemplate.FileName = "TTemplateProductStatusReleaseDate.txt"
                        Case "SoldOnlyInStore.txt" : MyTemplate.FileName = "TTemplateProductStatusSoldOnlyInStore.txt"
                        Case "SpecialOrder.txt" : MyTemplate.FileName = "TTemplateProductStatusSpecialOrder.txt"
                        Case "ProductResults.txt" : MyTemplate.FileName = "TTemplateSearchResultsPagePropertyLinkResults.txt"
                        Case "GeneralProductsSection.txt" : MyTemplate.FileName = "TTemplateSearchResultsGeneral.txt"
                        Case "LatestProductsSection.txt" : MyTemplate.FileName = "TTemplateSearchResultsLatestProducts.txt"
                    End Select
                Next
                MsgBox("Web templates were renamed, the database will now be cleaned.")
                Prg.DB.CleanDB()
                MsgBox("Done, please restart the Database")
                End
            End If
        End If
        Prg.DB.WebStats.WebStatsPath = Prg.Settings.DataPath & "WebStats\"
        'If this is the first time the website is loaded, prepare it:
        If Not Directory.Exists(Prg.Settings.WebFilesPath & "Data") Then Prg.DB.UpdateWebSite(False)
        timerLoading.Enabled = False
        NotifyIcon1.Icon = MyIcon
        NotifyIcon1.BalloonTipTitle = Prg.Language.Translate("Peltavo Database")
        NotifyIcon1.BalloonTipText = Prg.Language.Translate("Database ready.")
        ' The balloon tip is requested for 5000 milliseconds to tell the user loading has
        ' finished.
        NotifyIcon1.ShowBalloonTip(5000)
        Dim ErrorSent As Boolean = False
        ' A person or product with an empty ID only produces a warning; loading is not stopped,
        ' and each message appears at most once, however many records lack an ID.
        For Each MyPerson In Prg.DB.Business.Persons
            If MyPerson.ID = "" Then ErrorSent = True
        Next
        If ErrorSent Then
            MsgBox(Prg.Language.Translate("Error: A person is missing an ID, please let us know as soon as possible and avoid using this program until this is resolved."))
        End If
        ErrorSent = False
        For Each MyProduct In Prg.DB.Business.Products
            If MyProduct.ID = "" Then ErrorSent = True
        Next
        If ErrorSent Then
            MsgBox(Prg.Language.Translate("Error: A product is missing an ID, please let us know as soon as possible and avoid using this program until this is resolved."))
        End If
        ' DBReady becomes True before the preloads run, so the rest of the program may use the
        ' database while invoices and purchases are still loading on the other thread.
        Prg.DBReady = True

        ' A new Thread is a foreground thread by default, so the process stays alive until the
        ' preloads finish, even if the form closes first.
        Dim ThreadPreload As New Thread(AddressOf PerformPreloadsThread)
        ThreadPreload.Start()
    End Sub

    ''' <summary>
    ''' Runs on the thread started by OpenDatabase. Invoices are fully preloaded before purchases
    ''' start.
    ''' </summary>
    Private Sub PerformPreloadsThread()
        'Preload all the invoices from the database.
        PreloadInvoices()
        'Preload all the purchases from the database
        PreloadPurchases()
    End Sub

End Class
