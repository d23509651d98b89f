' Shows database records in a list control and, on first run, builds a new business database from
' setup dictionaries. ShowRecord and GetRecord read one record by number from Prg.DB.DBFile, get
' its type marker through a ByRef argument, and then either decode the raw text or ask for the
' expanded details before labelling the first entries. InitialiseDatabase takes a collection that
' must hold the BasicInfos, Location and WebInfos dictionaries. It builds the business, store,
' sales rep, person and website, fills shipping, taxes and invoice templates from preset files
' according to country and languages, then empties the database file and restarts. The process
' ends inside this method whether setup succeeds or is cancelled.
Imports DBClasses
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region "Record Related"
    ''' <summary>
    ''' Binds the formatted entries of record TempRecordNo to listRecordData and shows the
    ''' deleted-record label when the marker is "-".
    ''' </summary>
    Private Sub ShowRecord(ByVal TempRecordNo As Integer)
        Dim Current As String = ""
        Dim TempList As New List(Of String)
        Dim RText As String
        ' This first read is only needed for the type marker, which GetRecord writes into Current
        ' and which decides the branches below.
        RText = Prg.DB.DBFile.GetRecord(TempRecordNo, Current, False)

        ' Class definition ("*") and class properties ("#") records, or any record while the raw
        ' data box is checked, are decoded from their stored text; other records are expanded by
        ' GetRecordWithDetails.
        If Current = "*" Or Current = "#" Or chRawData.Checked Then
            TempList = General.DecodeMessage(Prg.DB.DBFile.GetRecord(TempRecordNo, Current, False))
        Else
            TempList = Prg.DB.DBFile.GetRecordWithDetails(TempRecordNo, Current)
        End If

        Select Case Current
            Case "!", "+", "-"
                ' For "!", "+" and "-" records the first entry holds a category number; Val then
                ' CInt turn it into an index, so "3" becomes "{" plus the name of Categories(3)
                ' plus "}". Text that Val cannot read gives 0, which selects Categories(0).
                TempList(0) = "{" & Prg.DB.DBFile.Categories(CInt(Val(TempList(0)))).Name & "}"
                TempList(1) = "UID: " & TempList(1)

            Case "*"
                TempList(0) = "{" & TempList(0) & "}"
                ' Inserting at 0 moves the braced name to index 1, so the label appears above it.
                TempList.Insert(0, "(Class Definition)")

            Case "#"
                TempList(0) = "{" & TempList(0) & "}"
                TempList.Insert(0, "(Class Properties Definition)")
                ' The loop starts at 1 so the inserted label stays unbracketed, but the braced
                ' name at index 1 is wrapped as well, giving "[{Name}]" followed by "[property]"
                ' entries.
                For I = 1 To TempList.Count - 1
                    TempList(I) = "[" & TempList(I) & "]"
                Next

        End Select

        ' Set on every call, so the label is hidden again when a record that is not deleted is
        ' shown.
        lDeletedRecord.Visible = Current = "-"
        listRecordData.DataSource = TempList
    End Sub

    ''' <summary>
    ''' Same reading and formatting as ShowRecord, but the list is returned instead of bound, and
    ''' the deleted label is left untouched. With no As clause the result is typed Object.
    ''' </summary>
    Private Function GetRecord(ByVal TempRecordNo As Integer)
        Dim Current As String = ""
        Dim TempList As New List(Of String)
        Dim RText As String
        RText = Prg.DB.DBFile.GetRecord(TempRecordNo, Current, False)

        If Current = "*" Or Current = "#" Or chRawData.Checked Then
            TempList = General.DecodeMessage(Prg.DB.DBFile.GetRecord(TempRecordNo, Current, False))
        Else
            TempList = Prg.DB.DBFile.GetRecordWithDetails(TempRecordNo, Current)
        End If

        Select Case Current
            Case "!", "+", "-"
                TempList(0) = "{" & Prg.DB.DBFile.Categories(CInt(Val(TempList(0)))).Name & "}"
                TempList(1) = "UID: " & TempList(1)

            Case "*"
                TempList(0) = "{" & TempList(0) & "}"
                TempList.Insert(0, "(Class Definition)")

            Case "#"
                TempList(0) = "{" & TempList(0) & "}"
                TempList.Insert(0, "(Class Properties Definition)")
                For I = 1 To TempList.Count - 1
                    TempList(I) = "[" & TempList(I) & "]"
                Next

        End Select

        Return TempList
    End Function
#End Region

#Region "Data Initialisation"
    Private Function UpdateData() As Collection

        Return Nothing
    End Function
    ''' <summary>
    ''' Expects TempData to hold three dictionaries under the keys "BasicInfos", "Location" and
    ''' "WebInfos"; if any key is absent, setup is cancelled and the program ends.
    ''' </summary>
    Private Function InitialiseDatabase(ByRef TempData As Collection) As Boolean
        Dim Initialised As Boolean = True
        Dim BasicInfos As Dictionary(Of String, Object) = Nothing
        Dim Location As Dictionary(Of String, Object) = Nothing
        Dim WebInfos As Dictionary(Of String, Object) = Nothing

        ' Each key is checked on its own, so one missing entry is enough to clear Initialised
        ' while the others are still read.
        If TempData.Contains("BasicInfos") Then
            BasicInfos = TempData("BasicInfos")
        Else
            Initialised = False
        End If

        If TempData.Contains("Location") Then
            Location = TempData("Location")
        Else
            Initialised = False
        End If

        If TempData.Contains("WebInfos") Then
            WebInfos = TempData("WebInfos")
        Else
            Initialised = False
        End If

        If Initialised Then
            Dim TempBusiness As BusinessClass                                           'Create a new Business
            Dim I, J As Integer
            Dim CurrLanguage, Tempstr As String
            Dim MainLanguage As String
            Dim TxtFiles As List(Of String)
            Dim TempStore As StoreClass
            Dim TempSalesRep As SalesRepClass
            Dim TempPerson As PersonClass
            Dim TempShippingGrid, TempShippingGrid2 As ShippingGridClass
            Dim BusinessPref As BusinessPreferencesClass

            ' The web files path is saved to settings right away, before any of the database
            ' objects are built.
            Prg.Settings.WebFilesPath = WebInfos("WebFilesLocalPath")               'Set WebFilesPath
            Prg.Settings.Save(Prg.SettingObjects, "")

            ' The first selected language counts as the main one; it later decides whether the
            ' invoice template lists are reversed.
            MainLanguage = BasicInfos("Languages")(0)               'Store the main language in a variable for later

            TempBusiness = New BusinessClass
            TempBusiness.PersonIDCount = 1
            ' Prg.DB.Business and TempBusiness refer to the same object from here on, so later
            ' changes through either name affect the same business.
            Prg.DB.Business = TempBusiness                          'Assign the newly created Business to the database Business
            TempStore = New StoreClass
            TempSalesRep = New SalesRepClass
            TempPerson = New PersonClass
            TempPerson.ID = "E1"

            Dim TempWebSite As New WebSiteClass
            With TempWebSite
                .MaxProductsPerPage = 50
                .ThumbnailMaxWidth = 150
                .ThumbnailMaxHeight = 150
            End With


            BusinessPref = New BusinessPreferencesClass
            TempShippingGrid = New ShippingGridClass

            'Assigning the defaults
            TempBusiness.ShippingGrid = TempShippingGrid            'Temporary shipping grid until business has a location
            TempBusiness.Stores.Add(TempStore)                      'Add the store to the business
            TempBusiness.WebSite = TempWebSite

            ' One TongueClass is added per selected language, in the order the languages were
            ' chosen.
            For Each Language As String In BasicInfos("Languages")             'Add all the languages to use in Business
                Dim TempTongue As New TongueClass
                TempTongue.Name = Language
                TempBusiness.Tongues.Add(TempTongue)
            Next

            Tempstr = ""
            ' The preset file deserialises into a dictionary keyed by property paths such as
            ' "Business.ShippingGrid"; this grid replaces the temporary one set above.
            Tempstr = General.LoadBinaryFile(Prg.ResourcePath & "Initial Data\Initial Data.txt")                'Read the initial setup from the preset file
            Dim TempDictionary As Dictionary(Of String, Object) = DirectCast(General.DeSerialize(Tempstr, True), Dictionary(Of String, Object))                    'DeSerialize the file
            Prg.DB.Business.ShippingGrid = TempDictionary("Business.ShippingGrid")                              'Set the ShippingGrid us the Max that can ship everywhere

            Tempstr = ""
            Tempstr = General.LoadBinaryFile(Prg.ResourcePath & "Initial Data\Shipping USA.txt")
            ' Unlike the initial data file, the USA grid file is stored hex encoded and must be
            ' turned back into text before it can be deserialised.
            Tempstr = General.HexToString(Tempstr)
            TempShippingGrid2 = DirectCast(General.DeSerialize(Tempstr, True), ShippingGridClass)

            ' Only the exact text "Canada" takes the Canadian branch; every other country gets the
            ' USA setup.
            If Location("Country") = "Canada" Then
                Prg.DB.Business.ShippingLocations = TempDictionary("Business.ShippingLocations")
                Prg.DB.Business.Taxes = TempDictionary("Business.Taxes")

                ' Outside Quebec, the second tax (index 1) of the "Canada, Quebec" shipping
                ' location is removed. If that location is not found, only a message is shown and
                ' setup continues.
                If Location("State") <> "Quebec" Then               'if the province is not Quebec
                    Dim TempShippingLocation As ShippingLocationClass = Nothing
                    TempShippingLocation = General.FindObjectInObjectList(Prg.DB.Business.ShippingLocations, "Name", "Canada, Quebec", True)
                    If Not IsNothing(TempShippingLocation) Then
                        TempShippingLocation.Taxes.RemoveAt(1)
                    Else
                        MsgBox("fMain->InitialiseDatabase: Could not find Québec in Shipping locations.")
                    End If
                End If

            Else                              'Not Canada

                ' The business's own state is added first, so it becomes ShippingLocations(0) and
                ' later the store's default shipping location.
                Dim TempShippingLocation As ShippingLocationClass = Nothing
                'Shipping location of the state of the business
                TempShippingLocation = New ShippingLocationClass
                TempShippingLocation.Name.Add(Location("State") + ", USA")
                TempShippingLocation.ZoneNamesToUse.Add("USA")
                Prg.DB.Business.ShippingLocations.Add(TempShippingLocation)

                ' The USA grid replaces the one from the preset file, and taxes start from an
                ' empty list, so no preset taxes are kept.
                Prg.DB.Business.ShippingGrid = TempShippingGrid2
                Prg.DB.Business.Taxes = New List(Of TaxClass)

                'Tax corresponding to the state of the business USA
                If Location("TaxRate") > 0 Then
                    ' A tax is created only for a rate above 0, and it is attached to the home
                    ' state alone; the other US states, Canada and International get no tax.
                    Dim TempTax As New TaxClass
                    TempTax.Name.Add(Location("TaxName"))
                    TempTax.Percentage = Location("TaxRate")
                    TempTax.RoundUpFrom = 0.005D
                    Prg.DB.Business.Taxes.Add(TempTax)
                    TempShippingLocation.Taxes.Add(TempTax)
                End If

                'Other USA states
                TempShippingLocation = New ShippingLocationClass
                ' Each remaining location names the zone it uses through ZoneNamesToUse.
                TempShippingLocation.Name.Add("Other state, USA")
                TempShippingLocation.ZoneNamesToUse.Add("USA")
                Prg.DB.Business.ShippingLocations.Add(TempShippingLocation)

                'Canada
                TempShippingLocation = New ShippingLocationClass
                TempShippingLocation.Name.Add("Canada")
                TempShippingLocation.ZoneNamesToUse.Add("CAD")
                Prg.DB.Business.ShippingLocations.Add(TempShippingLocation)

                'International
                TempShippingLocation = New ShippingLocationClass
                TempShippingLocation.Name.Add("International")
                TempShippingLocation.ZoneNamesToUse.Add("Inter")
                Prg.DB.Business.ShippingLocations.Add(TempShippingLocation)
            End If

            'Copy the invoice templates that correspond to the proper language of the business. If multiple languages are used by the program
            Prg.DB.Business.Stores(0).InvoiceTemplates = TempDictionary("Prg.DB.Business.Stores(0).InvoiceTemplates")
            ' Stores(0) is TempStore, added at the start, so these preset templates belong to the
            ' business's only store.
            For Each Temp As InvoiceTemplateClass In Prg.DB.Business.Stores(0).InvoiceTemplates
                'Set the Default printer
                Try
                    ' If no default printer is found, a message is shown for this template and the
                    ' loop goes on.
                    Temp.DefaultPrinter = General.GetDefaultPrinter
                Catch ex As Exception
                    MsgBox(Prg.Language.Translate("Could not find default printer, select a printer for each invoice template."))
                End Try

                ' The count comes from MainTemplate, so every other template list needs at least
                ' as many entries. An empty entry takes a copy of entry 0; for example, an empty
                ' entry 1 becomes a copy of entry 0.
                For I = 0 To Temp.MainTemplate.Count - 1
                    Temp.MainTemplate(I) = Temp.MainTemplate(I).Replace("[Store.WebSite]", "[Business.WebSite]")        'Here to make it compatible with BaseTemplate.txt

                    'If an invoice template in a language is not created, set it to be exactly like the first template, copy from Initialisation
                    If Temp.MainTemplate(I) = "" Then Temp.MainTemplate(I) = Temp.MainTemplate(0)
                    If Temp.ProductTemplate(I) = "" Then Temp.ProductTemplate(I) = Temp.ProductTemplate(0)
                    If Temp.TaxTemplate(I) = "" Then Temp.TaxTemplate(I) = Temp.TaxTemplate(0)
                    If Temp.ShippingTemplate(I) = "" Then Temp.ShippingTemplate(I) = Temp.ShippingTemplate(0)
                    If Temp.CouponTemplate(I) = "" Then Temp.CouponTemplate(I) = Temp.CouponTemplate(0)
                    If Temp.PaymentTemplate(I) = "" Then Temp.PaymentTemplate(I) = Temp.PaymentTemplate(0)
                    If Temp.ProductNotesTemplate(I) = "" Then Temp.ProductNotesTemplate(I) = Temp.ProductNotesTemplate(0)
                Next

                ' With English as the main language every list is reversed, so with two entries 0
                ' and 1 trade places. Français, and any other language, keeps the file's order.
                Select Case MainLanguage
                    Case "English"
                        Temp.MainTemplate = General.InverseList(Temp.MainTemplate)
                        Temp.ProductTemplate = General.InverseList(Temp.ProductTemplate)
                        Temp.TaxTemplate = General.InverseList(Temp.TaxTemplate)
                        Temp.ShippingTemplate = General.InverseList(Temp.ShippingTemplate)
                        Temp.CouponTemplate = General.InverseList(Temp.CouponTemplate)
                        Temp.PaymentTemplate = General.InverseList(Temp.PaymentTemplate)
                        Temp.ProductNotesTemplate = General.InverseList(Temp.ProductNotesTemplate)

                    Case "Français"
                        'do nothing

                End Select
            Next

            TempBusiness.Name = BasicInfos("BusinessName")                              'Fill Business with Basic Info Data
            TempBusiness.Preferences = BusinessPref
            TempBusiness.Preferences.UseMetric = BasicInfos("UseMetric")
            TempBusiness.Persons.Add(TempPerson)
            TempBusiness.SalesReps.Add(TempSalesRep)

            ' The default payment method is the literal "Cash", while the method list added below
            ' holds translated names.
            TempStore.DefaultPaymentMethod = "Cash"
            'Shipping service is based on USPS-all products are shipped by USPS for the initialisation, also the payment method must be adjusted above
            If Location("Country") = "Canada" Then
                TempStore.ShippingServices.Add("Canada Post")
                TempStore.ShippingServices.Add("Canpar")
            Else
                TempStore.ShippingServices.Add("USPS")
            End If
            TempStore.ShippingServices.Add("UPS")
            TempStore.ShippingServices.Add("Fedex")
            ' The first service added becomes the default: "Canada Post" for Canada, otherwise
            ' "USPS".
            TempStore.DefaultShippingService = TempStore.ShippingServices(0)
            TempStore.SalesReps.Add(TempSalesRep)
            TempStore.Address = New AddressClass
            ' For the USA this is the home-state location added first; for Canada it is replaced
            ' just below when the province is found.
            If TempBusiness.ShippingLocations.Count > 0 Then TempStore.Address.DefaultShippingLocation = TempBusiness.ShippingLocations(0)           'Set the location of the default shipping location in case Canada load the good location

            If Location("Country") = "Canada" Then                      'If Canada Find the province of the default shipping location, change later
                Dim I1 As Integer = -1
                ' A result of -1 means the "Canada, " plus province location was not found, and
                ' the default from the line above is kept.
                I1 = General.FindObjectIndexInObjectList(TempBusiness.ShippingLocations, "Name", "Canada, " + Location("State"), True)
                If I1 > -1 Then TempStore.Address.DefaultShippingLocation = TempBusiness.ShippingLocations(I1)
            End If

            'Load payment modes based on languages
            Dim PaymentModes As New List(Of String)
            ' Each name is passed through the current language's translation before it is stored
            ' as a payment method.
            PaymentModes.Add(Prg.Language.Translate("Cash"))                                            'Add payment modes here, Translate return the language text
            PaymentModes.Add(Prg.Language.Translate("Debit"))
            PaymentModes.Add(Prg.Language.Translate("Paypal"))
            PaymentModes.Add(Prg.Language.Translate("Visa"))
            PaymentModes.Add(Prg.Language.Translate("Master Card"))
            Dim TempPayMode As PaymentModeClass
            For Each PayMode As String In PaymentModes
                TempPayMode = New PaymentModeClass
                TempPayMode.Name = PayMode
                TempStore.PaymentMethods.Add(PayMode)
            Next

            ' The sales rep and the person point to each other, and the same sales rep object is
            ' listed in both the business and the store.
            TempSalesRep.Person = TempPerson
            TempSalesRep.ID = BasicInfos("UserID")
            TempSalesRep.Password = BasicInfos("UserPassword")
            TempSalesRep.Access.Add("All")
            TempSalesRep.Stores.Add(TempStore)

            TempPerson.Name = BasicInfos("OwnerName")
            TempPerson.SalesRep = TempSalesRep

            'Copy Information Requests
            TempWebSite.WebSiteBaseAddress = WebInfos("BaseAddress")
            TempWebSite.InformationsRequestEmail = WebInfos("InfosRequestsEmail")
            TempWebSite.RequireTrackingForOrdersOver = WebInfos("TraskcingRequiredAmount")
            TempWebSite.OrdersEmail = WebInfos("OrdersEmail")
            TempWebSite.PaypalEmail = WebInfos("PaypalEmail")
            TempWebSite.MemberLoginActivated = WebInfos("MemberLoginActivated")
            TempWebSite.PicturesCopyright = BasicInfos("BusinessName")
            TempWebSite.EnableWebStats = True

            ' Both the PayPal currency and the language code follow the country: CAD and CA for
            ' Canada, USD and US for every other country.
            If Location("Country") = "Canada" Then
                TempWebSite.PaypalCurrency = "CAD"
                TempWebSite.PaypalLanguageCode = "CA"
            Else
                TempWebSite.PaypalCurrency = "USD"
                TempWebSite.PaypalLanguageCode = "US"
            End If


            'Load Template Pack - Sets the MyUniqueTemplateID for all templates based on the BasicTemplate.ttp file included in the files
            Prg.DB.LoadTemplatePack(Prg.ResourcePath & "Initial Data\BasicTemplate.ttp", True)

            'Modify the Standard classes to fit the business needs
            AdjustShipping(Location)

            ' With one language, entry 1 is removed from every template list after any fill-in and
            ' reversal. For an English-only business with two entries, the removed entry is the
            ' one that was at index 0 before reversal.
            If BasicInfos("Languages").Count = 1 Then                         'If only one language is chosen, remove all other languages from templates
                For Each Temp As InvoiceTemplateClass In Prg.DB.Business.Stores(0).InvoiceTemplates                             'For every template for every invoice
                    Temp.MainTemplate.RemoveAt(1)
                    Temp.ProductTemplate.RemoveAt(1)
                    Temp.TaxTemplate.RemoveAt(1)
                    Temp.ShippingTemplate.RemoveAt(1)
                    Temp.CouponTemplate.RemoveAt(1)
                    Temp.PaymentTemplate.RemoveAt(1)
                    Temp.ProductNotesTemplate.RemoveAt(1)
                Next
            End If

            ' A new database file object replaces the current one, and its file name points into
            ' the settings data path.
            Prg.DB.DBFile = New DBFileClass                  'Create the DB for real
            Prg.DB.DBFile.FileName = Prg.Settings.DataPath & "POS Database.txt"            'Set filename

            Prg.DB.CleanDB()                                'Erases db file
            MsgBox(Prg.Language.Translate("The database will now restart with the informations you have entered."))
            ' The flag is set before Application.Restart, and End follows at once, so nothing runs
            ' in this instance after the restart is requested.
            ForceRestart = True                             'A restart is required
            Application.Restart()                       'Restarting the program
            End                                         'Mono leaves this form disposed in its Load, so this instance ends here
        Else
            ' Cancelling shows a message, and End then stops the program because it cannot run
            ' without a database.
            MsgBox(Prg.Language.Translate("Initialisation canceled."))
            End                                         'End the program because it cannot run without initialisation
        End If


        Return Initialised
    End Function

#End Region

End Class
