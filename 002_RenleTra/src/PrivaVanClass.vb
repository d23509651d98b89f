' Imports a legacy shop's catalogue, customers, purchases and sales into the DBClasses model held
' by Prg.DB. The Load methods read text files and fixed-length random-access files into private
' lists and per-year dictionaries. The Process and Import methods then turn those records into
' products, persons, suppliers, property definitions, purchases and invoices. Import has to create
' the property definitions before the manufacturer and material loaders fill their choice lists,
' and has to load every list the product step indexes into before that step runs. ImportAchats and
' ImportInvoices expect products that already carry OldImportNumber from an earlier Import, and
' all long loops report through the shared ProcessingPercent event.
Imports DBClasses

''' <summary>
''' The instance fields below carry loaded legacy data from a loader to the method that consumes it.
''' The Load methods, the Process methods and the public Import methods must therefore run on the
''' same instance, in the order the public methods call them.
''' </summary>
Public Class PrivaVanClass

    ''' <summary>
    ''' One purchase record from the yearly purchase files. The fixed-length attributes make Len of
    ''' the structure equal the on-disk record size, which FileOpen in Random mode and FileGet rely
    ''' on. _Date holds eight digits read by position as year, month and day. Fournisseur and
    ''' Categorie are one-based positions in the supplier and category lists. Image is a one-based
    ''' position in that year's image list, with 0 meaning none. Reception and ReceptionAnnee
    ''' together locate the matching reception record.
    ''' </summary>
    Public Structure RecAchat
        <VBFixedString(8)> Dim _Date As String
        <VBFixedString(20)> Dim FactureNo As String
        Dim Montant As Double
        Dim Frais As Double
        Dim TPS As Double
        Dim TVQ As Double
        Dim Fournisseur As Int16
        Dim Categorie As Int16
        Dim Image As Int16
        Dim Reception As Int16
        Dim ReceptionAnnee As Int16
        <VBFixedStringAttribute(100)> Dim Notes As String
    End Structure

    ''' <summary>
    ''' One reception record from a yearly reception file. ImportAchats maps the Monnaie code to a
    ''' currency name. PTR is the one-based position of the first detail line in the same year's
    ''' detail list, and 0 means the reception has no details.
    ''' </summary>
    Public Structure RecReception
        <VBFixedStringAttribute(8)> Dim _Date As String
        Dim Fournisseur As Int16
        Dim Monnaie As Int16
        Dim Transport As Double
        Dim Frais As Double
        Dim PTR As Int16
    End Structure

    ''' <summary>
    ''' One entry of a yearly purchase image list. The images of one purchase form a chain: _Next is
    ''' the one-based position of the next entry in the same list, and 0 ends the chain.
    ''' </summary>
    Public Structure RecAchatImage
        <VBFixedStringAttribute(50)> Dim File As String
        Dim _Next As Int16
    End Structure

    ''' <summary>
    ''' One reception detail line. ImportAchats matches ProduitNo minus one against a product's
    ''' OldImportNumber. _Next links to the next detail line of the same reception, in the same way
    ''' as the image chain, and 0 ends it.
    ''' </summary>
    Public Structure RecReceptionDetails
        <VBFixedStringAttribute(50)> Dim Nom As String
        Dim ProduitNo As Int16
        Dim CoutCaisse As Double
        Dim Qte As Int16
        Dim Unites As Int16
        Dim CoutCAD As Double
        Dim Vendant As Double
        Dim _Next As Double
    End Structure

    ''' <summary>
    ''' One catalogue section record. Nom becomes the product's series value and drives several type
    ''' rules. Fichier supplies the picture subfolder and the file prefix. Products point to their
    ''' section through a one-based SectionPtr.
    ''' </summary>
    Public Structure RecOldSection
        <VBFixedStringAttribute(100)> Dim Nom As String
        <VBFixedStringAttribute(50)> Dim Fichier As String
        Dim Ptr As Int16
    End Structure
    ''' <summary>
    ''' One product record of the catalogue file, read with FileGet so every field keeps its fixed
    ''' size. VBFixedArray(19) gives arrays with bounds 0 to 19, so Coutant and CoutantQte hold
    ''' twenty cost and quantity pairs at matching indexes. Availability holds six digits or six
    ''' zeros, and DateAjout holds eight digits or eight zeros. Emplacement, Fournisseur and
    ''' SectionPtr are one-based positions in the location, supplier and section lists.
    ''' </summary>
    Public Structure RecProduit
        Dim _Next As Int16
        <VBFixedStringAttribute(75)> Dim Fichier As String
        <VBFixedStringAttribute(100)> Dim Nom As String
        <VBFixedArrayAttribute(19)> Dim CoutantQte() As Short
        <VBFixedArrayAttribute(19)> Dim Coutant() As Double
        Dim Vendant As Double
        Dim VendantBoite As Double
        Dim Entrepot As Short
        Dim Magasin As Short
        Dim Compagnie As Short
        Dim Status As Short
        <VBFixedStringAttribute(100)> Dim Dimensions As String
        <VBFixedStringAttribute(6)> Dim Availability As String
        Dim Material As Short
        Dim Visible As Boolean
        Dim Caisse As Short
        Dim Commande As Double
        Dim Limite As Short
        <VBFixedString(150)> Dim Web As String
        <VBFixedArrayAttribute(4)> Dim Emplacement() As Short
        Dim Livre As Boolean
        <VBFixedString(200)> Dim Notes As String
        <VBFixedString(15)> Dim CUP As String
        <VBFixedString(15)> Dim CodeFournisseur As String
        Dim Fournisseur As Short
        Dim QteMinimumMagasin As Short
        Dim QteMinimumTotal As Short
        Dim VendantAvantTPS6Pourcent As Double
        Dim VendantAvecTaxesAvantTPS6Pourcent As Double
        Dim QteVendue As Double
        Dim QteMontant As Double
        Dim QteProfit As Double
        <VBFixedString(8)> Dim DateAjout As String
        Dim SectionPtr As Double
    End Structure

    ''' <summary>
    ''' A customer built from nine consecutive lines of the customer text file, so its strings have
    ''' variable length. Address and Notes use a vertical bar as line separator. Achats is a
    ''' bar-separated list of invoice numbers that ends with a bar.
    ''' </summary>
    Public Structure RecOldCustomer
        Dim Name As String
        Dim Phone As String
        Dim Email As String
        Dim Web As String
        Dim Address As String
        Dim Notes As String
        Dim Achats As String
        Dim Reservations As String
        Dim QteReservation As String
    End Structure

    ''' <summary>
    ''' Raised with a whole-number percent during long loops. Because the event is Shared, handlers
    ''' attach to the class rather than to one importer. The Double each caller computes is
    ''' converted to Integer when the event is raised.
    ''' </summary>
    Public Shared Event ProcessingPercent(ByVal TempPercent As Integer)
    Private OldManufacturers As List(Of String)
    Private OldMaterials As List(Of String)
    Private OldSuppliers As List(Of String)
    Private OldSections As List(Of RecOldSection)
    Private OldProducts As List(Of RecProduit)
    Private OldDescriptions As List(Of String)
    Private OldCustomers As List(Of RecOldCustomer)
    Private OldLocations As List(Of String)
    Private OldAchats As List(Of RecAchat)
    Private OldAchatCategories As List(Of String)
    ''' <summary>
    ''' Keyed by year. Each list keeps file order, so one-based positions stored in purchase records
    ''' resolve with Item(position - 1).
    ''' </summary>
    Private OldAchatsImages As New Generic.Dictionary(Of Integer, List(Of RecAchatImage))
    Private OldReceptions As New Generic.Dictionary(Of Integer, List(Of RecReception))
    Private OldReceptionsDetails As New Generic.Dictionary(Of Integer, List(Of RecReceptionDetails))
    ''' <summary>
    ''' These definitions exist only after AddNewPropertyDefinitions runs. LoadManufacturers and
    ''' LoadMaterials add to their PossibleValues. Import adds all nine to the business only after
    ''' products have used them.
    ''' </summary>
    Private ManufacturerProperty As PropertyDefinitionClass
    Private ScaleProperty As PropertyDefinitionClass
    Private MakeProperty As PropertyDefinitionClass
    Private ProductTypeProperty As PropertyDefinitionClass
    Private SeriesProperty As PropertyDefinitionClass
    Private BookTypeProperty As PropertyDefinitionClass
    Private CCGFormatProperty As PropertyDefinitionClass
    Private MaterialProperty As PropertyDefinitionClass
    Private LimitedProperty As PropertyDefinitionClass
    ''' <summary>
    ''' Imported products, keyed by their one-based record number as text.
    ''' </summary>
    Private NewProducts As New Collection
    ''' <summary>
    ''' Each entry is a Collection holding a product WorkUID under "WorkUID" and an image path under
    ''' "File". ProcessOldDataProducts fills it, and ProcessFiles reads it after the database is
    ''' saved.
    ''' </summary>
    Private FilesToAdd As New Collection
    ''' <summary>
    ''' Reads the customer text file as a flat list of lines and cuts it into groups of nine fields,
    ''' taken in the order of the assignments below.
    ''' </summary>
    Private Sub LoadCustomers(ByVal TempPath As String)
        Dim TempList As New List(Of String)
        Dim I As Integer
        Dim TempRecCustomer As RecOldCustomer

        OldCustomers = New List(Of RecOldCustomer)

        General.LoadListFromFile(TempPath & "Clients.txt", TempList)

        For I = 0 To TempList.Count - 1 - 1 Step 9
            TempRecCustomer = New RecOldCustomer
            TempRecCustomer.Name = TempList(I + 0)
            TempRecCustomer.Phone = TempList(I + 1)
            TempRecCustomer.Email = TempList(I + 2)
            TempRecCustomer.Web = TempList(I + 3)
            TempRecCustomer.Address = TempList(I + 4)
            TempRecCustomer.Notes = TempList(I + 5)
            TempRecCustomer.Achats = TempList(I + 6)
            TempRecCustomer.Reservations = TempList(I + 7)
            TempRecCustomer.QteReservation = TempList(I + 8)
            OldCustomers.Add(TempRecCustomer)
        Next

    End Sub


    ''' <summary>
    ''' Loads the manufacturer names and offers each one as a possible value of the manufacturer
    ''' property, so ManufacturerProperty must already exist. Product records later refer to a
    ''' manufacturer by its position in this list.
    ''' </summary>
    Private Sub LoadManufacturers(ByVal TempPath As String)
        Dim I As Integer
        OldManufacturers = New List(Of String)

        General.LoadListFromFile(TempPath & "Compagnies.txt", OldManufacturers)

        For I = 0 To OldManufacturers.Count - 1
            ManufacturerProperty.PossibleValues.Add(OldManufacturers.Item(I))
        Next
    End Sub

    ''' <summary>
    ''' Replaces the supplier list on each call. Import, LoadAchats and ImportOldSuppliers each call
    ''' it, so the supplier positions they use all come from the same file.
    ''' </summary>
    Private Sub LoadSuppliers(ByVal TempPath As String)
        OldSuppliers = New List(Of String)

        General.LoadListFromFile(TempPath & "Fournisseurs.txt", OldSuppliers)

    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadManufacturers for materials, so MaterialProperty must exist
    ''' first.
    ''' </summary>
    Private Sub LoadMaterials(ByVal TempPath As String)
        Dim I As Integer
        OldMaterials = New List(Of String)

        General.LoadListFromFile(TempPath & "Material.txt", OldMaterials)

        For I = 0 To OldMaterials.Count - 1
            MaterialProperty.PossibleValues.Add(OldMaterials.Item(I))
        Next

    End Sub
    ''' <summary>
    ''' Location names. A product's first Emplacement value is a one-based position in this list.
    ''' </summary>
    Private Sub LoadLocations(ByVal TempPath As String)
        OldLocations = New List(Of String)

        General.LoadListFromFile(TempPath & "Emplacements.txt", OldLocations)

    End Sub

    ''' <summary>
    ''' Descriptions are read from the catalogue subfolder, one line per product record.
    ''' ProcessOldDataProducts therefore pairs line N with zero-based product record N.
    ''' </summary>
    Private Sub LoadDescriptions(ByVal TempPath As String)
        Dim TempCataloguePath As String = ""

        TempCataloguePath = TempPath & "Catalogue\"

        OldDescriptions = New List(Of String)

        General.LoadListFromFile(TempCataloguePath & "Descriptions.txt", OldDescriptions)

    End Sub

    ''' <summary>
    ''' Reads the section file record by record in random-access mode, trims the padding of the
    ''' string fields and reports progress for each record.
    ''' </summary>
    Private Sub LoadSections(ByVal TempPath As String)
        Dim TempRecSection As RecOldSection
        Dim TempCataloguePath As String = ""
        Dim I As Integer
        Dim NumberOfRecords As Integer = 0

        TempCataloguePath = TempPath & "Catalogue\"

        TempRecSection = New RecOldSection

        OldSections = New List(Of RecOldSection)

        ' Every random-file reader here uses file number 2, so each must close it before another
        ' opens it.
        FileOpen(2, TempCataloguePath & "Sections.txt", OpenMode.Random, OpenAccess.Read, , Len(TempRecSection))

        ' The expected record count is the file length divided by the record length and serves as
        ' the progress denominator. A file of ten records reports 10, 20 and so on up to 100
        ' percent.
        NumberOfRecords = General.GetFileLength(TempCataloguePath & "Sections.txt") / Len(TempRecSection)
        I = 0

        ' Reading stops at end of file rather than at NumberOfRecords. An empty file therefore
        ' produces no records, and the division in the progress line is never reached.
        Do Until EOF(2)
            FileGet(2, TempRecSection)
            I = I + 1

            RaiseEvent ProcessingPercent(I / NumberOfRecords * 100)

            ' Fixed-length fields come back padded with trailing spaces. Trimming them lets
            ' section names compare equal in the series, book and product type tests, and keeps
            ' picture paths free of spaces.
            TempRecSection.Fichier = RTrim(TempRecSection.Fichier)
            TempRecSection.Nom = RTrim(TempRecSection.Nom)
            OldSections.Add(TempRecSection)
        Loop

        FileClose(2)

    End Sub
    ''' <summary>
    ''' Reads every product record in file order, so a product's index in OldProducts is its
    ''' zero-based record number. ProcessOldDataProducts stores that index as OldImportNumber.
    ''' </summary>
    Private Sub LoadProducts(ByVal TempPath As String)
        Dim TempRecProduct As RecProduit
        Dim TempCataloguePath As String = ""
        Dim I As Integer
        Dim NumberOfRecords As Integer = 0

        TempCataloguePath = TempPath & "Catalogue\"

        TempRecProduct = New RecProduit

        OldProducts = New List(Of RecProduit)

        FileOpen(2, TempCataloguePath & "Produits.txt", OpenMode.Random, OpenAccess.Read, , Len(TempRecProduct))

        NumberOfRecords = General.GetFileLength(TempCataloguePath & "Produits.txt") / Len(TempRecProduct)
        I = 0

        Do Until EOF(2)
            FileGet(2, TempRecProduct)
            I = I + 1

            RaiseEvent ProcessingPercent(I / NumberOfRecords * 100)

            TempRecProduct.Fichier = RTrim(TempRecProduct.Fichier)
            TempRecProduct.Nom = RTrim(TempRecProduct.Nom)
            TempRecProduct.Dimensions = RTrim(TempRecProduct.Dimensions)
            TempRecProduct.Web = RTrim(TempRecProduct.Web)
            TempRecProduct.Notes = RTrim(TempRecProduct.Notes)
            TempRecProduct.CUP = RTrim(TempRecProduct.CUP)
            TempRecProduct.CodeFournisseur = RTrim(TempRecProduct.CodeFournisseur)
            OldProducts.Add(TempRecProduct)
        Loop

        FileClose(2)

    End Sub
    ''' <summary>
    ''' Loads the purchase records and the purchase image lists of every year, from the fixed first
    ''' year to the current one, and creates a target picture folder for each year. Suppliers are
    ''' reloaded here because ImportAchats resolves each purchase's Fournisseur against
    ''' OldSuppliers.
    ''' </summary>
    Private Sub LoadAchats(ByVal TempPath As String)
        Dim TempRecAchat As RecAchat
        Dim TempAchatPath As String = ""
        Dim TempAchatFileName As String
        Dim TempAchatImageFileName As String
        Dim I, TempYearTo, TempYearFrom As Integer
        Dim NewRecAchatImage As RecAchatImage

        LoadSuppliers(TempPath)

        ' Purchase data comes from a fixed absolute folder, not from TempPath.
        TempAchatPath = "Z:\Backups\Business 3.0\Valise\Data\Achats\"

        TempRecAchat = New RecAchat

        OldAchats = New List(Of RecAchat)

        ' A fresh dictionary, so the per-year Add below cannot meet an existing key on a second
        ' run.
        OldAchatsImages = New Generic.Dictionary(Of Integer, List(Of RecAchatImage))

        TempYearTo = Now.Year
        TempYearFrom = 2004

        If Not IO.Directory.Exists(Prg.Settings.DataPath & "Files\Purchases") Then
            IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files\Purchases")
        End If
        For I = TempYearFrom To TempYearTo

            If Not IO.Directory.Exists(Prg.Settings.DataPath & "Files\Purchases\" & I.ToString) Then
                IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files\Purchases\" & I.ToString)
            End If

            OldAchatsImages.Add(I, New List(Of RecAchatImage))

            TempAchatFileName = TempAchatPath & "Achats " & I.ToString & ".txt"
            TempAchatImageFileName = TempAchatPath & "Achats Images " & I.ToString & ".txt"

            NewRecAchatImage = New RecAchatImage
            ' Each year's image list is opened without an existence check, while the purchase file
            ' below is read only if it exists.
            FileOpen(2, TempAchatImageFileName, OpenMode.Random, OpenAccess.Read, , Len(NewRecAchatImage))
            Do Until EOF(2)
                FileGet(2, NewRecAchatImage)

                ' RecAchatImage is a structure, so Add stores a copy. Reusing the same variable
                ' for the next FileGet does not change entries already added.
                OldAchatsImages(I).Add(NewRecAchatImage)
            Loop
            FileClose(2)

            If IO.File.Exists(TempAchatFileName) Then
                FileOpen(2, TempAchatFileName, OpenMode.Random, OpenAccess.Read, , Len(TempRecAchat))

                Do Until EOF(2)
                    FileGet(2, TempRecAchat)

                    TempRecAchat._Date = RTrim(TempRecAchat._Date)
                    TempRecAchat.FactureNo = RTrim(TempRecAchat.FactureNo)
                    TempRecAchat.Notes = RTrim(TempRecAchat.Notes)

                    ' All years are appended to one list. The year of each purchase is recovered
                    ' later from its own _Date.
                    OldAchats.Add(TempRecAchat)
                Loop

                FileClose(2)
            End If
        Next

    End Sub
    Private Sub LoadAchatCategories(ByVal TempPath As String)
        OldAchatCategories = New List(Of String)

        General.LoadListFromFile(TempPath & "Achats.Categories.txt", OldAchatCategories)

    End Sub
    ''' <summary>
    ''' For each year, reads the reception file and the reception detail file into separate lists
    ''' keyed by year. This split matters because the positions stored in purchases and in PTR and
    ''' _Next are relative to one year's list.
    ''' </summary>
    Private Sub LoadReceptions(ByVal TempPath As String)
        Dim TempAchatPath As String = ""
        Dim TempReceptionFileName, TempReceptionDetailFileName As String
        Dim I, TempYearTo, TempYearFrom As Integer
        Dim CurrentReceptions As List(Of RecReception)
        Dim CurrentReceptionsDetails As List(Of RecReceptionDetails)

        TempAchatPath = "Z:\Backups\Business 3.0\Valise\Data\Achats\"

        Dim NewRecReception As RecReception
        Dim NewRecReceptionDetails As RecReceptionDetails
        NewRecReception = New RecReception

        OldReceptions = New Generic.Dictionary(Of Integer, List(Of RecReception))

        OldReceptionsDetails = New Generic.Dictionary(Of Integer, List(Of RecReceptionDetails))

        TempYearTo = Now.Year
        TempYearFrom = 2004

        For I = TempYearFrom To TempYearTo
            CurrentReceptions = New List(Of RecReception)
            CurrentReceptionsDetails = New List(Of RecReceptionDetails)

            TempReceptionFileName = TempAchatPath & "Reception " & I.ToString & ".txt"
            TempReceptionDetailFileName = TempAchatPath & "Reception Details " & I.ToString & ".txt"

            NewRecReception = New RecReception
            FileOpen(2, TempReceptionFileName, OpenMode.Random, OpenAccess.Read, , Len(NewRecReception))
            Do Until EOF(2)
                FileGet(2, NewRecReception)

                CurrentReceptions.Add(NewRecReception)
            Loop
            FileClose(2)
            ' The list is stored even when the year's file has no records, so a lookup by year
            ' never misses the key.
            OldReceptions.Add(I, CurrentReceptions)

            NewRecReceptionDetails = New RecReceptionDetails
            FileOpen(2, TempReceptionDetailFileName, OpenMode.Random, OpenAccess.Read, , Len(NewRecReceptionDetails))
            Do Until EOF(2)
                FileGet(2, NewRecReceptionDetails)

                CurrentReceptionsDetails.Add(NewRecReceptionDetails)
            Loop
            FileClose(2)

            OldReceptionsDetails.Add(I, CurrentReceptionsDetails)
        Next

    End Sub
    ''' <summary>
    ''' Creates the nine property definitions used by the product import. Each Name list is cleared
    ''' and filled with the French label at index 0 and the English label at index 1, the same order
    ''' used for the property values created later. Only the CCG format, product type and book
    ''' category definitions get seeded values here. Manufacturer and material values come from
    ''' their loaders, and the series, make and product type lists grow as products are processed.
    ''' </summary>
    Private Sub AddNewPropertyDefinitions()
        ManufacturerProperty = Prg.DB.GetNewPropertyDefinition()
        With ManufacturerProperty
            .Name.Clear()
            .Name.Add("Manufacturier")
            .Name.Add("Manufacturer")
            .UsePossibleValues = True
        End With

        MaterialProperty = Prg.DB.GetNewPropertyDefinition()
        With MaterialProperty
            .Name.Clear()
            .Name.Add("Matériel")
            .Name.Add("Material")
            .UsePossibleValues = True
        End With

        LimitedProperty = Prg.DB.GetNewPropertyDefinition()
        With LimitedProperty
            .Name.Clear()
            .Name.Add("Édition limitée")
            .Name.Add("Limited edition")
            ' This property takes a free numeric value instead of a choice list.
            ' ProcessOldDataProducts stores the record's Limite number in it as text.
            .UsePossibleValues = False
            .IsNumeric = True
        End With

        ScaleProperty = Prg.DB.GetNewPropertyDefinition()
        With ScaleProperty
            .Name.Clear()
            .Name.Add("Échelle")
            .Name.Add("Scale")
            .UsePossibleValues = True
        End With

        MakeProperty = Prg.DB.GetNewPropertyDefinition()
        With MakeProperty
            .Name.Clear()
            .Name.Add("Marque")
            .Name.Add("Make")
            .UsePossibleValues = True
        End With

        SeriesProperty = Prg.DB.GetNewPropertyDefinition()
        With SeriesProperty
            .Name.Clear()
            .Name.Add("Série")
            .Name.Add("Series")
            .UsePossibleValues = True
        End With

        CCGFormatProperty = Prg.DB.GetNewPropertyDefinition()
        With CCGFormatProperty
            .Name.Clear()
            .Name.Add("CJC - Format")
            .Name.Add("CCG - Format")
            .UsePossibleValues = True
            .PossibleValues.Add("Intro Pack")
            .PossibleValues.Add("Booster")
            .PossibleValues.Add("Theme Deck")
            .PossibleValues.Add("Fat Pack")
            .PossibleValues.Add("Starter Deck")
            .PossibleValues.Add("Tin")
        End With

        ProductTypeProperty = Prg.DB.GetNewPropertyDefinition()
        With ProductTypeProperty
            .Name.Clear()
            .Name.Add("Type de produit")
            .Name.Add("Product type")
            .UsePossibleValues = True

            .PossibleValues.Add("Figurine")
            .PossibleValues.Add("Buste")
            .PossibleValues.Add("Jeu de société")
            .PossibleValues.Add("Modèle réduit")
            .PossibleValues.Add("Peluche")
            .PossibleValues.Add("Poster")
            .PossibleValues.Add("Cartes de jeu à collectionner")
            .PossibleValues.Add("Cartes à collectionner")
            .PossibleValues.Add("Livre")
            .PossibleValues.Add("Modèle à coller / assembler")
            .PossibleValues.Add("Statuette")
            .PossibleValues.Add("Porte-clés")
            .PossibleValues.Add("Accessoire pour cartes")
            .PossibleValues.Add("Banque")
            .PossibleValues.Add("Bobble-Head")
            .PossibleValues.Add("Réplique")
            .PossibleValues.Add("Chandail")
        End With

        BookTypeProperty = Prg.DB.GetNewPropertyDefinition()
        With BookTypeProperty
            .Name.Clear()
            .Name.Add("Catégorie de livre")
            .Name.Add("Book category")
            .UsePossibleValues = True

            .PossibleValues.Add("Jeu de rôle")
            .PossibleValues.Add("Trade paperback")
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the business supplier list from the supplier file. The list is emptied and the ID
    ''' counter reset. Each name is then added unless a supplier with that name was already added in
    ''' this pass, so duplicate lines give one supplier. ImportAchats needs these suppliers, because
    ''' it looks each purchase's supplier up by name.
    ''' </summary>
    Public Sub ImportOldSuppliers(ByVal TempPath As String)
        Dim NewSupplier As SupplierClass
        Dim TempString As String

        LoadSuppliers(TempPath)

        Prg.DB.Business.Suppliers.Clear()
        Prg.DB.Business.SupplierIDCount = 0

        For Each TempString In OldSuppliers
            NewSupplier = Nothing
            NewSupplier = General.FindObjectInObjectList(Prg.DB.Business.Suppliers, "Name", TempString, True)

            If IsNothing(NewSupplier) Then
                NewSupplier = Prg.DB.GetNewSupplier()
                NewSupplier.Name = TempString
                Prg.DB.Business.Suppliers.Add(NewSupplier)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Turns each loaded product record that shows any activity into a new ProductClass. Name,
    ''' description, price, stock, sales totals, costs, dates, location, supplier code and property
    ''' values come from the record, its section and its description line. An existing picture is
    ''' queued in FilesToAdd. Requires the product, description, section, location, supplier,
    ''' manufacturer and material loaders and AddNewPropertyDefinitions to have run.
    ''' </summary>
    Private Sub ProcessOldDataProducts(ByVal TempPath As String)
        Dim NewProduct As ProductClass
        Dim I, D, J As Integer
        Dim ProductHasSomething As Boolean

        Dim imported As Integer = 0

        Dim TempRecProduit As RecProduit
        Dim TempRecProduitList As New List(Of RecProduit)

        TempRecProduit = Nothing
        I = 0
        D = 0

        For I = 0 To OldProducts.Count - 1
            ProductHasSomething = False
            TempRecProduit = OldProducts.Item(I)

            RaiseEvent ProcessingPercent((I) / (OldProducts.Count - 1) * 100)
            TempRecProduitList.Add(TempRecProduit)

            D = D + 1

            ' A record is imported only if it has any of: stock in either place, an order
            ' quantity, an availability other than six zeros, a first cost quantity, or a sold
            ' quantity. Records with none of these are skipped.
            If TempRecProduit.Entrepot > 0 Or TempRecProduit.Magasin > 0 Or TempRecProduit.Commande > 0 Or TempRecProduit.Availability <> "000000" Or TempRecProduit.CoutantQte(0) > 0 Or TempRecProduit.QteVendue > 0 Then
                ProductHasSomething = True
            End If

            If ProductHasSomething Then
                imported = imported + 1

                TempRecProduit.Fichier = RTrim(TempRecProduit.Fichier)
                TempRecProduit.Nom = RTrim(TempRecProduit.Nom)
                TempRecProduit.Dimensions = RTrim(TempRecProduit.Dimensions)
                TempRecProduit.Web = RTrim(TempRecProduit.Web)
                TempRecProduit.Notes = RTrim(TempRecProduit.Notes)
                TempRecProduit.CUP = RTrim(TempRecProduit.CUP)
                TempRecProduit.CodeFournisseur = RTrim(TempRecProduit.CodeFournisseur)

                Dim TempProductImageFileName As String

                NewProduct = Prg.DB.GetNewProduct()

                ' Item(0) of Name is the first-language name, matching the label order used for
                ' property definitions.
                NewProduct.Name.Item(0) = TempRecProduit.Nom
                ' The zero-based record index. ImportAchats finds this product from a detail
                ' line's ProduitNo - 1, and ImportInvoices keys its product collection by this
                ' same number.
                NewProduct.OldImportNumber = I

                ' The stored description marks line breaks with HTML-style break tags in three
                ' spellings and with the two-character sequence bar-backslash. Each becomes a
                ' newline, and the reduced-price test below relies on those newlines.
                NewProduct.Description.Add(OldDescriptions.Item(D - 1))
                NewProduct.Description.Item(0) = NewProduct.Description.Item(0).Replace("<br>", vbNewLine)
                NewProduct.Description.Item(0) = NewProduct.Description.Item(0).Replace("<BR>", vbNewLine)
                NewProduct.Description.Item(0) = NewProduct.Description.Item(0).Replace("<Br>", vbNewLine)
                NewProduct.Description.Item(0) = NewProduct.Description.Item(0).Replace("|\", vbNewLine)

                ' Status 3 is the only status value the import maps, and it maps to Discontinued.
                If TempRecProduit.Status = 3 Then
                    NewProduct.Discontinued = True
                End If

                NewProduct.Notes = TempRecProduit.Notes
                NewProduct.Price.Price = TempRecProduit.Vendant
                NewProduct.ScanCodes.Add(TempRecProduit.CUP)

                ' Stock is the warehouse quantity plus the store quantity. The sum must fit in
                ' Int16, or CType throws.
                NewProduct.InStock = CType(TempRecProduit.Entrepot + TempRecProduit.Magasin, Int16)

                NewProduct.SoldQuantity = TempRecProduit.QteVendue
                NewProduct.SoldAmount = TempRecProduit.QteMontant
                NewProduct.SoldProfit = TempRecProduit.QteProfit

                NewProduct.ShowOnWebSite = TempRecProduit.Visible

                TempProductImageFileName = ""
                TempProductImageFileName = TempRecProduit.Fichier

                Dim TempPicsBasePath As String
                TempPicsBasePath = "Z:\Backups\Business 3.0\Web\Catalogue\Pics\"
                If IO.File.Exists("Z:\Backups\Business 3.0\Web\Catalogue\Pics\A\Pic.Alien.Alien3-D-Movie-Poster.jpg") Then
                    TempPicsBasePath = "Z:\Backups\Business 3.0\Web\Catalogue\Pics\"
                End If

                ' The picture path is built from: the base folder; the first character of the
                ' section's Fichier as a subfolder; "Pic."; the section Fichier; a dot; the
                ' product Fichier; and ".jpg". For section Fichier "Abc" and product Fichier "Xy"
                ' this gives base\A\Pic.Abc.Xy.jpg. SectionPtr must be at least 1, since it serves
                ' as a one-based index into OldSections.
                TempProductImageFileName = TempPicsBasePath & OldSections.Item(TempRecProduit.SectionPtr - 1).Fichier.Substring(0, 1) & "\Pic." & OldSections.Item(TempRecProduit.SectionPtr - 1).Fichier & "." & TempProductImageFileName & ".jpg"

                ' Only pictures that exist are queued. The file itself is read later in
                ' ProcessFiles, keyed by the product's WorkUID taken now.
                If IO.File.Exists(TempProductImageFileName) Then
                    Dim TempCollection As Collection
                    TempCollection = New Collection
                    TempCollection.Add(NewProduct.WorkUID, "WorkUID")
                    TempCollection.Add(TempProductImageFileName, "File")

                    FilesToAdd.Add(TempCollection)
                End If

                ' Emplacement(0) is a one-based location position, with 0 meaning none. The first
                ' store's locations are searched by exact name, and the last match wins. If none
                ' matches, a new location is created and added to the store, so later products
                ' with the same name reuse it.
                If TempRecProduit.Emplacement(0) > 0 Then
                    Dim NewStoreLocation As LocationClass
                    Dim TempStoreLocationName As String
                    TempStoreLocationName = OldLocations.Item(TempRecProduit.Emplacement(0) - 1)
                    Dim FoundLocation As LocationClass = Nothing
                    Dim TempLocation As LocationClass = Nothing

                    For Each TempLocation In Prg.DB.Business.Stores.Item(0).Locations
                        If TempLocation.Name = TempStoreLocationName Then
                            FoundLocation = TempLocation
                        End If
                    Next
                    If IsNothing(FoundLocation) Then
                        NewStoreLocation = Prg.DB.GetNewLocation()
                        NewStoreLocation.Name = TempStoreLocationName
                        Prg.DB.Business.Stores.Item(0).Locations.Add(NewStoreLocation)
                        NewProduct.Locations.Add(NewStoreLocation)
                    Else
                        NewProduct.Locations.Add(FoundLocation)
                    End If
                End If

                ' Fournisseur is a one-based supplier position. The business supplier list is
                ' searched by exact name, and a new SupplierClass is made only when none matches.
                ' The product gets a supplier code pointing at that supplier, carrying the
                ' record's code only when it is not empty.
                If TempRecProduit.Fournisseur > 0 Then
                    Dim NewSupplier As SupplierClass
                    Dim NewSupplierCode As SupplierCodeClass
                    Dim TempSupplierName As String
                    TempSupplierName = OldSuppliers.Item(TempRecProduit.Fournisseur - 1)
                    Dim FoundSupplier As SupplierClass = Nothing
                    Dim TempSupplier As SupplierClass = Nothing

                    For Each TempSupplier In Prg.DB.Business.Suppliers
                        If TempSupplier.Name = TempSupplierName Then
                            FoundSupplier = TempSupplier
                        End If
                    Next

                    If IsNothing(FoundSupplier) Then
                        NewSupplier = Prg.DB.GetNewSupplier()
                        NewSupplier.Name = TempSupplierName
                    Else
                        NewSupplier = FoundSupplier
                    End If

                    NewSupplierCode = Prg.DB.GetNewSupplierCode()
                    NewSupplierCode.Supplier = NewSupplier
                    If Not TempRecProduit.CodeFournisseur = "" Then
                        NewSupplierCode.Code = TempRecProduit.CodeFournisseur
                    End If

                    NewProduct.SupplierCodes.Add(NewSupplierCode)
                End If

                ' A Limite greater than zero becomes a limited edition value whose text is the
                ' number itself.
                If TempRecProduit.Limite > 0 Then
                    Dim LimitedProp As PropertyValueClass = Nothing
                    LimitedProp = Prg.DB.GetNewPropertyValue
                    LimitedProp.Name.Clear()
                    LimitedProp.Name.Add("Édition limitée")
                    LimitedProp.Name.Add("Limited edition")
                    LimitedProp.Definition = LimitedProperty
                    LimitedProp.Value = TempRecProduit.Limite.ToString
                    NewProduct.PropertyValues.Add(LimitedProp)
                End If

                ' A Compagnie greater than zero selects a manufacturer name, using Compagnie
                ' itself as the list index.
                If TempRecProduit.Compagnie > 0 Then
                    Dim TempManufacturerProp As PropertyValueClass = Nothing
                    TempManufacturerProp = Prg.DB.GetNewPropertyValue
                    TempManufacturerProp.Name.Clear()
                    TempManufacturerProp.Name.Add("Manufacturier")
                    TempManufacturerProp.Name.Add("Manufacturer")
                    TempManufacturerProp.Definition = ManufacturerProperty
                    TempManufacturerProp.Value = OldManufacturers.Item(TempRecProduit.Compagnie)
                    NewProduct.PropertyValues.Add(TempManufacturerProp)
                End If

                ' Every imported product gets a series value named after its section. The name is
                ' added to the series choices the first time it appears, so
                ' SeriesProperty.PossibleValues ends with one entry per section used.
                Dim TempSeries As String
                TempSeries = ""
                TempSeries = OldSections.Item(TempRecProduit.SectionPtr - 1).Nom
                If Not SeriesProperty.PossibleValues.Contains(TempSeries) Then
                    SeriesProperty.PossibleValues.Add(TempSeries)
                End If
                Dim TempSeriesProp As PropertyValueClass = Nothing
                TempSeriesProp = Prg.DB.GetNewPropertyValue
                TempSeriesProp.Name.Clear()
                TempSeriesProp.Name.Add("Série")
                TempSeriesProp.Name.Add("Series")
                TempSeriesProp.Definition = SeriesProperty
                TempSeriesProp.Value = TempSeries
                NewProduct.PropertyValues.Add(TempSeriesProp)

#Region "specific description books"
                Dim TempBookType As String = ""
                ' Products flagged as books in any of three named sections get the role-playing
                ' book category. The section names are compared in lower case.
                If (OldSections.Item(TempRecProduit.SectionPtr - 1).Nom.ToLower = "dungeons & dragons" Or OldSections.Item(TempRecProduit.SectionPtr - 1).Nom.ToLower = "jeux de rôles" Or OldSections.Item(TempRecProduit.SectionPtr - 1).Nom.ToLower = "warhammer 40000") AndAlso TempRecProduit.Livre Then

                    Dim TempBookTypeProp As PropertyValueClass = Nothing
                    TempBookTypeProp = Prg.DB.GetNewPropertyValue
                    TempBookTypeProp.Name.Clear()
                    TempBookTypeProp.Name.Add("Catégorie de livre")
                    TempBookTypeProp.Name.Add("Book category")
                    TempBookTypeProp.Definition = BookTypeProperty
                    TempBookTypeProp.Value = "Jeu de rôle"
                    NewProduct.PropertyValues.Add(TempBookTypeProp)

                End If

#End Region

                ' A Material greater than zero selects a material name, using Material itself as
                ' the list index.
                If TempRecProduit.Material > 0 Then
                    Dim TempMaterialProp As PropertyValueClass = Nothing
                    TempMaterialProp = Prg.DB.GetNewPropertyValue
                    TempMaterialProp.Name.Clear()
                    TempMaterialProp.Name.Add("Matériel")
                    TempMaterialProp.Name.Add("Material")
                    TempMaterialProp.Definition = MaterialProperty
                    TempMaterialProp.Value = OldMaterials.Item(TempRecProduit.Material)
                    NewProduct.PropertyValues.Add(TempMaterialProp)
                End If


                ' The product type comes from keywords in the lower-cased name. Each test
                ' overwrites the previous one, so the last matching rule wins: a name containing
                ' both "bust" and "statue" ends as Statuette.
                Dim TempProductTypeValue As String
                TempProductTypeValue = ""

                If TempRecProduit.Nom.ToLower.Contains("figurine") Then
                    TempProductTypeValue = "Figurine"
                End If
                If TempRecProduit.Nom.ToLower.Contains("bust") Or TempRecProduit.Nom.ToLower.Contains("buste") Then
                    TempProductTypeValue = "Buste"
                End If
                If TempRecProduit.Nom.ToLower.Contains("peluche") Or TempRecProduit.Nom.ToLower.Contains("plush") Then
                    TempProductTypeValue = "Peluche"
                End If
                If TempRecProduit.Nom.ToLower.Contains("poster") Then
                    TempProductTypeValue = "Poster"
                End If
                If TempRecProduit.Nom.ToLower.Contains("statue") Then
                    TempProductTypeValue = "Statuette"
                End If
                If TempRecProduit.Nom.ToLower.Contains("porte-clé") Then
                    TempProductTypeValue = "Porte-clés"
                End If
                If TempRecProduit.Nom.ToLower.Contains("banque") Then
                    TempProductTypeValue = "Banque"
                End If
                If TempRecProduit.Nom.ToLower.Contains("chandail") Then
                    TempProductTypeValue = "Chandail"
                End If
                If TempRecProduit.Nom.ToLower.Contains("bobble") Then
                    TempProductTypeValue = "Bobble-Head"
                End If

                ' Any of the card pack keywords overrides the earlier keyword types with the
                ' collectible card game type.
                If TempRecProduit.Nom.ToLower.Contains("booster") Or TempRecProduit.Nom.ToLower.Contains("starter deck") Or TempRecProduit.Nom.ToLower.Contains("theme deck") Or TempRecProduit.Nom.ToLower.Contains("intro pack") Or TempRecProduit.Nom.ToLower.Contains("fat pack") Then
                    TempProductTypeValue = "Cartes de jeu à collectionner"
                End If

#Region "CCG Format"
                Dim TempCCGFormatValue As String
                TempCCGFormatValue = ""
                ' The CCG format follows the same last-match rule, tested in the order booster,
                ' starter deck, intro pack, fat pack, theme deck. A name containing both "booster"
                ' and "theme deck" therefore gets Theme Deck.
                If TempRecProduit.Nom.ToLower.Contains("booster") Then
                    TempCCGFormatValue = "Booster"
                End If
                If TempRecProduit.Nom.ToLower.Contains("starter deck") Then
                    TempCCGFormatValue = "Starter Deck"
                End If
                If TempRecProduit.Nom.ToLower.Contains("intro pack") Then
                    TempCCGFormatValue = "Intro Pack"
                End If
                If TempRecProduit.Nom.ToLower.Contains("fat pack") Then
                    TempCCGFormatValue = "Fat Pack"
                End If
                If TempRecProduit.Nom.ToLower.Contains("theme deck") Then
                    TempCCGFormatValue = "Theme Deck"
                End If

                If Not TempCCGFormatValue = "" Then
                    Dim TempCCGFormatProp As PropertyValueClass = Nothing
                    TempCCGFormatProp = Prg.DB.GetNewPropertyValue
                    TempCCGFormatProp.Name.Clear()
                    TempCCGFormatProp.Name.Add("CJC - Format")
                    TempCCGFormatProp.Name.Add("CCG - Format")
                    TempCCGFormatProp.Definition = CCGFormatProperty
                    TempCCGFormatProp.Value = TempCCGFormatValue
                    NewProduct.PropertyValues.Add(TempCCGFormatProp)
                End If
#End Region

                ' These checks come after all keyword rules. The book flag overrides any keyword
                ' type, and the two section names override even the book flag.
                If TempRecProduit.Livre Then
                    TempProductTypeValue = "Livre"
                End If

                If OldSections.Item(TempRecProduit.SectionPtr - 1).Nom.ToLower = "autoart" Then
                    TempProductTypeValue = "Modèle réduit"
                End If

                If OldSections.Item(TempRecProduit.SectionPtr - 1).Nom.ToLower = "cartes - accessoires" Then
                    TempProductTypeValue = "Accessoire pour cartes"
                End If

                If Not TempProductTypeValue = "" Then
                    Dim TempProductTypeProp As PropertyValueClass = Nothing
                    TempProductTypeProp = Prg.DB.GetNewPropertyValue
                    TempProductTypeProp.Name.Clear()
                    TempProductTypeProp.Name.Add("Type de produit")
                    TempProductTypeProp.Name.Add("Product type")
                    TempProductTypeProp.Definition = ProductTypeProperty
                    TempProductTypeProp.Value = TempProductTypeValue
                    ' The value is added to the choice list only if it is not already there, so
                    ' each value appears once.
                    If Not ProductTypeProperty.PossibleValues.Contains(TempProductTypeValue) Then
                        ProductTypeProperty.PossibleValues.Add(TempProductTypeValue)
                    End If
                    NewProduct.PropertyValues.Add(TempProductTypeProp)
                End If

                ' The make comes from case-sensitive substrings of the name, again with the last
                ' match winning in test order. A name containing both "Ford" and "Porsche" ends as
                ' Porsche. "Corvette" maps to Chevrolet and "VW" to Volkswagen.
                Dim TempMake As String
                TempMake = ""
                If TempRecProduit.Nom.Contains("Alfa Romeo") Then
                    TempMake = "Alfa Romeo"
                End If

                If TempRecProduit.Nom.Contains("Audi") Then
                    TempMake = "Audi"
                End If

                If TempRecProduit.Nom.Contains("BMW") Then
                    TempMake = "BMW"
                End If

                If TempRecProduit.Nom.Contains("Chevrolet") Or TempRecProduit.Nom.Contains("Corvette") Then
                    TempMake = "Chevrolet"
                End If
                If TempRecProduit.Nom.Contains("Cadillac") Then
                    TempMake = "Cadillac"
                End If
                If TempRecProduit.Nom.Contains("Chrysler") Then
                    TempMake = "Chrysler"
                End If
                If TempRecProduit.Nom.Contains("Dodge") Then
                    TempMake = "Dodge"
                End If
                If TempRecProduit.Nom.Contains("Ford") Then
                    TempMake = "Ford"
                End If
                If TempRecProduit.Nom.Contains("Honda") Then
                    TempMake = "Honda"
                End If
                If TempRecProduit.Nom.Contains("Jaguar") Then
                    TempMake = "Jaguar"
                End If
                If TempRecProduit.Nom.Contains("Lamborghini") Then
                    TempMake = "Lamborghini"
                End If
                If TempRecProduit.Nom.Contains("Lancia Fulvia") Then
                    TempMake = "Lancia Fulvia"
                End If
                If TempRecProduit.Nom.Contains("Lexus") Then
                    TempMake = "Lexus"
                End If
                If TempRecProduit.Nom.Contains("Lotus") Then
                    TempMake = "Lotus"
                End If
                If TempRecProduit.Nom.Contains("Mazda") Then
                    TempMake = "Mazda"
                End If

                If TempRecProduit.Nom.Contains("Mercedes-Benz") Then
                    TempMake = "Mercedes-Benz"
                End If

                If TempRecProduit.Nom.Contains("MGB") Then
                    TempMake = "MGB"
                End If

                If TempRecProduit.Nom.Contains("Mitsubishi") Then
                    TempMake = "Mitsubishi"
                End If
                If TempRecProduit.Nom.Contains("Nissan") Then
                    TempMake = "Nissan"
                End If
                If TempRecProduit.Nom.Contains("Panoz") Then
                    TempMake = "Panoz"
                End If
                If TempRecProduit.Nom.Contains("Porsche") Then
                    TempMake = "Porsche"
                End If
                If TempRecProduit.Nom.Contains("Saleen") Then
                    TempMake = "Saleen"
                End If
                If TempRecProduit.Nom.Contains("Subaru") Then
                    TempMake = "Subaru"
                End If
                If TempRecProduit.Nom.Contains("Suzuki") Then
                    TempMake = "Suzuki"
                End If
                If TempRecProduit.Nom.Contains("Toyota") Then
                    TempMake = "Toyota"
                End If
                If TempRecProduit.Nom.Contains("VW") Then
                    TempMake = "Volkswagen"
                End If

                If Not TempMake = "" Then
                    Dim TempMakeProp As PropertyValueClass = Nothing
                    TempMakeProp = Prg.DB.GetNewPropertyValue
                    TempMakeProp.Name.Clear()
                    TempMakeProp.Name.Add("Marque")
                    TempMakeProp.Name.Add("Make")
                    TempMakeProp.Definition = MakeProperty
                    TempMakeProp.Value = TempMake
                    If Not MakeProperty.PossibleValues.Contains(TempMake) Then
                        MakeProperty.PossibleValues.Add(TempMake)
                    End If
                    NewProduct.PropertyValues.Add(TempMakeProp)
                End If

                ' For the four listed inch heights, Val reads the leading digits and stops at the
                ' inch mark, so 12" gives a height of 12, stored as non-metric.
                If TempRecProduit.Dimensions = "18""" Or TempRecProduit.Dimensions = "12""" Or TempRecProduit.Dimensions = "8""" Or TempRecProduit.Dimensions = "7""" Then
                    NewProduct.Dimensions.Height = Val(TempRecProduit.Dimensions)
                    NewProduct.Dimensions.IsMetric = False
                End If
                ' Scale strings from the listed set are stored unchanged as scale values. Other
                ' Dimensions values are not carried over.
                If TempRecProduit.Dimensions = "1:18" Or TempRecProduit.Dimensions = "1:43" Or TempRecProduit.Dimensions = "1:64" Or TempRecProduit.Dimensions = "1:12" Or TempRecProduit.Dimensions = "1:10" Or TempRecProduit.Dimensions = "1:6" Then
                    Dim TempDimensionValue As PropertyValueClass = Nothing
                    TempDimensionValue = Prg.DB.GetNewPropertyValue
                    TempDimensionValue.Name.Clear()
                    TempDimensionValue.Name.Add("Échelle")
                    TempDimensionValue.Name.Add("Scale")
                    TempDimensionValue.Definition = ScaleProperty
                    TempDimensionValue.Value = TempRecProduit.Dimensions
                    NewProduct.PropertyValues.Add(TempDimensionValue)
                End If

                ' A description starting with the reduced-price marker holds the former price on
                ' its second line, so it must contain at least one line break. Splitting on
                ' carriage return leaves that line with a leading line feed, which Val skips.
                ' After the "Était" prefix and the dollar sign are removed, "Était 20$" reads as
                ' 20. With a record price of 15, the product price becomes 20 and the discount
                ' value is the absolute difference, 5.
                If NewProduct.Description(0).StartsWith("Prix réduit!") Then
                    Dim NewDiscount As DiscountClass
                    NewDiscount = Prg.DB.GetNewDiscount()
                    Dim OldeValue As String
                    OldeValue = ""
                    OldeValue = NewProduct.Description(0)
                    OldeValue = OldeValue.Split(Chr(13))(1)
                    OldeValue = OldeValue.Replace("Était ", "")
                    OldeValue = OldeValue.Replace("était ", "")
                    OldeValue = OldeValue.Replace("$", "")
                    Dim OldPrice As Decimal
                    OldPrice = NewProduct.Price.Price
                    NewProduct.Price.Price = Val(OldeValue).ToString
                    NewDiscount.DiscountType = 1
                    NewDiscount.Value = Math.Abs(OldPrice - NewProduct.Price.Price)
                    NewProduct.Price.Discount = NewDiscount
                End If

                ' Each of the twenty cost slots holding a positive cost becomes a CostClass with
                ' that cost and the quantity from the same slot. Empty slots are skipped.
                For J = 0 To TempRecProduit.CoutantQte.Count - 1
                    If TempRecProduit.Coutant(J) > 0 Then
                        Dim NewCost As CostClass
                        NewCost = Prg.DB.GetNewCost
                        NewCost.Price = TempRecProduit.Coutant(J)
                        NewCost.Quantity = TempRecProduit.CoutantQte(J)
                        NewProduct.Costs.Add(NewCost)
                    End If
                Next

                ' Six availability digits are split into the first four and the last two with a
                ' slash between, as in YYYY/MM. Six zeros leave ReleaseDate unset.
                If TempRecProduit.Availability <> "000000" Then
                    NewProduct.ReleaseDate = TempRecProduit.Availability.Substring(0, 4) & "/" & TempRecProduit.Availability.Substring(4, 2)
                End If
                ' Eight digits become a YYYY/MM/DD string, which is converted to a Date on
                ' assignment. All zeros give both dates the midnight literal, whose date part is
                ' the Date type's default.
                If TempRecProduit.DateAjout <> "00000000" Then
                    NewProduct.DateCreated = TempRecProduit.DateAjout.Substring(0, 4) & "/" & TempRecProduit.DateAjout.Substring(4, 2) & "/" & TempRecProduit.DateAjout.Substring(6, 2)
                    NewProduct.DateModified = TempRecProduit.DateAjout.Substring(0, 4) & "/" & TempRecProduit.DateAjout.Substring(4, 2) & "/" & TempRecProduit.DateAjout.Substring(6, 2)
                Else
                    NewProduct.DateCreated = #12:00:00 AM#
                    NewProduct.DateModified = #12:00:00 AM#
                End If

                ' The product goes into the business list and into NewProducts under its one-based
                ' record number. Keys cannot repeat, since each record index is visited once.
                Prg.DB.Business.Products.Add(NewProduct)
                NewProducts.Add(NewProduct, (I + 1).ToString)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the person list. Sales reps' persons are re-added first with fresh IDs. Then one
    ''' person is created for each customer with purchases or a reservation quantity, with notes,
    ''' address, phone, email, website and invoice numbers taken from the record.
    ''' </summary>
    Private Sub ProcessOldDataPeople()
        Dim I As Integer
        Dim NewPerson As PersonClass
        Dim NewAddress As AddressClass
        Dim NewPhone As ContactPhoneClass
        Dim NewEmail As ContactEmailClass
        Dim NewWebsite As ContactWebSiteClass

        Dim TempCustomer As RecOldCustomer

        Dim ActivePerson As Boolean

        ' The list and the counter are replaced, so persons from an earlier run are dropped. With
        ' two sales reps, the IDs become E1 and E2.
        Prg.DB.Business.Persons = New List(Of PersonClass)
        Prg.DB.Business.PersonIDCount = 0

        For Each TempSalesRep As SalesRepClass In Prg.DB.Business.SalesReps
            Prg.DB.Business.PersonIDCount += 1
            TempSalesRep.Person.ID = "E" & Prg.DB.Business.PersonIDCount.ToString
            Prg.DB.Business.Persons.Add(TempSalesRep.Person)
        Next

        I = 0

        Do Until I > OldCustomers.Count - 1
            TempCustomer = OldCustomers.Item(I)

            ActivePerson = False

            If TempCustomer.Achats <> "" Or TempCustomer.QteReservation <> "" Then

                ActivePerson = True

            End If


            If ActivePerson Then
                NewPerson = Prg.DB.GetNewPerson()
                ' The customer's one-based position in the text file.
                NewPerson.OldImportNumber = I + 1

                NewPerson.Name = TempCustomer.Name

                ' The notes keep the old notes and append the whole old address under a label,
                ' both with bars turned into line breaks. The full address text is thus preserved
                ' even where the parsing below captures only part of it.
                NewPerson.Notes = TempCustomer.Notes.Replace("|", vbNewLine) & vbNewLine & "Addresse (ancien gestionnaire): " & vbNewLine & TempCustomer.Address.Replace("|", vbNewLine)

                If TempCustomer.Address.Trim <> "" Then
                    NewAddress = Prg.DB.GetNewAddress()
                    NewAddress.Description = "Maison?"

                    Dim TempAddressParts() As String
                    ' The first bar-separated part is the street. The city is the text before the
                    ' first comma of the second part, so "A|B, C" gives street "A" and city "B".
                    ' The same address serves as both the shipping and the billing address.
                    TempAddressParts = TempCustomer.Address.Split("|")
                    NewAddress.Name = NewPerson.Name
                    NewAddress.Street = TempAddressParts(0)
                    If TempAddressParts.Count > 1 Then
                        If TempAddressParts(1).Contains(",") Then
                            NewAddress.City = TempAddressParts(1).Substring(0, TempAddressParts(1).IndexOf(",")).Trim
                        End If
                    End If

                    NewPerson.Addresses.Add(NewAddress)
                    NewPerson.ShippingAddress = NewAddress
                    NewPerson.BillingAddress = NewAddress
                End If

                If Not TempCustomer.Phone = "" Then
                    NewPhone = Prg.DB.GetNewContactPhone()
                    NewPhone.Description = "Maison?"
                    NewPhone.Phone = TempCustomer.Phone
                    NewPerson.Phones.Add(NewPhone)
                End If

                If Not TempCustomer.Email = "" Then
                    NewEmail = Prg.DB.GetNewContactEmail()
                    NewEmail.Description = "Maison?"
                    NewEmail.Email = TempCustomer.Email
                    NewPerson.Emails.Add(NewEmail)
                End If

                If Not TempCustomer.Web = "" Then
                    NewWebsite = Prg.DB.GetNewContactWebSite()
                    NewWebsite.Description = "Maison?"
                    NewWebsite.Address = TempCustomer.Web
                    NewPerson.WebSites.Add(NewWebsite)
                End If

                If Not TempCustomer.Achats = "" Then
                    Dim TempInvoicesNumbers() As String
                    ' Achats ends with a bar, so the last character is dropped before splitting:
                    ' "1|2|" yields "1" and "2". A value without the trailing bar would lose its
                    ' last character.
                    TempInvoicesNumbers = TempCustomer.Achats.Substring(0, TempCustomer.Achats.Length - 1).Split("|")
                    For Each TempInvoiceNumber As String In TempInvoicesNumbers
                        NewPerson.Invoices.Add(TempInvoiceNumber)
                    Next
                End If

                Prg.DB.Business.Persons.Add(NewPerson)
            End If

            I = I + 1
        Loop


    End Sub

    ''' <summary>
    ''' Attaches each queued picture to its product. The file is read whole and passed to the
    ''' database with the product's WorkUID, the "Pictures" group and the jpg extension. Import
    ''' calls this after SaveDB, and progress is reported as files done over files queued.
    ''' </summary>
    Private Sub ProcessFiles()

        MsgBox("Starting files processing")

        Dim TempCollection As Collection = Nothing
        Dim I As Integer
        I = 0
        For Each TempCollection In FilesToAdd
            Dim TempWorkUID As Long = 0
            Dim TempFileFullPath As String = ""
            TempWorkUID = TempCollection.Item("WorkUID")
            TempFileFullPath = TempCollection.Item("File")

            Dim TempBinaryFile As String = ""
            TempBinaryFile = General.LoadBinaryFile(TempFileFullPath)
            Prg.DB.AddFileToObject(TempWorkUID, "Pictures", TempBinaryFile, "jpg", "")

            I = I + 1

            RaiseEvent ProcessingPercent((I) / (FilesToAdd.Count) * 100)
        Next

        MsgBox("Ended files processing")

    End Sub

    ''' <summary>
    ''' Full catalogue import. The definitions are created first, because the manufacturer and
    ''' material loaders fill their choice lists. They are added to the business only after products
    ''' and persons are processed, so their choice lists are complete. The database is saved before
    ''' pictures are attached, and CleanDB runs last.
    ''' </summary>
    Public Sub Import(ByVal TempPath As String)
        AddNewPropertyDefinitions()

        LoadManufacturers(TempPath)
        LoadLocations(TempPath)
        LoadSuppliers(TempPath)
        LoadMaterials(TempPath)
        LoadDescriptions(TempPath)

        LoadCustomers(TempPath)

        LoadProducts(TempPath)

        ' Sections must be loaded before ProcessOldDataProducts, which builds picture paths,
        ' series values and type rules from each product's section.
        LoadSections(TempPath)

        ProcessOldDataProducts(TempPath)
        ProcessOldDataPeople()

        Prg.DB.Business.PropertyDefinitions.Add(ManufacturerProperty)
        Prg.DB.Business.PropertyDefinitions.Add(ScaleProperty)
        Prg.DB.Business.PropertyDefinitions.Add(MakeProperty)
        Prg.DB.Business.PropertyDefinitions.Add(ProductTypeProperty)
        Prg.DB.Business.PropertyDefinitions.Add(SeriesProperty)
        Prg.DB.Business.PropertyDefinitions.Add(BookTypeProperty)
        Prg.DB.Business.PropertyDefinitions.Add(CCGFormatProperty)
        Prg.DB.Business.PropertyDefinitions.Add(MaterialProperty)
        Prg.DB.Business.PropertyDefinitions.Add(LimitedProperty)

        Prg.DB.SaveDB(False)

        ProcessFiles()

        Prg.DB.CleanDB()

    End Sub

    ''' <summary>
    ''' Imports only customers into persons. It needs no property definitions and ends with the same
    ''' cleanup as Import.
    ''' </summary>
    Public Sub ImportClients(ByVal TempPath As String)

        LoadCustomers(TempPath)
        ProcessOldDataPeople()

        Prg.DB.CleanDB()

    End Sub

    ''' <summary>
    ''' Mirrors each year's purchase scan folder from the fixed source folder into the data folder.
    ''' Files missing in the target are copied, never overwritten. Target files with no source
    ''' counterpart are deleted, and both counts are shown at the end. The source must have a folder
    ''' for every year in the range, since each one is listed with GetFiles.
    ''' </summary>
    Private Sub ImportAchatsFiles()
        Dim I As Integer
        Dim SourceFilesPath As String = "Z:\Backups\Business 3.0\Valise\Data\Achats\"
        Dim TargetFilesPath As String
        Dim NewFile As FileClass
        Dim TempString As String

        If Not IO.Directory.Exists(Prg.Settings.DataPath & "Files\Purchases\") Then
            IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files\Purchases\")
        End If

        Dim TempYearTo As Integer
        Dim TempYearFrom As Integer
        TempYearFrom = 2004
        TempYearTo = Now.Year

        Dim F As Integer
        F = 0

        For I = TempYearFrom To TempYearTo
            If Not IO.Directory.Exists(Prg.Settings.DataPath & "Files\Purchases\" & I.ToString & "\") Then
                IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files\Purchases\" & I.ToString & "\")
            End If

            For Each File As String In IO.Directory.GetFiles(SourceFilesPath & I.ToString & "\")
                TargetFilesPath = ""
                TargetFilesPath = Prg.Settings.DataPath & "Files\Purchases\" & I.ToString & "\" & General.GetFileName(File)
                NewFile = New DBClasses.FileClass
                If Not IO.File.Exists(TargetFilesPath) Then
                    IO.File.Copy(File, TargetFilesPath)
                    F = F + 1
                End If
            Next
        Next

        Dim TempFileNumberDeleted As Integer
        TempFileNumberDeleted = 0

        ' The delete pass runs after all copies, so it removes only files whose name is absent
        ' from the same year's source folder.
        For I = TempYearFrom To TempYearTo
            For Each File As String In IO.Directory.GetFiles(Prg.Settings.DataPath & "Files\Purchases\" & I.ToString & "\")
                Dim TempFileName As String
                TempFileName = ""
                TempFileName = General.GetFileName(File)
                If Not IO.File.Exists(SourceFilesPath & I.ToString & "\" & TempFileName) Then
                    TempFileNumberDeleted = TempFileNumberDeleted + 1
                    IO.File.Delete(File)
                End If
            Next
        Next

        TempString = ""
        TempString = "Files copied: " & F.ToString
        TempString = TempString & vbNewLine & "Files deleted: " & TempFileNumberDeleted.ToString
        MsgBox(TempString)

    End Sub

    ''' <summary>
    ''' Rebuilds the purchase database from the old purchase files. It needs products from an
    ''' earlier Import, which carry OldImportNumber, and suppliers whose names match the supplier
    ''' file, as ImportOldSuppliers creates. Each purchase gets a new sequential ID, its date,
    ''' category, supplier and amounts, its taxes, the products linked through the reception chain
    ''' and its scan file names. It is then saved with index fields.
    ''' </summary>
    Public Sub ImportAchats(ByVal TempPath As String)
        Dim NewPurchase As PurchaseClass
        Dim OldProductsReference As New Generic.Dictionary(Of Integer, ProductClass)

        ' Maps OldImportNumber to product. A product whose number is 0 is left out of the map, and
        ' Add throws if two products share a number.
        For Each NewProduct As ProductClass In Prg.DB.Business.Products
            If NewProduct.OldImportNumber <> 0 Then
                OldProductsReference.Add(NewProduct.OldImportNumber, NewProduct)
            End If
        Next

        Dim TempNotFoundOldRecordIndex As List(Of String)
        TempNotFoundOldRecordIndex = New List(Of String)

        LoadReceptions(TempPath)

        Prg.DB.Business.PurchaseIDCount = 0

        'Import files
        ImportAchatsFiles()

        LoadAchatCategories(TempPath)
        LoadAchats(TempPath)

        ' The purchase store is cleared and its file erased, and PurchaseIDCount was reset above,
        ' so IDs restart at U1. The ContainsKey test below can only skip an ID already saved in
        ' this same run.
        Prg.DB.DBPurchases.ClearDB()
        Prg.DB.DBPurchases.EraseDBFile()

        Dim PurchasesList As List(Of PurchaseClass)
        Dim InvoiceDBFields As List(Of String)
        PurchasesList = New List(Of PurchaseClass)
        InvoiceDBFields = New List(Of String)

        Dim TempYearFrom As Integer
        Dim TempYearTo As Integer

        TempYearFrom = 2004
        TempYearTo = Val(Format(Now, "yyyy"))

        For Each TempRecAchat As RecAchat In OldAchats
            Dim TempSupplier As String
            TempSupplier = ""
            ' Fournisseur is one-based in OldSuppliers. The supplier is then found by name in the
            ' business, and its ID becomes the purchase's SupplierID. A name missing from the
            ' business leaves NewSupplier as Nothing.
            TempSupplier = OldSuppliers.Item(TempRecAchat.Fournisseur - 1)
            Dim NewSupplier As SupplierClass
            NewSupplier = Nothing
            NewSupplier = General.FindObjectInObjectList(Prg.DB.Business.Suppliers, "Name", TempSupplier, True)


            Dim TempMD5Supplier As String
            TempMD5Supplier = ""
            TempMD5Supplier = NewSupplier.ID

            Dim TempMD5InvoiceNumber As String
            TempMD5InvoiceNumber = General.GetChecksum(TempRecAchat.FactureNo.TrimEnd).ToString

            NewPurchase = New PurchaseClass

            Prg.DB.Business.PurchaseIDCount += 1
            NewPurchase.ID = "U" & Prg.DB.Business.PurchaseIDCount.ToString

            Dim TempUIDinDB As String
            TempUIDinDB = ""
            TempUIDinDB = NewPurchase.ID
            If Not Prg.DB.DBPurchases.Index.ContainsKey(TempUIDinDB) Then

                ' _Date is read by position as a four-digit year, a two-digit month and a
                ' two-digit day.
                NewPurchase.InvoiceDate = New Date(Val(TempRecAchat._Date.Substring(0, 4)), Val(TempRecAchat._Date.Substring(4, 2)), Val(TempRecAchat._Date.Substring(6, 2)))

                ' Categorie is a one-based position in the category list.
                NewPurchase.Category = OldAchatCategories(TempRecAchat.Categorie - 1)
                NewPurchase.SupplierID = TempMD5Supplier
                NewPurchase.SupplierName = NewSupplier.Name
                NewPurchase.Amount = TempRecAchat.Montant
                NewPurchase.InvoiceNumber = TempRecAchat.FactureNo.TrimEnd
                NewPurchase.Notes = TempRecAchat.Notes.TrimEnd
                NewPurchase.ShippingHandling = TempRecAchat.Frais
                NewPurchase.OtherFees = 0
                NewPurchase.Taxes = New List(Of InvoiceTaxItemClass)

                Dim NewRecordReference As RecReception
                NewRecordReference = Nothing

                ' Reception details are linked whenever Reception is set. Reception is a one-based
                ' position in the list for ReceptionAnnee.
                If TempRecAchat.Reception <> 0 Then
                    NewRecordReference = OldReceptions.Item(TempRecAchat.ReceptionAnnee).Item(TempRecAchat.Reception - 1)

                    ' Only codes 2, 3 and 4 set a currency name. Any other code leaves
                    ' CurrencyName at its class default.
                    Select Case NewRecordReference.Monnaie
                        Case 2
                            NewPurchase.CurrencyName = "US"
                        Case 3
                            NewPurchase.CurrencyName = "Yen"
                        Case 4
                            NewPurchase.CurrencyName = "Euro"
                    End Select

                    ' The detail chain starts at PTR and follows _Next within the same year's list
                    ' until it reaches 0. For example, if PTR is 3, record 3 has _Next 7 and
                    ' record 7 has _Next 0, then records 3 and 7 are collected in that order.
                    If NewRecordReference.PTR <> 0 Then
                        Dim TempCurrentRecord As RecReceptionDetails
                        Dim TempCurrentRecordList As List(Of RecReceptionDetails)

                        TempCurrentRecordList = New List(Of RecReceptionDetails)

                        TempCurrentRecord = OldReceptionsDetails(TempRecAchat.ReceptionAnnee).Item(NewRecordReference.PTR - 1)
                        TempCurrentRecordList.Add(TempCurrentRecord)
                        Do Until TempCurrentRecord._Next = 0
                            TempCurrentRecord = OldReceptionsDetails(TempRecAchat.ReceptionAnnee).Item(TempCurrentRecord._Next - 1)
                            TempCurrentRecordList.Add(TempCurrentRecord)
                        Loop

                        Dim NewProduct As ProductClass
                        Dim NewLink As PurchasedProductClass
                        Dim NewSellingInfo As PurchasedProductSellingInfosClass
                        Dim CurrentProductList As List(Of ProductClass)
                        CurrentProductList = New List(Of ProductClass)

                        For Each TempCurrentRecord In TempCurrentRecordList
                            If TempCurrentRecord.ProduitNo <> 0 Then
                                ' ProduitNo - 1 matches OldImportNumber, the zero-based record
                                ' index. Detail lines with no imported product have their names
                                ' collected instead.
                                If OldProductsReference.ContainsKey(TempCurrentRecord.ProduitNo - 1) Then
                                    NewProduct = Nothing

                                    NewProduct = OldProductsReference.Item(TempCurrentRecord.ProduitNo - 1)

                                    CurrentProductList.Add(NewProduct)

                                    NewLink = New PurchasedProductClass
                                    NewLink.ProductID = NewProduct.ID
                                    NewLink.Name = NewProduct.Name.Item(0)
                                    ' Each link copies the quantity, the units, the cost in local
                                    ' currency and the cost in the seller's currency. It also gets
                                    ' one selling info of quantity 1 at the detail's selling
                                    ' price.
                                    NewLink.Quantity = TempCurrentRecord.Qte
                                    NewLink.Units = TempCurrentRecord.Unites
                                    NewLink.Cost = TempCurrentRecord.CoutCAD
                                    NewLink.SellerCurrencyCost = TempCurrentRecord.CoutCaisse

                                    NewSellingInfo = New PurchasedProductSellingInfosClass
                                    NewSellingInfo.Quantity = 1
                                    NewSellingInfo.Price = TempCurrentRecord.Vendant
                                    NewLink.SellingInfos.Add(NewSellingInfo)

                                    NewPurchase.PurchasedProducts.Add(NewLink)
                                Else
                                    TempNotFoundOldRecordIndex.Add(TempCurrentRecord.Nom)
                                End If
                            End If
                        Next
                    End If
                End If

                ' TPS is recorded when it is non-zero, and TVQ only inside that test, so a
                ' purchase with zero TPS gets no tax items at all.
                If Not TempRecAchat.TPS = 0 Then
                    Dim TaxItem1 As InvoiceTaxItemClass = New InvoiceTaxItemClass
                    TaxItem1.Amount = TempRecAchat.TPS
                    TaxItem1.Description = "TPS"
                    NewPurchase.Taxes.Add(TaxItem1)

                    If Not TempRecAchat.TVQ = 0 Then
                        Dim TaxItem2 As InvoiceTaxItemClass = New InvoiceTaxItemClass
                        TaxItem2.Amount = TempRecAchat.TVQ
                        TaxItem2.Description = "TVQ"
                        NewPurchase.Taxes.Add(TaxItem2)
                    End If
                End If

                NewPurchase.FileNames = New List(Of String)

                ' Image is a one-based position in the image list of the purchase date's year, and
                ' the chain continues through _Next until 0. Each file name is stored relative to
                ' the purchase folder as the year, a backslash and the trimmed name. A missing
                ' file only shows a message, and its name is still kept.
                If TempRecAchat.Image > 0 Then
                    Dim CurrentImageRec As RecAchatImage
                    CurrentImageRec = OldAchatsImages.Item(Val(TempRecAchat._Date.Substring(0, 4))).Item(TempRecAchat.Image - 1)
                    Dim NewImageFileName As String
                    NewImageFileName = ""
                    NewImageFileName = TempRecAchat._Date.Substring(0, 4) & "\" & CurrentImageRec.File.TrimEnd
                    NewPurchase.FileNames.Add(NewImageFileName)

                    If Not IO.File.Exists(Prg.Settings.DataPath & "Files\Purchases\" & NewImageFileName) Then
                        MsgBox("File not found: " & Prg.Settings.DataPath & "Files\Purchases\" & NewImageFileName & vbNewLine & " in purchase: " & NewPurchase.InvoiceDate & " " & NewPurchase.InvoiceNumber & " " & NewPurchase.SupplierName)
                    End If
                    Do Until CurrentImageRec._Next = 0
                        CurrentImageRec = OldAchatsImages.Item(Val(TempRecAchat._Date.Substring(0, 4))).Item(CurrentImageRec._Next - 1)
                        NewImageFileName = ""
                        NewImageFileName = TempRecAchat._Date.Substring(0, 4) & "\" & CurrentImageRec.File.TrimEnd
                        NewPurchase.FileNames.Add(NewImageFileName)

                        If Not IO.File.Exists(Prg.Settings.DataPath & "Files\Purchases\" & NewImageFileName) Then
                            MsgBox("File not found: " & Prg.Settings.DataPath & "Files\Purchases\" & NewImageFileName & vbNewLine & " in purchase: " & NewPurchase.InvoiceDate & " " & NewPurchase.InvoiceNumber & " " & NewPurchase.SupplierName)
                        End If

                    Loop

                End If

                ' The index fields saved with the record are year, month, day, invoice number,
                ' supplier ID and category, in that order. The listed properties are excluded from
                ' the stored object.
                Dim DBFields As New List(Of String)
                DBFields.Add(NewPurchase.InvoiceDate.Year.ToString)
                DBFields.Add(NewPurchase.InvoiceDate.Month.ToString)
                DBFields.Add(NewPurchase.InvoiceDate.Day.ToString)
                DBFields.Add(NewPurchase.InvoiceNumber)
                DBFields.Add(NewPurchase.SupplierID)
                DBFields.Add(NewPurchase.Category)
                Prg.DB.DBPurchases.SaveRecord(TempUIDinDB, NewPurchase, {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(DBFields))

            End If

        Next

        ' The business, which now holds the updated PurchaseIDCount, is marked modified before the
        ' save.
        Prg.DB.Business.Modified = True

        Prg.DB.SaveDB()
    End Sub

    ''' <summary>
    ''' Rebuilds the invoice database from the yearly sales files. These are read as one list of
    ''' lines and parsed as a sequence of invoices, each a header followed by commands up to an end
    ''' marker. Customers are matched through the customer file, products through OldImportNumber,
    ''' and payment modes through the payment mode file.
    ''' </summary>
    Public Sub ImportInvoices(ByVal TempPath As String)
        Dim TempInvoices As List(Of InvoiceClass)

        LoadCustomers(TempPath)

        Dim TempCustomersInvoices As New Collection
        Dim TempCustomersAddresses As New Collection
        Dim TempCustomerNumber As Integer = 0

        ' Each invoice number in a customer's Achats is mapped to a key made of name, phone and
        ' email run together, and to the address with bars turned into line breaks. Collection.Add
        ' throws if the same invoice number appears under two customers.
        For Each TempCustomer As RecOldCustomer In OldCustomers
            Dim TempCustomerInvoices() As String

            TempCustomerNumber = TempCustomerNumber + 1

            If Not TempCustomer.Achats = "" Then
                TempCustomerInvoices = TempCustomer.Achats.Split("|")
                For K As Integer = 0 To TempCustomerInvoices.Count - 1
                    Dim TempInvoiceNumber As String
                    TempInvoiceNumber = ""
                    TempInvoiceNumber = TempCustomerInvoices(K)
                    If Not TempInvoiceNumber = "" Then
                        TempCustomersInvoices.Add(TempCustomer.Name & TempCustomer.Phone & TempCustomer.Email, TempInvoiceNumber)
                        TempCustomersAddresses.Add(TempCustomer.Address.Replace("|", vbNewLine), TempInvoiceNumber)
                    End If
                Next
            End If

        Next

        Dim TempProducts As New Collection
        ' Products are keyed by OldImportNumber as text, so a ProduitPtr line can be looked up
        ' directly. Products with number 0 are left out.
        For Each TempProduct As ProductClass In Prg.DB.Business.Products
            If TempProduct.OldImportNumber <> 0 Then
                TempProducts.Add(TempProduct, TempProduct.OldImportNumber.ToString)

            End If
        Next


        TempInvoices = New List(Of InvoiceClass)

        Dim TempFolderPath As String = ""
        TempFolderPath = TempPath & "Factures\"

        Dim FileNames As List(Of String)
        FileNames = New List(Of String)
        Dim TempSellerReference As New Collection

        Dim TempVendeurs As New List(Of String)
        Dim TempYearFrom, TempYearTo, I As Integer
        General.LoadListFromFile(TempPath & "ModesPaiement.txt", TempVendeurs)
        TempYearFrom = 2004
        TempYearTo = Val(Format(Now, "yyyy"))
        ' All year files are appended into one list in year order, so parsing runs across year
        ' boundaries as a single stream.
        For I = TempYearFrom To TempYearTo
            General.LoadListFromFile(TempFolderPath & I.ToString & ".txt", FileNames)
        Next

        Prg.DB.DBInvoices.EraseDBFile()

        Prg.DB.DBInvoices.ClearDB()

        I = 0

        Dim TempNotFoundOldRecordIndex As New Collection


        Dim OldDescriptionsList As New List(Of String)
        Dim OldPTRItem As InvoiceProductItemClass
        OldPTRItem = Nothing
        Do Until I > FileNames.Count - 1
            Dim TempInvoice As InvoiceClass
            ' An invoice starts with a line of "File:" followed by its number. The text before the
            ' first hyphen of that number holds the date as eight digits: year, month and day.
            If FileNames.Item(I).StartsWith("File:") Then
                TempInvoice = New InvoiceClass

                Dim TempDate As Date
                TempDate = Nothing
                Dim TempIndex As String = ""
                Dim TempDateReference As String = ""
                TempIndex = FileNames.Item(I).Substring(FileNames.Item(I).IndexOf(":") + 1)

                Dim TempPerson As PersonClass
                Dim TempAddress As String
                Dim TempPhone As String
                Dim TempEmail As String
                Dim TempCustomer As String
                TempCustomer = ""
                If TempCustomersInvoices.Contains(TempIndex) Then
                    TempPerson = Nothing

                    TempCustomer = TempCustomersInvoices.Item(TempIndex)

                    ' The customer key is compared with each person's name, first phone and first
                    ' email run together, and the last match wins. There must be a match, because
                    ' TempPerson is used right after the loop. Every customer named in the files
                    ' must therefore have been imported as an active person.
                    For Each NewSelectedPerson As PersonClass In Prg.DB.Business.Persons

                        TempAddress = ""
                        TempPhone = ""
                        TempEmail = ""
                        TempAddress = NewSelectedPerson.Name
                        If NewSelectedPerson.Phones.Count > 0 Then
                            TempPhone = NewSelectedPerson.Phones.Item(0).Phone
                        End If
                        If NewSelectedPerson.Emails.Count > 0 Then
                            TempEmail = NewSelectedPerson.Emails.Item(0).Email
                        End If
                        If TempAddress & TempPhone & TempEmail = TempCustomer Then
                            TempPerson = NewSelectedPerson
                        End If
                    Next

                    TempInvoice.CustomerID = TempPerson.ID
                    TempInvoice.CustomerName = TempPerson.Name
                    ' A non-empty stored address creates the shipping information if needed. The
                    ' person's name plus that address then serves as both the shipping and the
                    ' billing destination.
                    If TempCustomersAddresses.Item(TempIndex) <> "" Then
                        If IsNothing(TempInvoice.ShippingInfos) Then
                            Dim NewShippingInfo As New DBClasses.InvoiceShippingInfosClass
                            TempInvoice.ShippingInfos = NewShippingInfo
                        End If
                        TempInvoice.ShippingInfos.ShippingDestination = TempPerson.Name & vbNewLine & TempCustomersAddresses.Item(TempIndex)
                        TempInvoice.ShippingInfos.BillingDestination = TempPerson.Name & vbNewLine & TempCustomersAddresses.Item(TempIndex)
                        TempInvoice.ShippingInfos.ApplyTaxes = True
                    End If
                End If

                TempDateReference = TempIndex.Substring(0, TempIndex.IndexOf("-"))
                TempDate = New Date(Val(TempDateReference.Substring(0, 4)), Val(TempDateReference.Substring(4, 2)), Val(TempDateReference.Substring(6, 2)))
                TempInvoice.InvoiceDate = TempDate
                TempInvoice.InvoiceNumber = TempIndex
                TempInvoice.DateCreated = TempDate
                TempInvoice.DateModified = TempDate

                ' Three fixed lines follow the header line, the second and third being the TPS and
                ' TVQ percents. After them comes the first command.
                I = I + 1
                Dim TempUpToDateStr As String
                TempUpToDateStr = ""
                TempUpToDateStr = FileNames.Item(I)

                I = I + 1
                Dim TempTPSPercentStr As String
                TempTPSPercentStr = ""
                TempTPSPercentStr = FileNames.Item(I)


                Dim TPSTotal As Decimal
                TPSTotal = 0
                I = I + 1
                Dim TempTVQPercentStr As String
                TempTVQPercentStr = ""
                TempTVQPercentStr = FileNames.Item(I)

                Dim TVQTotal As Decimal
                TVQTotal = 0

                I = I + 1
                Dim TempCommand As String
                TempCommand = ""
                TempCommand = FileNames.Item(I)
                I = I + 1

                Dim CurrentInvoiceItem As InvoiceProductItemClass
                CurrentInvoiceItem = Nothing

                Do Until TempCommand = "<---> EOF"
                    Select Case TempCommand
                        ' An item spans six lines: description, quantity, TPS flag, TVQ flag, cost
                        ' and selling price. A leading "(...)" is cut from the description. An
                        ' item with a "True" flag adds price times quantity to the TPS or TVQ base
                        ' and gets "A" or "B" in ApplicableTaxes.
                        Case "Item"
                            CurrentInvoiceItem = New InvoiceProductItemClass

                            CurrentInvoiceItem.Description = FileNames.Item(I)
                            If CurrentInvoiceItem.Description.StartsWith("(") Then
                                CurrentInvoiceItem.Description = CurrentInvoiceItem.Description.Substring(CurrentInvoiceItem.Description.IndexOf(")") + 1).Trim
                            End If
                            I = I + 1
                            CurrentInvoiceItem.Quantity = Val(FileNames.Item(I))
                            I = I + 1
                            Dim TPSB As String
                            TPSB = ""
                            TPSB = FileNames.Item(I)
                            I = I + 1
                            Dim TVQB As String
                            TVQB = ""
                            TVQB = FileNames.Item(I)
                            I = I + 1
                            Dim CoutantCAD As Decimal
                            CoutantCAD = 0
                            ' The cost is rounded to cents, with halfway values going away from
                            ' zero, and is stored in Profit.
                            CoutantCAD = Math.Round(Val(FileNames.Item(I)), 2, MidpointRounding.AwayFromZero)
                            I = I + 1
                            CurrentInvoiceItem.Profit = CoutantCAD
                            Dim Vendant As Decimal
                            Vendant = 0
                            Vendant = Val(FileNames.Item(I))
                            I = I + 1
                            CurrentInvoiceItem.Price = Vendant


                            Dim TempTaxesB As String
                            TempTaxesB = ""

                            If TPSB = "True" Then
                                TPSTotal = TPSTotal + Vendant * CurrentInvoiceItem.Quantity
                                TempTaxesB = TempTaxesB & "A"
                            End If
                            If TVQB = "True" Then
                                TVQTotal = TVQTotal + Vendant * CurrentInvoiceItem.Quantity
                                TempTaxesB = TempTaxesB & "B"
                            End If

                            CurrentInvoiceItem.ApplicableTaxes = TempTaxesB

                            ' Shipping lines, recognized by four exact lower-case descriptions,
                            ' are summed into ShippingHandling instead of becoming invoice items.
                            ' Their tax flags still count in the tax bases above.
                            If CurrentInvoiceItem.Description.ToLower = "shipping and handling" Or CurrentInvoiceItem.Description.ToLower = "shipping & handling" Or CurrentInvoiceItem.Description.ToLower = "transport et manutention" Or CurrentInvoiceItem.Description.ToLower = "frais de port et de manutention" Then
                                If IsNothing(TempInvoice.ShippingInfos) Then
                                    TempInvoice.ShippingInfos = New DBClasses.InvoiceShippingInfosClass
                                End If

                                TempInvoice.ShippingInfos.ShippingHandling = TempInvoice.ShippingInfos.ShippingHandling + CurrentInvoiceItem.Price * CurrentInvoiceItem.Quantity
                                OldPTRItem = CurrentInvoiceItem

                            Else
                                CurrentInvoiceItem.BundleQty = 1
                                TempInvoice.InvoiceItems.Add(CurrentInvoiceItem)
                            End If

                        ' A payment spans three lines: the amount, one more line, then the mode.
                        ' "Payé" means cash, a positive number n picks the nth payment mode, and
                        ' anything else picks the first mode.
                        Case "Paye"
                            Dim NewPayment As InvoicePaymentClass
                            NewPayment = New InvoicePaymentClass

                            NewPayment.Amount = FileNames.Item(I)
                            NewPayment.Description = "Paiement"
                            If FileNames.Item(I + 2) = "Payé" Then
                                NewPayment.PaymentMode = "Comptant"
                            ElseIf Val(FileNames.Item(I + 2)) > 0 Then
                                NewPayment.PaymentMode = TempVendeurs.Item(Val(FileNames.Item(I + 2)) - 1)
                            Else
                                NewPayment.PaymentMode = TempVendeurs.Item(0)
                            End If

                            TempInvoice.Payments.Add(NewPayment)
                            I = I + 3
                        ' The seller name is mapped to a person ID. One name maps to the first
                        ' sales rep, another to the person with a fixed full name. Results are
                        ' cached in TempSellerReference, so each name is searched once. Other
                        ' names show a message but are still stored as SellerName.
                        Case "Vendeur"
                            Dim TempSellerName As String
                            TempSellerName = FileNames.Item(I)

                            Dim TempSalesRep As PersonClass
                            TempSalesRep = Nothing

                            If Not IsNothing(Prg.DB.Business) Then
                                Select Case TempSellerName
                                    Case "Marc"

                                        If Not TempSellerReference.Contains(TempSellerName) Then
                                            TempInvoice.SellerPersonID = Prg.DB.Business.SalesReps.Item(0).Person.ID
                                            TempSellerReference.Add(Prg.DB.Business.SalesReps.Item(0).Person.ID, TempSellerName)
                                        Else
                                            TempInvoice.SellerPersonID = TempSellerReference.Item(TempSellerName)
                                        End If
                                    Case "Julien"
                                        If Not TempSellerReference.Contains(TempSellerName) Then
                                            For Each TempSeller As PersonClass In Prg.DB.Business.Persons
                                                If TempSeller.Name = "Julien Tremblay" Then
                                                    TempInvoice.SellerPersonID = TempSeller.ID
                                                    TempSellerReference.Add(TempSeller.ID, TempSellerName)
                                                End If
                                            Next

                                        Else
                                            TempInvoice.SellerPersonID = TempSellerReference.Item(TempSellerName)
                                        End If
                                    Case Else
                                        MsgBox("Unknown vendeur: " & TempSellerName)
                                End Select
                                TempInvoice.SellerName = TempSellerName
                            End If

                            I = I + 1
                        Case "Section"
                            I = I + 1
                        ' A positive record number found in TempProducts sets ProductID to "P"
                        ' plus the numeric part of that product's ID minus one, so "P12" gives
                        ' "P11". Otherwise the description is reduced and used to search products
                        ' by name. A product found this way takes the number as its
                        ' OldImportNumber and is cached, and numbers that still match nothing are
                        ' collected once each.
                        Case "ProduitPtr"
                            If Val(Trim(FileNames.Item(I))) > 0 Then
                                If TempProducts.Contains(Trim(FileNames.Item(I))) Then
                                    CurrentInvoiceItem.ProductID = "P" & (Val(TempProducts.Item(Trim(FileNames.Item(I))).ID.ToString.Substring(1)) - 1).ToString

                                Else
                                    Dim TempDescription As String
                                    TempDescription = ""
                                    TempDescription = CurrentInvoiceItem.Description
                                    ' The reduction keeps the text after the first "/ ", then the
                                    ' text before the next " / ", then drops a "(...)" prefix. For
                                    ' example, "A / B / C" becomes "B".
                                    If TempDescription.Contains(" / ") Then
                                        TempDescription = TempDescription.Substring(TempDescription.IndexOf("/ ") + 2)
                                    End If
                                    If TempDescription.Contains(" / ") Then
                                        TempDescription = TempDescription.Substring(0, TempDescription.IndexOf(" / "))
                                    End If
                                    If TempDescription.StartsWith("(") Then
                                        TempDescription = TempDescription.Substring(TempDescription.IndexOf(") ") + 2)
                                    End If

                                    If Not OldDescriptionsList.Contains(TempDescription) Then
                                        Dim NewProduct As DBClasses.ProductClass
                                        NewProduct = Nothing
                                        NewProduct = General.FindObjectInObjectList(Prg.DB.Business.Products, "Name", TempDescription, False)

                                        If Not IsNothing(NewProduct) Then
                                            NewProduct.OldImportNumber = Val(Trim(FileNames.Item(I)))
                                            TempProducts.Add(NewProduct, Trim(FileNames.Item(I)))
                                            CurrentInvoiceItem.ProductID = NewProduct.ID
                                        Else
                                            If Not TempNotFoundOldRecordIndex.Contains(Trim(FileNames.Item(I))) Then
                                                TempNotFoundOldRecordIndex.Add(TempDescription, Trim(FileNames.Item(I)))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            I = I + 1
                        ' Fees start with a count n, followed by n pairs of description and
                        ' amount. A description containing "postes" marks the fee as shipping.
                        Case "Frais"
                            Dim TempFeeNumber As Integer = 0
                            TempFeeNumber = Val(FileNames.Item(I))
                            I = I + 1
                            For J As Integer = 1 To TempFeeNumber
                                Dim NewInvoiceFee As New DBClasses.InvoiceFeeClass
                                NewInvoiceFee.Description = FileNames.Item(I)
                                NewInvoiceFee.Amount = Val(FileNames.Item(I + 1))
                                If NewInvoiceFee.Description.ToLower.Contains("postes") Then
                                    NewInvoiceFee.IsShipping = True
                                End If
                                TempInvoice.Fees.Add(NewInvoiceFee)
                                I = I + 2
                            Next
                        ' The time arrives as HH:MM:SS and is combined with the date taken from
                        ' the invoice number.
                        Case "Heure"
                            Dim TempHour As String
                            Dim TempMinutes As String
                            Dim TempSeconds As String

                            TempHour = ""
                            TempMinutes = ""
                            TempSeconds = ""

                            TempHour = FileNames.Item(I).Substring(0, 2)
                            TempMinutes = FileNames.Item(I).Substring(3, 2)
                            TempSeconds = FileNames.Item(I).Substring(6, 2)

                            TempInvoice.InvoiceDate = New Date(TempDate.Year, TempDate.Month, TempDate.Day, Val(TempHour), Val(TempMinutes), Val(TempSeconds))
                            I = I + 1
                        Case "Total"
                            I = I + 3
                        ' An unknown command shows a message and leaves the whole method. No later
                        ' invoice is saved, and the final count is not shown.
                        Case Else
                            MsgBox("Invoice import error, unknown command: " & TempCommand & " in " & TempIndex & " line: " & I.ToString)
                            I = FileNames.Count + 1
                            Exit Sub
                    End Select
                    TempCommand = FileNames.Item(I)
                    I = I + 1
                Loop
                Dim NewTPSTaxItem As New DBClasses.InvoiceTaxItemClass
                Dim NewTVQTaxItem As New DBClasses.InvoiceTaxItemClass

                With NewTPSTaxItem
                    .Description = "TPS"
                    .DateCreated = TempDate
                    .DateModified = TempDate
                    .Percentage = TempTPSPercentStr
                    ' TPS is the TPS base times its percent, rounded to cents with halfway values
                    ' going away from zero.
                    .Amount = Math.Round(TPSTotal * (CDbl(TempTPSPercentStr) / 100), 2, MidpointRounding.AwayFromZero)
                End With
                With NewTVQTaxItem
                    .Description = "TVQ"
                    .DateCreated = TempDate
                    .DateModified = TempDate
                    .AddPreviousTaxToTotal = True
                    .Percentage = CDec(TempTVQPercentStr)
                    ' TVQ is charged on the TVQ base plus TPS computed on that same base. With
                    ' both bases at 100, TPS at 5 and TVQ at 12.5, TPS is 5.00 and TVQ is 105 ×
                    ' 0.125 = 13.125, which rounds to 13.13.
                    .Amount = Math.Round((TVQTotal + Math.Round(TVQTotal * (CDbl(TempTPSPercentStr) / 100), 2, MidpointRounding.AwayFromZero)) * (CDbl(TempTVQPercentStr) / 100), 2, MidpointRounding.AwayFromZero)

                End With
                ' Items keep tax letters only for the taxes actually charged. With TPS only, "B"
                ' is removed from every item; with neither tax, both letters go. TVQ without TPS
                ' is reported as an error, and no tax is added.
                If Not NewTPSTaxItem.Amount = 0 And Not NewTVQTaxItem.Amount = 0 Then
                    TempInvoice.Taxes.Add(NewTPSTaxItem)
                    TempInvoice.Taxes.Add(NewTVQTaxItem)
                ElseIf Not NewTPSTaxItem.Amount = 0 And NewTVQTaxItem.Amount = 0 Then
                    TempInvoice.Taxes.Add(NewTPSTaxItem)

                    For Each TempItem As InvoiceProductItemClass In TempInvoice.InvoiceItems
                        TempItem.ApplicableTaxes = TempItem.ApplicableTaxes.Replace("B", "")
                    Next
                ElseIf NewTPSTaxItem.Amount = 0 And NewTVQTaxItem.Amount = 0 Then
                    For Each TempItem As InvoiceProductItemClass In TempInvoice.InvoiceItems
                        TempItem.ApplicableTaxes = TempItem.ApplicableTaxes.Replace("A", "")
                        TempItem.ApplicableTaxes = TempItem.ApplicableTaxes.Replace("B", "")
                    Next
                Else
                    MsgBox("Error: TPS is zero and TVQ is not zero.")
                End If

                ' An invoice without payment lines gets one cash payment for its total. Every
                ' payment is then dated with the invoice date and time.
                If TempInvoice.Payments.Count = 0 Then
                    Dim TempPayment As New InvoicePaymentClass
                    TempPayment.Amount = TempInvoice.Total
                    TempPayment.PaymentMode = "Comptant"
                    TempInvoice.Payments.Add(TempPayment)

                End If

                For Each TempPayment As InvoicePaymentClass In TempInvoice.Payments
                    TempPayment.PaymentDate = TempInvoice.InvoiceDate
                Next

                TempInvoices.Add(TempInvoice)

                Dim DBFields As New List(Of String)
                DBFields.Add(TempInvoice.InvoiceDate.Year.ToString)
                DBFields.Add(TempInvoice.InvoiceDate.Month.ToString)
                DBFields.Add(TempInvoice.InvoiceDate.Day.ToString)
                ' The invoice is saved under its invoice number, with year, month and day as index
                ' fields.
                Prg.DB.DBInvoices.SaveRecord(TempInvoice.InvoiceNumber, TempInvoice, {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(DBFields))
                RaiseEvent ProcessingPercent((I) / (FileNames.Count - 1) * 100)

            Else
                ' A line that should start an invoice but does not is reported and skipped, and
                ' parsing resumes at the next line.
                MsgBox("Invoice import error, expected 'File:': " & FileNames.Item(I) & " line: " & I.ToString)
                I = I + 1
            End If
        Loop

        ' Counts the product record numbers that matched no product, either by record number or by
        ' name.
        MsgBox("Old record numbers not found: " & TempNotFoundOldRecordIndex.Count.ToString)
    End Sub

End Class
