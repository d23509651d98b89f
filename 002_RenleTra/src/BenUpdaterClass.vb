' Migrates data from an older catalogue format into the business database held by Prg.DB. Update
' runs a fixed sequence. It reads plain-text lists and fixed-length binary records from a folder
' into the Old* fields and looks up the current property definitions. It then merges the old
' product records into existing products or creates new ones, rebuilds the person list from sales
' reps and old customers, saves, and attaches the picture files queued during the product pass.
' Products are matched across runs through OldImportNumber, the record's zero-based position in
' the products file, and the customer pass uses that number to link reservations. The loops over
' sections, products and files report progress through the shared ProcessingPercent event.
Imports System.Windows.Forms

Public Class BenUpdaterClass

    ''' <summary>
    ''' One record of the sections file, read with FileGet in LoadSections; the fixed string lengths
    ''' set the record size that Len returns, so changing a length or the field order changes how
    ''' every record is read.
    ''' </summary>
    Structure RecOldSection
        <VBFixedString(100)> Public Nom As String
        <VBFixedString(50)> Public Fichier As String
        Public Ptr As Short
    End Structure
    ''' <summary>
    ''' One record of the products file. Its field order and fixed string and array sizes define the
    ''' binary layout read by LoadProducts; the cost arrays hold 20 paired slots of quantity and
    ''' unit cost, and Emplacement holds 5 location slots of which only the first is read here.
    ''' </summary>
    Structure RecProduit
        Public _Next As Short
        <VBFixedString(75)> Public Fichier As String
        <VBFixedString(100)> Public Nom As String
        <VBFixedArray(19)> Public CoutantQte() As Short
        <VBFixedArray(19)> Public Coutant() As Double
        Public Vendant As Double
        Public VendantBoite As Double
        ''' <summary>
        ''' Entrepot and Magasin are summed into InStock, and either being positive is enough for
        ''' the record to be imported.
        ''' </summary>
        Public Entrepot As Short
        Public Magasin As Short
        Public Compagnie As Short
        Public Status As Short
        <VBFixedString(100)> Public Dimensions As String
        ''' <summary>
        ''' Six characters whose first four and next two become ReleaseDate with a slash between
        ''' them; all zeros means no availability.
        ''' </summary>
        <VBFixedString(6)> Public Availability As String
        ''' <summary>
        ''' Index into OldMaterials as stored; zero adds no material value.
        ''' </summary>
        Public Material As Short
        ''' <summary>
        ''' Copied to ShowOnWebSite.
        ''' </summary>
        Public Visible As Boolean
        Public Caisse As Short
        Public Commande As Double
        Public Limite As Short
        <VBFixedString(150)> Public Web As String
        <VBFixedArray(4)> Public Emplacement() As Short
        ''' <summary>
        ''' Marks a book: the product type becomes Livre, and a book category is added in three
        ''' sections.
        ''' </summary>
        Public Livre As Boolean
        <VBFixedString(200)> Public Notes As String
        <VBFixedString(15)> Public CUP As String
        <VBFixedString(15)> Public CodeFournisseur As String
        ''' <summary>
        ''' One-based index into OldSuppliers; zero adds no supplier code.
        ''' </summary>
        Public Fournisseur As Short
        Public QteMinimumMagasin As Short
        Public QteMinimumTotal As Short
        Public VendantAvantTPS6Pourcent As Double
        Public VendantAvecTaxesAvantTPS6Pourcent As Double
        ''' <summary>
        ''' Sales totals copied into SoldQuantity, SoldAmount and SoldProfit, the last two rounded
        ''' to cents.
        ''' </summary>
        Public QteVendue As Double
        Public QteMontant As Double
        Public QteProfit As Double
        ''' <summary>
        ''' Eight characters split 4/2/2 with slashes into the dates of a newly created product; all
        ''' zeros leaves the dates empty.
        ''' </summary>
        <VBFixedString(8)> Public DateAjout As String
        ''' <summary>
        ''' One-based index into OldSections; the product's section supplies its picture folder, its
        ''' series value and some product type rules.
        ''' </summary>
        Public SectionPtr As Double
    End Structure
    ''' <summary>
    ''' One customer taken from nine consecutive lines of the customers text file; Achats,
    ''' Reservations and QteReservation hold pipe-separated lists.
    ''' </summary>
    Structure RecOldCustomer
        Public Name As String
        Public Phone As String
        Public Email As String
        Public Web As String
        Public Address As String
        Public Notes As String
        Public Achats As String
        Public Reservations As String
        Public QteReservation As String
    End Structure
    ''' <summary>
    ''' Raised with a percentage during the section, product and file loops; being Shared, handlers
    ''' receive reports from every instance.
    ''' </summary>
    Public Shared Event ProcessingPercent(ByVal TempPercent As Integer)

    ''' <summary>
    ''' Filled by the Load methods and read by position in the product and customer passes, so their
    ''' line order must match the numbers stored in the old records.
    ''' </summary>
    Private OldManufacturers As List(Of String)
    Private OldMaterials As List(Of String)
    Private OldSuppliers As List(Of String)
    Private OldSections As List(Of RecOldSection)
    Private OldProducts As List(Of RecProduit)
    Private OldDescriptions As List(Of String)
    Private OldCustomers As List(Of RecOldCustomer)
    Private OldLocations As List(Of String)
    ''' <summary>
    ''' Definitions used as the Definition of property values added to new products;
    ''' AddCurrentPropertyDefinitions sets all nine before the product pass.
    ''' </summary>
    Private ManufacturerProperty, ScaleProperty, MakeProperty, ProductTypeProperty, SeriesProperty, BookTypeProperty, CCGFormatProperty, MaterialProperty, LimitedProperty As DBClasses.PropertyDefinitionClass
    ''' <summary>
    ''' New products keyed by their one-based position in the old products file, as text.
    ''' </summary>
    Private NewProducts As New Collection
    ''' <summary>
    ''' Each item is a Collection with keys WorkUID and File, added for new products whose picture
    ''' exists and consumed by ProcessFiles.
    ''' </summary>
    Private FilesToAdd As New Collection


    ''' <summary>
    ''' Looks up each definition by its French Name. Update calls this after LoadManufacturers and
    ''' LoadMaterials, so its results replace the definitions those two methods assigned.
    ''' </summary>
    Private Sub AddCurrentPropertyDefinitions()
        ManufacturerProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Manufacturier", True)
        MaterialProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Matériel", True)
        LimitedProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Édition limitée", True)
        ScaleProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Échelle", True)
        MakeProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Marque", True)
        SeriesProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Série", True)
        CCGFormatProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "CJC - Format", True)
        ProductTypeProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Type de produit", True)
        BookTypeProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Catégorie de livre", True)
    End Sub

    Private Sub LoadCustomers(ByVal TempPath As String)
        Dim Counter As Integer
        Dim TempList As New List(Of String)
        Dim TempCustomer As RecOldCustomer
        OldCustomers = New List(Of RecOldCustomer)
        General.LoadListFromFile(TempPath & "Clients.txt", TempList, "")
        ' The file is read as groups of nine lines in RecOldCustomer field order; a group starts
        ' at every ninth index while the start is at most Count - 2, so 18 lines give groups
        ' starting at 0 and 9.
        For Counter = 0 To TempList.Count - 2 Step 9
            TempCustomer = New RecOldCustomer
            TempCustomer.Name = TempList(Counter + 0)
            TempCustomer.Phone = TempList(Counter + 1)
            TempCustomer.Email = TempList(Counter + 2)
            TempCustomer.Web = TempList(Counter + 3)
            TempCustomer.Address = TempList(Counter + 4)
            TempCustomer.Notes = TempList(Counter + 5)
            TempCustomer.Achats = TempList(Counter + 6)
            TempCustomer.Reservations = TempList(Counter + 7)
            TempCustomer.QteReservation = TempList(Counter + 8)
            OldCustomers.Add(TempCustomer)
        Next
    End Sub

    Private Sub LoadManufacturers(ByVal TempPath As String)
        OldManufacturers = New List(Of String)
        General.LoadListFromFile(TempPath & "Compagnies.txt", OldManufacturers, "")
        ' Replaced later by AddCurrentPropertyDefinitions, which Update calls after every Load
        ' method.
        ManufacturerProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Manufacturer", False)
    End Sub

    Private Sub LoadSuppliers(ByVal TempPath As String)
        OldSuppliers = New List(Of String)
        General.LoadListFromFile(TempPath & "Fournisseurs.txt", OldSuppliers, "")
    End Sub

    Private Sub LoadMaterials(ByVal TempPath As String)
        OldMaterials = New List(Of String)
        General.LoadListFromFile(TempPath & "Material.txt", OldMaterials, "")
        ' Replaced later by AddCurrentPropertyDefinitions, as in LoadManufacturers.
        MaterialProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", "Material", False)
    End Sub

    Private Sub LoadLocations(ByVal TempPath As String)
        OldLocations = New List(Of String)
        General.LoadListFromFile(TempPath & "Emplacements.txt", OldLocations, "")
    End Sub

    ''' <summary>
    ''' Descriptions are read one per line and indexed in the product pass by the same zero-based
    ''' position as OldProducts.
    ''' </summary>
    Private Sub LoadDescriptions(ByVal TempPath As String)
        Dim RealPath As String = ""
        RealPath = TempPath & "Catalogue\"
        OldDescriptions = New List(Of String)
        General.LoadListFromFile(RealPath & "Descriptions.txt", OldDescriptions, "")
    End Sub

    ''' <summary>
    ''' Reads the sections file as fixed-length random-access records through file number 2, which
    ''' LoadProducts also uses; each method closes it before returning, so the two must not overlap.
    ''' </summary>
    Private Sub LoadSections(ByVal TempPath As String)
        Dim RealPath As String = "", FileSize As Integer
        Dim TempRecord As New RecOldSection
        Dim CurrentFileSectionNumber As Integer
        RealPath = TempPath & "Catalogue\"
        OldSections = New List(Of RecOldSection)
        ' Random mode with record length Len(TempRecord) makes each FileGet read exactly one whole
        ' record.
        FileOpen(2, RealPath & "Sections.txt", OpenMode.Random, OpenAccess.Read, , Len(TempRecord))
        FileSize = 0
        ' Record count used only for progress; with 200 records, the 50th reports 50 / 200 * 100 =
        ' 25.
        FileSize = General.GetFileLength(RealPath & "Sections.txt") / Len(TempRecord)
        CurrentFileSectionNumber = 0
        Do While Not EOF(2)
            FileGet(2, TempRecord)
            CurrentFileSectionNumber += 1
            RaiseEvent ProcessingPercent(CurrentFileSectionNumber / FileSize * 100)
            ' Fixed strings come back padded with spaces; trimming lets names compare equal to
            ' plain text later.
            TempRecord.Fichier = RTrim(TempRecord.Fichier)
            TempRecord.Nom = RTrim(TempRecord.Nom)
            OldSections.Add(TempRecord)
        Loop
        FileClose(2)
    End Sub

    ''' <summary>
    ''' Reads the products file the same way as LoadSections; the list order defines each product's
    ''' OldImportNumber in the product pass.
    ''' </summary>
    Private Sub LoadProducts(ByVal TempPath As String)
        Dim RealPath As String = "", FileSize As Integer
        Dim TempRecord As New RecProduit
        Dim CurrentFileSectionNumber As Integer
        RealPath = TempPath & "Catalogue\"
        OldProducts = New List(Of RecProduit)
        FileOpen(2, RealPath & "Produits.txt", OpenMode.Random, OpenAccess.Read, , Len(TempRecord))
        FileSize = 0
        FileSize = General.GetFileLength(RealPath & "Produits.txt") / Len(TempRecord)
        CurrentFileSectionNumber = 0
        Do While Not EOF(2)
            FileGet(2, TempRecord)
            CurrentFileSectionNumber += 1
            RaiseEvent ProcessingPercent(CurrentFileSectionNumber / FileSize * 100)
            ' Padding is trimmed from every fixed string except Availability and DateAjout, which
            ' are later read by character position.
            TempRecord.Fichier = RTrim(TempRecord.Fichier)
            TempRecord.Nom = RTrim(TempRecord.Nom)
            TempRecord.Dimensions = RTrim(TempRecord.Dimensions)
            TempRecord.Web = RTrim(TempRecord.Web)
            TempRecord.Notes = RTrim(TempRecord.Notes)
            TempRecord.CUP = RTrim(TempRecord.CUP)
            TempRecord.CodeFournisseur = RTrim(TempRecord.CodeFournisseur)
            OldProducts.Add(TempRecord)
        Loop
        FileClose(2)
    End Sub

    ''' <summary>
    ''' Merges each kept old product into Prg.DB.Business.Products. A match is first sought by
    ''' OldImportNumber, then by exact first name, and unmatched records become new products. Fields
    ''' are written only when they differ, with MustSave recording whether anything changed. New
    ''' products also receive a picture, location, supplier code and property values; existing
    ''' products never receive these again on later runs.
    ''' </summary>
    Private Function ProcessOldDataProducts(ByVal TempPath As String) As Boolean
        Dim ProductCount As Integer
        Dim TempNewProducts As New Collection
        Dim ProductsFoundNameCount As Integer = 0
        Dim TempModifiedProducts As Integer = 0
        Dim TempNewOnes As Integer = 0
        Dim ActualProductsImportedNumber As Integer = 0
        Dim FoundProduct As DBClasses.ProductClass
        Dim FoundProductPtr As Integer
        Dim CurrentProduct As RecProduit
        Dim ExistingProduct As DBClasses.ProductClass
        Dim CurrentProductsConsidered As New List(Of RecProduit)
        Dim I, Counter As Integer
        ' Name index of the products present before the pass; Collection.Add throws if two
        ' existing products share a first name.
        For Each ExistingProduct In Prg.DB.Business.Products
            TempNewProducts.Add(ExistingProduct, ExistingProduct.Name(0))
        Next
        For ProductCount = 0 To OldProducts.Count - 1
            Dim RealProduct As Boolean = False
            CurrentProduct = OldProducts(ProductCount)
            ' With 101 products, index 50 reports 50 / 100 * 100 = 50.
            RaiseEvent ProcessingPercent(ProductCount / (OldProducts.Count - 1) * 100)
            CurrentProductsConsidered.Add(CurrentProduct)
            I = I + 1
            ' Only records with stock, pending orders, a known availability, a first cost quantity
            ' or sales are imported; other records are skipped and any matching product is left
            ' untouched.
            If CurrentProduct.Entrepot > 0 Or CurrentProduct.Magasin > 0 Or CurrentProduct.Commande > 0 Or CurrentProduct.Availability <> "000000" Or CurrentProduct.CoutantQte(0) > 0 Or CurrentProduct.QteVendue > 0 Then
                RealProduct = True
            End If
            If RealProduct Then
                ActualProductsImportedNumber += 1
                CurrentProduct.Fichier = RTrim(CurrentProduct.Fichier)
                CurrentProduct.Nom = RTrim(CurrentProduct.Nom)
                ' Drops a leading parenthesized prefix up to the first closing parenthesis: "(X)
                ' Name" becomes " Name", keeping the space.
                If CurrentProduct.Nom.StartsWith("(") Then CurrentProduct.Nom = CurrentProduct.Nom.Substring(CurrentProduct.Nom.IndexOf(")") + 1)
                CurrentProduct.Dimensions = RTrim(CurrentProduct.Dimensions)
                CurrentProduct.Web = RTrim(CurrentProduct.Web)
                CurrentProduct.Notes = RTrim(CurrentProduct.Notes)
                CurrentProduct.CUP = RTrim(CurrentProduct.CUP)
                CurrentProduct.CodeFournisseur = RTrim(CurrentProduct.CodeFournisseur)
                ' Searches forward from the index of the last OldImportNumber match, so products
                ' before that index are not rechecked for later records.
                Counter = FoundProductPtr
                FoundProduct = Nothing
                Do While Counter <= (Prg.DB.Business.Products.Count - 1) And IsNothing(FoundProduct)
                    If Prg.DB.Business.Products(Counter).OldImportNumber = ProductCount Then
                        FoundProduct = Prg.DB.Business.Products(Counter)
                        FoundProductPtr = Counter
                    End If
                    Counter = Counter + 1
                Loop
                If IsNothing(FoundProduct) Then
                    ' Fallback for records not matched by number: a product with the same first
                    ' name adopts this record's position and is counted as found by name.
                    If TempNewProducts.Contains(CurrentProduct.Nom) Then FoundProduct = TempNewProducts.Item(CurrentProduct.Nom)
                    If Not IsNothing(FoundProduct) Then
                        FoundProduct.OldImportNumber = ProductCount
                        ProductsFoundNameCount += 1
                        FoundProduct.Modified = True
                    End If
                End If
                ' MustSave collects whether any field below changed; JustCreated marks a product
                ' built during this run.
                Dim MustSave As Boolean = False
                Dim JustCreated As Boolean = False
                If IsNothing(FoundProduct) Then
                    JustCreated = True
                    ' Empty entries give Name, Description and ScanCodes an index 0, so the
                    ' comparisons below can read and assign it.
                    FoundProduct = Prg.DB.GetNewProduct(0)
                    FoundProduct.Name.Add("")
                    FoundProduct.Description.Add("")
                    FoundProduct.ScanCodes.Add("")
                    FoundProduct.OldImportNumber = ProductCount
                    TempNewOnes = TempNewOnes + 1
                End If
                If FoundProduct.Name(0) <> CurrentProduct.Nom Then
                    FoundProduct.Name(0) = CurrentProduct.Nom
                    MustSave = True
                End If
                If FoundProduct.OldImportNumber <> ProductCount Then
                    FoundProduct.OldImportNumber = ProductCount
                    MustSave = True
                End If
                Dim NewDescription As String = ""
                ' Descriptions line up with products by position; the old line-break markers
                ' become CRLF and the store-only notice is removed.
                NewDescription = OldDescriptions(ProductCount)
                NewDescription = NewDescription.Replace("<br>", vbCrLf)
                NewDescription = NewDescription.Replace("<BR>", vbCrLf)
                NewDescription = NewDescription.Replace("<Br>", vbCrLf)
                NewDescription = NewDescription.Replace("|\", vbCrLf)
                NewDescription = NewDescription.Replace("Uniquement disponible en magasin.", "")
                ' Sale descriptions start with this heading and give the former price on the
                ' following line, for example "Était 24.99$", which the Replace calls reduce to
                ' "24.99".
                If NewDescription.StartsWith("Prix réduit!") Then
                    Dim CurrentDiscount As New DBClasses.DiscountClass
                    CurrentDiscount.Active = True
                    With CurrentDiscount
                        Dim OtherPrice As String = ""
                        Dim OldPrice As Decimal
                        OtherPrice = NewDescription
                        OtherPrice = NewDescription.Split(vbCrLf)(1)
                        OtherPrice = OtherPrice.Replace("Était ", "")
                        OtherPrice = OtherPrice.Replace("était ", "")
                        OtherPrice = OtherPrice.Replace("$", "")
                        ' The former price read from the description. The discount is the gap
                        ' between this price and Vendant; for example, 24.99 and 19.99
                        ' give 5.00.
                        OldPrice = Val(Format(Val(OtherPrice), "#####.00"))
                        ' Prices are compared after rounding to two decimals through Format and
                        ' Val, so differences under a cent do not count as changes.
                        If FoundProduct.Price.Price <> Val(Format(Val(OtherPrice), "######.00")) Then
                            FoundProduct.Price.Price = Val(Format(Val(OtherPrice), "#####.00"))
                            MustSave = True
                        End If
                        .DiscountType = 1
                        .Value = Math.Abs(OldPrice - CurrentProduct.Vendant)
                        ' A discount is attached only when none exists and the gap is nonzero; an
                        ' existing discount keeps its object and only its Value is updated.
                        If IsNothing(FoundProduct.Price.Discount) And .Value <> 0 Then
                            FoundProduct.Price.Discount = CurrentDiscount
                            MustSave = True
                        End If
                        If Not IsNothing(FoundProduct.Price.Discount) AndAlso FoundProduct.Price.Discount.Value <> Val(Format(.Value, "######.00")) Then
                            FoundProduct.Price.Discount.Value = .Value
                            MustSave = True
                        End If
                    End With
                Else
                    ' Without the sale heading, the price comes from Vendant and any existing
                    ' discount is removed.
                    If FoundProduct.Price.Price <> Val(Format(CurrentProduct.Vendant, "######.00")) Then
                        FoundProduct.Price.Price = Val(Format(CurrentProduct.Vendant, "#####.00"))
                        MustSave = True
                    End If
                    If Not IsNothing(FoundProduct.Price.Discount) Then
                        FoundProduct.Price.Discount = Nothing
                        MustSave = True
                    End If
                End If
                ' Physical dimensions can sit in an HTML comment. The text after the marker and
                ' one more character, up to the character before "-->", is split on line breaks;
                ' only a split into exactly four parts is applied, as height, length, width and
                ' weight.
                If NewDescription.Contains("<!-- Dimensions") Then
                    Dim PhysicalDimensions As String
                    PhysicalDimensions = NewDescription.Substring(NewDescription.IndexOf("<!-- Dimensions") + "<!-- Dimensions".Length + 1)
                    PhysicalDimensions = PhysicalDimensions.Substring(0, PhysicalDimensions.IndexOf("-->") - 1)
                    PhysicalDimensions = PhysicalDimensions.Replace(vbCrLf, "|")
                    If PhysicalDimensions <> "" Then
                        Dim TempDimensions() As String = PhysicalDimensions.Split("|")
                        If TempDimensions.Count = 4 Then
                            If FoundProduct.Dimensions.Height <> TempDimensions(0) Or FoundProduct.Dimensions.Length <> TempDimensions(1) Or FoundProduct.Dimensions.Width <> TempDimensions(2) Or FoundProduct.Dimensions.Weight <> TempDimensions(3) Then
                                FoundProduct.Dimensions.Height = TempDimensions(0)
                                FoundProduct.Dimensions.Length = TempDimensions(1)
                                FoundProduct.Dimensions.Width = TempDimensions(2)
                                FoundProduct.Dimensions.Weight = TempDimensions(3)
                                MustSave = True
                            End If
                        End If
                    End If
                End If
                If FoundProduct.Description(0) <> NewDescription Then
                    FoundProduct.Description(0) = NewDescription
                    MustSave = True
                End If
                ' Only the first description entry is kept.
                Do While FoundProduct.Description.Count > 1
                    FoundProduct.Description.RemoveAt(1)
                    MustSave = True
                Loop
                ' Status 3 maps to Discontinued; the two checks make the flag follow the old
                ' record in both directions.
                If CurrentProduct.Status = 3 And Not FoundProduct.Discontinued Then
                    FoundProduct.Discontinued = True
                    MustSave = True
                End If
                If CurrentProduct.Status <> 3 And FoundProduct.Discontinued Then
                    FoundProduct.Discontinued = False
                    MustSave = True
                End If
                If FoundProduct.Notes <> CurrentProduct.Notes Then
                    FoundProduct.Notes = CurrentProduct.Notes
                    MustSave = True
                End If
                If FoundProduct.ScanCodes(0) <> CurrentProduct.CUP Then
                    FoundProduct.ScanCodes(0) = CurrentProduct.CUP
                    MustSave = True
                End If
                ' Stock is warehouse plus store: 2 and 3 give 5.
                If FoundProduct.InStock <> (CurrentProduct.Entrepot + CurrentProduct.Magasin) Then
                    FoundProduct.InStock = (CurrentProduct.Entrepot + CurrentProduct.Magasin)
                    MustSave = True
                End If
                If FoundProduct.SoldQuantity <> CurrentProduct.QteVendue Then
                    FoundProduct.SoldQuantity = CurrentProduct.QteVendue
                    MustSave = True
                End If
                If FoundProduct.SoldAmount <> Val(Format(CurrentProduct.QteMontant, "######.00")) Then
                    FoundProduct.SoldAmount = Val(Format(CurrentProduct.QteMontant, "######.00"))
                    MustSave = True
                End If
                If FoundProduct.SoldProfit <> Val(Format(CurrentProduct.QteProfit, "######.00")) Then
                    FoundProduct.SoldProfit = Val(Format(CurrentProduct.QteProfit, "######.00"))
                    MustSave = True
                End If
                ' With no sold quantity, amount and profit are reset to zero as well.
                If FoundProduct.SoldQuantity = 0 And (FoundProduct.SoldAmount <> 0 Or FoundProduct.SoldProfit <> 0) Then
                    FoundProduct.SoldQuantity = 0
                    FoundProduct.SoldAmount = 0
                    FoundProduct.SoldProfit = 0
                    MustSave = True
                End If
                If FoundProduct.ShowOnWebSite <> CurrentProduct.Visible Then
                    FoundProduct.ShowOnWebSite = CurrentProduct.Visible
                    MustSave = True
                End If
                ' Everything below in this block applies only to products created during this run,
                ' so rerunning the import does not add duplicate locations, supplier codes or
                ' property values.
                If JustCreated Then
                    MustSave = True
                    Dim NewFile As String = ""
                    NewFile = CurrentProduct.Fichier
                    Dim BasePath As String = "Z:\Backups\Business 3.0\Web\Catalogue\Pics\"
                    If IO.File.Exists("Z:\Backups\Business 3.0\Web\Catalogue\Pics\A\Pic.Alien.Alien3-D-Movie-Poster.jpg") Then
                        BasePath = "Z:\Backups\Business 3.0\Web\Catalogue\Pics\"
                    End If
                    ' Picture path: a folder named after the first letter of the section's file
                    ' name, then "Pic.", the section file name, the product file name and ".jpg";
                    ' section "Alien" and product "Poster" give "A\Pic.Alien.Poster.jpg" under the
                    ' base path.
                    NewFile = BasePath & OldSections(CurrentProduct.SectionPtr - 1).Fichier.Substring(0, 1) & "\Pic." & OldSections(CurrentProduct.SectionPtr - 1).Fichier & "." & NewFile & ".jpg"
                    ' Pictures are only queued here; ProcessFiles attaches them after the database
                    ' is saved.
                    If IO.File.Exists(NewFile) Then
                        Dim TempFolder As New Collection
                        TempFolder.Add(FoundProduct.WorkUID, "WorkUID")
                        TempFolder.Add(NewFile, "File")
                        FilesToAdd.Add(TempFolder)
                    End If
                    ' Emplacement(0) is a one-based index into OldLocations; a location of the
                    ' first store is reused by name, or created and added to that store.
                    If CurrentProduct.Emplacement(0) > 0 Then
                        Dim NewLocationName As String
                        Dim FoundLocation As DBClasses.LocationClass = Nothing
                        Dim CurrentLocation As DBClasses.LocationClass
                        NewLocationName = OldLocations(CurrentProduct.Emplacement(0) - 1)
                        For Each CurrentLocation In Prg.DB.Business.Stores(0).Locations
                            If CurrentLocation.Name = NewLocationName Then FoundLocation = CurrentLocation
                        Next
                        If IsNothing(FoundLocation) Then
                            FoundLocation = Prg.DB.GetNewLocation(0)
                            FoundLocation.Name = NewLocationName
                            Prg.DB.Business.Stores(0).Locations.Add(FoundLocation)
                        End If
                        FoundProduct.Locations.Add(FoundLocation)
                    End If
                    ' A supplier is reused by name or created, and a supplier code is added even
                    ' when the old code is empty.
                    If CurrentProduct.Fournisseur > 0 Then
                        Dim NewSupplierName As String
                        Dim FoundSupplier As DBClasses.SupplierClass = Nothing
                        Dim CurrentSupplier As DBClasses.SupplierClass
                        Dim NewSupplierCode As DBClasses.SupplierCodeClass
                        NewSupplierName = OldSuppliers(CurrentProduct.Fournisseur - 1)
                        For Each CurrentSupplier In Prg.DB.Business.Suppliers
                            If CurrentSupplier.Name = NewSupplierName Then FoundSupplier = CurrentSupplier
                        Next
                        If IsNothing(FoundSupplier) Then
                            FoundSupplier = Prg.DB.GetNewSupplier(0)
                            FoundSupplier.Name = NewSupplierName
                            Prg.DB.Business.Suppliers.Add(FoundSupplier)
                        End If
                        NewSupplierCode = Prg.DB.GetNewSupplierCode(0)
                        NewSupplierCode.Supplier = FoundSupplier
                        If CurrentProduct.CodeFournisseur <> "" Then NewSupplierCode.Code = CurrentProduct.CodeFournisseur
                        FoundProduct.SupplierCodes.Add(NewSupplierCode)
                    End If
                    ' The limited edition count is stored as text.
                    If CurrentProduct.Limite > 0 Then
                        Dim NewProduct As DBClasses.PropertyValueClass = Nothing
                        NewProduct = Prg.DB.GetNewPropertyValue(0)
                        NewProduct.Name.Clear()
                        NewProduct.Name.Add("Édition limitée")
                        NewProduct.Name.Add("Limited edition")
                        NewProduct.Definition = LimitedProperty
                        NewProduct.Value = CurrentProduct.Limite.ToString
                        FoundProduct.PropertyValues.Add(NewProduct)
                    End If
                    ' A zero Compagnie adds no manufacturer value.
                    If CurrentProduct.Compagnie > 0 Then
                        Dim NewProduct As DBClasses.PropertyValueClass = Nothing
                        NewProduct = Prg.DB.GetNewPropertyValue(0)
                        NewProduct.Name.Clear()
                        NewProduct.Name.Add("Manufacturier")
                        NewProduct.Name.Add("Manufacturer")
                        NewProduct.Definition = ManufacturerProperty
                        NewProduct.Value = OldManufacturers(CurrentProduct.Compagnie)
                        FoundProduct.PropertyValues.Add(NewProduct)
                    End If
                    ' Every new product gets a Série value from its section name, and the name is
                    ' added to the definition's possible values if missing.
                    Dim NewPropertyValue As String = ""
                    NewPropertyValue = OldSections(CurrentProduct.SectionPtr - 1).Nom
                    If SeriesProperty.PossibleValues.Contains(NewPropertyValue) = False Then SeriesProperty.PossibleValues.Add(NewPropertyValue)
                    Dim NewProduct2 As DBClasses.PropertyValueClass = Nothing
                    NewProduct2 = Prg.DB.GetNewPropertyValue(0)
                    NewProduct2.Name.Clear()
                    NewProduct2.Name.Add("Série")
                    NewProduct2.Name.Add("Series")
                    NewProduct2.Definition = SeriesProperty
                    NewProduct2.Value = NewPropertyValue
                    FoundProduct.PropertyValues.Add(NewProduct2)
                    Dim ProductFormatCJC As String = ""
                    ' A book category is added only for books in these three sections, compared in
                    ' lower case.
                    If OldSections(CurrentProduct.SectionPtr - 1).Nom.ToLower = "dungeons & dragons" Or OldSections(CurrentProduct.SectionPtr - 1).Nom.ToLower = "jeux de rôles" Or OldSections(CurrentProduct.SectionPtr - 1).Nom.ToLower = "warhammer 40000" Then
                        If CurrentProduct.Livre Then
                            Dim NewProduct5 As DBClasses.PropertyValueClass = Nothing
                            NewProduct5 = Prg.DB.GetNewPropertyValue(0)
                            NewProduct5.Name.Clear()
                            NewProduct5.Name.Add("Catégorie de livre")
                            NewProduct5.Name.Add("Book category")
                            NewProduct5.Definition = BookTypeProperty
                            NewProduct5.Value = "Jeu de rôle"
                            FoundProduct.PropertyValues.Add(NewProduct5)
                        End If
                    End If
                    If CurrentProduct.Material > 0 Then
                        Dim NewProduct6 As DBClasses.PropertyValueClass = Nothing
                        NewProduct6 = Prg.DB.GetNewPropertyValue(0)
                        NewProduct6.Name.Clear()
                        NewProduct6.Name.Add("Matériel")
                        NewProduct6.Name.Add("Material")
                        NewProduct6.Definition = MaterialProperty
                        NewProduct6.Value = OldMaterials(CurrentProduct.Material)
                        FoundProduct.PropertyValues.Add(NewProduct6)
                    End If
                    ' Type keywords are tested in order on the lower-cased name and a later match
                    ' replaces an earlier one, so "buste statue" ends as Statuette. Livre and the
                    ' two section names below override every name keyword.
                    Dim NewProductType As String
                    NewProductType = ""
                    If CurrentProduct.Nom.ToLower.Contains("figurine") Then NewProductType = "Figurine"
                    If CurrentProduct.Nom.ToLower.Contains("bust") Or CurrentProduct.Nom.ToLower.Contains("buste") Then NewProductType = "Buste"
                    If CurrentProduct.Nom.ToLower.Contains("peluche") Or CurrentProduct.Nom.ToLower.Contains("plush") Then NewProductType = "Peluche"
                    If CurrentProduct.Nom.ToLower.Contains("poster") Then NewProductType = "Poster"
                    If CurrentProduct.Nom.ToLower.Contains("statue") Then NewProductType = "Statuette"
                    If CurrentProduct.Nom.ToLower.Contains("porte-clé") Then NewProductType = "Porte-clés"
                    If CurrentProduct.Nom.ToLower.Contains("banque") Then NewProductType = "Banque"
                    If CurrentProduct.Nom.ToLower.Contains("chandail") Then NewProductType = "Chandail"
                    If CurrentProduct.Nom.ToLower.Contains("bobble") Then NewProductType = "Bobble-Head"
                    If CurrentProduct.Nom.ToLower.Contains("booster") Or CurrentProduct.Nom.ToLower.Contains("starter deck") Or CurrentProduct.Nom.ToLower.Contains("theme deck") Or CurrentProduct.Nom.ToLower.Contains("intro pack") Or CurrentProduct.Nom.ToLower.Contains("fat pack") Then NewProductType = "Cartes de jeu à collectionner"
                    ' Card format follows the same last-match rule: a name with both "booster" and
                    ' "theme deck" gets Theme Deck.
                    Dim NewFormatCJC As String = ""
                    If CurrentProduct.Nom.ToLower.Contains("booster") Then NewFormatCJC = "Booster"
                    If CurrentProduct.Nom.ToLower.Contains("starter deck") Then NewFormatCJC = "Starter Deck"
                    If CurrentProduct.Nom.ToLower.Contains("intro pack") Then NewFormatCJC = "Intro Pack"
                    If CurrentProduct.Nom.ToLower.Contains("fat pack") Then NewFormatCJC = "Fat Pack"
                    If CurrentProduct.Nom.ToLower.Contains("theme deck") Then NewFormatCJC = "Theme Deck"
                    If NewFormatCJC <> "" Then
                        Dim NewProduct7 As DBClasses.PropertyValueClass = Nothing
                        NewProduct7 = Prg.DB.GetNewPropertyValue(0)
                        NewProduct7.Name.Clear()
                        NewProduct7.Name.Add("CJC - Format")
                        NewProduct7.Name.Add("CCG - Format")
                        NewProduct7.Definition = CCGFormatProperty
                        NewProduct7.Value = NewFormatCJC
                        FoundProduct.PropertyValues.Add(NewProduct7)
                    End If
                    If CurrentProduct.Livre Then
                        NewProductType = "Livre"
                    End If
                    If OldSections(CurrentProduct.SectionPtr - 1).Nom.ToLower = "autoart" Then NewProductType = "Modèle réduit"
                    If OldSections(CurrentProduct.SectionPtr - 1).Nom.ToLower = "cartes - accessoires" Then NewProductType = "Accessoire pour cartes"
                    If NewProductType <> "" Then
                        Dim NewProduct8 As DBClasses.PropertyValueClass = Nothing
                        NewProduct8 = Prg.DB.GetNewPropertyValue(0)
                        NewProduct8.Name.Clear()
                        NewProduct8.Name.Add("Type de produit")
                        NewProduct8.Name.Add("Product type")
                        NewProduct8.Definition = ProductTypeProperty
                        NewProduct8.Value = NewProductType
                        ' New type values are registered in PossibleValues, as with series.
                        If ProductTypeProperty.PossibleValues.Contains(NewProductType) = False Then ProductTypeProperty.PossibleValues.Add(NewProductType)
                        FoundProduct.PropertyValues.Add(NewProduct8)
                    End If
                    ' Make detection is case-sensitive and the last match in this order wins:
                    ' "Ford vs Porsche" gives Porsche. "Corvette" maps to Chevrolet and "VW" to
                    ' Volkswagen.
                    Dim NewProduct4 As DBClasses.PropertyValueClass
                    Dim NewMake As String
                    NewMake = ""
                    If CurrentProduct.Nom.Contains("Alfa Romeo") Then NewMake = "Alfa Romeo"
                    If CurrentProduct.Nom.Contains("Audi") Then NewMake = "Audi"
                    If CurrentProduct.Nom.Contains("BMW") Then NewMake = "BMW"
                    If CurrentProduct.Nom.Contains("Chevrolet") Or CurrentProduct.Nom.Contains("Corvette") Then NewMake = "Chevrolet"
                    If CurrentProduct.Nom.Contains("Cadillac") Then NewMake = "Cadillac"
                    If CurrentProduct.Nom.Contains("Chrysler") Then NewMake = "Chrysler"
                    If CurrentProduct.Nom.Contains("Dodge") Then NewMake = "Dodge"
                    If CurrentProduct.Nom.Contains("Ford") Then NewMake = "Ford"
                    If CurrentProduct.Nom.Contains("Honda") Then NewMake = "Honda"
                    If CurrentProduct.Nom.Contains("Jaguar") Then NewMake = "Jaguar"
                    If CurrentProduct.Nom.Contains("Lamborghini") Then NewMake = "Lamborghini"
                    If CurrentProduct.Nom.Contains("Lancia Fulvia") Then NewMake = "Lancia Fulvia"
                    If CurrentProduct.Nom.Contains("Lexus") Then NewMake = "Lexus"
                    If CurrentProduct.Nom.Contains("Lotus") Then NewMake = "Lotus"
                    If CurrentProduct.Nom.Contains("Mazda") Then NewMake = "Mazda"
                    If CurrentProduct.Nom.Contains("Mercedes-Benz") Then NewMake = "Mercedes-Benz"
                    If CurrentProduct.Nom.Contains("MGB") Then NewMake = "MGB"
                    If CurrentProduct.Nom.Contains("Mitsubishi") Then NewMake = "Mitsubishi"
                    If CurrentProduct.Nom.Contains("Nissan") Then NewMake = "Nissan"
                    If CurrentProduct.Nom.Contains("Panoz") Then NewMake = "Panoz"
                    If CurrentProduct.Nom.Contains("Porsche") Then NewMake = "Porsche"
                    If CurrentProduct.Nom.Contains("Saleen") Then NewMake = "Saleen"
                    If CurrentProduct.Nom.Contains("Subaru") Then NewMake = "Subaru"
                    If CurrentProduct.Nom.Contains("Suzuki") Then NewMake = "Suzuki"
                    If CurrentProduct.Nom.Contains("Toyota") Then NewMake = "Toyota"
                    If CurrentProduct.Nom.Contains("VW") Then NewMake = "Volkswagen"
                    If NewMake <> "" Then
                        NewProduct4 = Nothing
                        NewProduct4 = Prg.DB.GetNewPropertyValue(0)
                        NewProduct4.Name.Clear()
                        NewProduct4.Name.Add("Marque")
                        NewProduct4.Name.Add("Make")
                        NewProduct4.Definition = MakeProperty
                        NewProduct4.Value = NewMake
                        If MakeProperty.PossibleValues.Contains(NewMake) = False Then MakeProperty.PossibleValues.Add(NewMake)
                        FoundProduct.PropertyValues.Add(NewProduct4)
                    End If
                    ' An inch size sets Height from its leading number, 12 for 12 inches, and
                    ' marks the dimensions as non-metric.
                    If CurrentProduct.Dimensions = "18""" Or CurrentProduct.Dimensions = "12""" Or CurrentProduct.Dimensions = "8""" Or CurrentProduct.Dimensions = "7""" Then
                        FoundProduct.Dimensions.Height = Val(CurrentProduct.Dimensions)
                        FoundProduct.Dimensions.IsMetric = False
                    End If
                    ' Scale strings become a Scale property value; unlike series, make and type,
                    ' the scale is not added to PossibleValues.
                    If CurrentProduct.Dimensions = "1:18" Or CurrentProduct.Dimensions = "1:43" Or CurrentProduct.Dimensions = "1:64" Or CurrentProduct.Dimensions = "1:12" Or CurrentProduct.Dimensions = "1:10" Or CurrentProduct.Dimensions = "1:6" Then
                        Dim NewProduct9 As DBClasses.PropertyValueClass = Nothing
                        NewProduct9 = Prg.DB.GetNewPropertyValue(0)
                        NewProduct9.Name.Clear()
                        NewProduct9.Name.Add("Échelle")
                        NewProduct9.Name.Add("Scale")
                        NewProduct9.Definition = ScaleProperty
                        NewProduct9.Value = CurrentProduct.Dimensions
                        FoundProduct.PropertyValues.Add(NewProduct9)
                    End If
                    ' Reads the sale heading again from the description stored above and replaces
                    ' any discount with a new one: the price becomes the former price and the
                    ' discount is its gap with Vendant, so 30.00 and 22.50 give 7.50.
                    If FoundProduct.Description(0).StartsWith("Prix réduit!") Then
                        Dim NewDiscount As DBClasses.DiscountClass
                        NewDiscount = Prg.DB.GetNewDiscount(0)
                        Dim OtherPrice As String = ""
                        Dim OldPrice As Decimal
                        OtherPrice = FoundProduct.Description(0)
                        OtherPrice = FoundProduct.Description(0).Split(vbCrLf)(1)
                        OtherPrice = OtherPrice.Replace("Était ", "")
                        OtherPrice = OtherPrice.Replace("était ", "")
                        OtherPrice = OtherPrice.Replace("$", "")
                        OldPrice = CurrentProduct.Vendant
                        FoundProduct.Price.Price = Val(OtherPrice).ToString
                        NewDiscount.DiscountType = 1
                        NewDiscount.Value = Math.Abs(OldPrice - FoundProduct.Price.Price)
                        NewDiscount.Active = True
                        FoundProduct.Price.Discount = NewDiscount
                    End If
                End If
                ' Existing costs are kept only when they line up slot by slot with the old
                ' record's used cost slots; otherwise the list is rebuilt from the record.
                Dim FirstCostOK As Boolean = True
                Dim CurrentCost As DBClasses.CostClass = Nothing
                Dim CostsCount As Integer = 0
                For I = 0 To CurrentProduct.CoutantQte.Count - 1
                    If CurrentProduct.CoutantQte(I) > 0 Then
                        CostsCount = CostsCount + 1
                    End If
                Next
                ' Costs with a zero price or quantity are removed first, walking backwards so
                ' indexes stay valid, before the counts are compared.
                For I = FoundProduct.Costs.Count - 1 To 0 Step -1
                    If FoundProduct.Costs(I).Price = 0 Or FoundProduct.Costs(I).Quantity = 0 Then FoundProduct.Costs.RemoveAt(I)
                Next
                ' Equal counts lead to a pairwise check at the same index, where a price
                ' difference after rounding to cents or a quantity difference forces a rebuild;
                ' different counts always force a rebuild.
                If CostsCount = FoundProduct.Costs.Count Then
                    For I = 0 To CostsCount - 1
                        If CurrentProduct.Coutant(I) > 0 And CurrentProduct.CoutantQte(I) > 0 Then
                            CurrentCost = FoundProduct.Costs(I)
                            If CurrentCost.Price <> Val(Format(CurrentProduct.Coutant(I), "######.00")) Then
                                FirstCostOK = False
                            End If
                            If CurrentCost.Quantity <> CurrentProduct.CoutantQte(I) Then
                                FirstCostOK = False
                            End If
                        End If
                    Next
                Else
                    FirstCostOK = False
                End If
                If FirstCostOK = False Then
                    FoundProduct.Costs.Clear()
                    MustSave = True
                    ' The rebuild copies every slot with both a positive cost and a positive
                    ' quantity, in slot order.
                    For Counter = 0 To CurrentProduct.CoutantQte.Count - 1
                        If CurrentProduct.Coutant(Counter) > 0 And CurrentProduct.CoutantQte(Counter) > 0 Then
                            CurrentCost = Prg.DB.GetNewCost(0)
                            CurrentCost.Price = Val(Format(CurrentProduct.Coutant(Counter), "#####.00"))
                            CurrentCost.Quantity = CurrentProduct.CoutantQte(Counter)
                            FoundProduct.Costs.Add(CurrentCost)
                        End If
                    Next
                End If

                If CurrentProduct.Availability <> "000000" Then
                    ' Availability "AAAABB" is stored as "AAAA/BB".
                    If FoundProduct.ReleaseDate <> CurrentProduct.Availability.Substring(0, 4) & "/" & CurrentProduct.Availability.Substring(4, 2) Then
                        FoundProduct.ReleaseDate = CurrentProduct.Availability.Substring(0, 4) & "/" & CurrentProduct.Availability.Substring(4, 2)
                        MustSave = True
                    End If
                End If
                If JustCreated Then
                    If CurrentProduct.DateAjout <> "00000000" Then
                        ' Both the created and modified dates of a new product come from
                        ' DateAjout.
                        FoundProduct.DateCreated = CurrentProduct.DateAjout.Substring(0, 4) & "/" & CurrentProduct.DateAjout.Substring(4, 2) & "/" & CurrentProduct.DateAjout.Substring(6, 2)
                        FoundProduct.DateModified = CurrentProduct.DateAjout.Substring(0, 4) & "/" & CurrentProduct.DateAjout.Substring(4, 2) & "/" & CurrentProduct.DateAjout.Substring(6, 2)
                    Else
                        FoundProduct.DateCreated = Nothing
                        FoundProduct.DateModified = Nothing
                    End If
                End If
                If MustSave Then
                    FoundProduct.Modified = True
                    ' Only existing products count as modified; new ones are counted in
                    ' TempNewOnes.
                    If JustCreated = False Then TempModifiedProducts = TempModifiedProducts + 1
                End If
                If JustCreated Then
                    Prg.DB.Business.Products.Add(FoundProduct)
                    ' Keyed by the one-based position as text.
                    NewProducts.Add(FoundProduct, (ProductCount + 1).ToString)
                End If
            End If
        Next
        MsgBox("Modified products: " & TempModifiedProducts.ToString & vbCrLf & _
               "Added products: " & TempNewOnes.ToString & vbCrLf & _
               "Products found by name: " & ProductsFoundNameCount.ToString)
        ' Returns False only when nothing was modified or added while some products were matched
        ' by name.
        If TempModifiedProducts = 0 And TempNewOnes = 0 And ProductsFoundNameCount > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Rebuilds Persons from scratch: the sales reps' persons come first with IDs E1, E2 and so on,
    ''' then a new person for each old customer with purchases or reservation quantities; other
    ''' customers are dropped. Must run after ProcessOldDataProducts, since reservations are
    ''' resolved through the OldImportNumber it sets.
    ''' </summary>
    Private Sub ProcessOldDataPeople()
        Dim CustomerCount As Integer
        Dim CurrentCustomer As RecOldCustomer
        Dim NeedsToBeAdded As Boolean
        Dim NewCustomer As DBClasses.PersonClass
        Dim NewInvoices() As String
        Dim Invoice As String
        Dim NewAddress() As String
        Dim NewAddress2 As DBClasses.AddressClass
        Dim NewPhone As DBClasses.ContactPhoneClass
        Dim NewEmail As DBClasses.ContactEmailClass
        Dim NewWeb As DBClasses.ContactWebSiteClass
        Dim Counter As Integer
        Dim Reservations(), Reservations_Qtys() As String
        Dim CurrentProduct As DBClasses.ProductClass
        Dim NewHolding As DBClasses.HoldingClass
        Dim CurrentSalesRep As DBClasses.SalesRepClass
        Prg.DB.Business.Persons.Clear()
        Prg.DB.Business.PersonIDCount = 0
        For Each CurrentSalesRep In Prg.DB.Business.SalesReps
            Prg.DB.Business.PersonIDCount += 1
            CurrentSalesRep.Person.ID = "E" & Prg.DB.Business.PersonIDCount.ToString
            Prg.DB.Business.Persons.Add(CurrentSalesRep.Person)
        Next
        For CustomerCount = 0 To OldCustomers.Count - 1
            CurrentCustomer = OldCustomers(CustomerCount)
            NeedsToBeAdded = False
            If CurrentCustomer.Achats <> "" Or CurrentCustomer.QteReservation <> "" Then
                NeedsToBeAdded = True
            End If
            If NeedsToBeAdded Then
                NewCustomer = Prg.DB.GetNewPerson(0)
                NewCustomer.Name = CurrentCustomer.Name
                ' Old notes keep their line breaks, with "|" turned into CRLF, and the old address
                ' text is appended under a label.
                NewCustomer.Notes = CurrentCustomer.Notes.Replace("|", vbCrLf) & vbCrLf & "Addresse (ancien gestionnaire): " & vbCrLf & CurrentCustomer.Address
                If CurrentCustomer.Achats <> "" Then
                    ' Purchases are pipe-separated invoice references; empty entries are skipped.
                    NewInvoices = CurrentCustomer.Achats.Split("|")
                    For Each Invoice In NewInvoices
                        If Invoice <> "" Then NewCustomer.Invoices.Add(Invoice)
                    Next
                End If
                If CurrentCustomer.Address.Trim <> "" Then
                    NewAddress2 = Prg.DB.GetNewAddress(0)
                    NewAddress2.Description = "Maison?"
                    ' The first address part is the street; the city is the second part before its
                    ' first comma, trimmed, so "A|B, C" gives street A and city B. Without a comma
                    ' the city stays unset.
                    NewAddress = CurrentCustomer.Address.Split("|")
                    NewAddress2.Street = NewAddress(0)
                    If NewAddress.Count > 1 Then
                        If NewAddress(1).Contains(",") Then
                            NewAddress2.City = NewAddress(1).Substring(0, NewAddress(1).IndexOf(",")).Trim
                        End If
                    End If
                    NewCustomer.Addresses.Add(NewAddress2)
                End If
                ' Each non-empty contact becomes one entry labelled "Maison?".
                If CurrentCustomer.Phone <> "" Then
                    NewPhone = Prg.DB.GetNewContactPhone(0)
                    NewPhone.Description = "Maison?"
                    NewPhone.Phone = CurrentCustomer.Phone
                    NewCustomer.Phones.Add(NewPhone)
                End If
                If CurrentCustomer.Email <> "" Then
                    NewEmail = Prg.DB.GetNewContactEmail(0)
                    NewEmail.Description = "Maison?"
                    NewEmail.Email = CurrentCustomer.Email
                    NewCustomer.Emails.Add(NewEmail)
                End If
                If CurrentCustomer.Web <> "" Then
                    NewWeb = Prg.DB.GetNewContactWebSite(0)
                    NewWeb.Description = "Maison?"
                    NewWeb.Address = CurrentCustomer.Web
                    NewCustomer.WebSites.Add(NewWeb)
                End If
                If CurrentCustomer.Reservations.Trim <> "" Then
                    ' Reservations are one-based product numbers, and each quantity comes from the
                    ' same index of QteReservation.
                    Reservations = CurrentCustomer.Reservations.Split("|")
                    Reservations_Qtys = CurrentCustomer.QteReservation.Split("|")
                    For Counter = 0 To Reservations.Count - 1
                        ' Zero, negative numbers and the value 3765 are skipped; a number n is
                        ' matched to the product whose OldImportNumber is n - 1, so 5 finds the
                        ' product from position 4.
                        If Val(Reservations(Counter)) > 0 And Val(Reservations(Counter)) <> 3765 Then
                            CurrentProduct = General.FindObjectInObjectList(Prg.DB.Business.Products, "OldImportNumber", (Val(Reservations(Counter)) - 1).ToString, True)
                            If Not IsNothing(CurrentProduct) Then
                                NewHolding = Prg.DB.GetNewHolding(0)
                                NewHolding.Person = NewCustomer
                                NewHolding.Product = CurrentProduct
                                NewHolding.Quantity = Reservations_Qtys(Counter)
                                NewCustomer.Holdings.Add(NewHolding)
                            Else
                                ' The message gives the customer's zero-based index among the
                                ' loaded customers.
                                MsgBox("Warning, a customer reserved product has not been found. Customer number: " & CustomerCount.ToString)
                            End If
                        End If
                    Next
                End If
                Prg.DB.Business.Persons.Add(NewCustomer)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Attaches each queued picture to the object with the stored WorkUID, loading the file
    ''' contents and filing them under Pictures with the extension jpg.
    ''' </summary>
    Private Sub ProcessFiles()
        Dim Counter As Integer
        Dim CurrentItem As Collection = Nothing
        Dim CurrentPic As String
        Dim CurrentUID As Long
        Dim CurrentFile As String
        Counter = 0
        For Each CurrentItem In FilesToAdd
            CurrentUID = 0
            CurrentPic = ""

            CurrentUID = CurrentItem.Item("WorkUID")
            CurrentPic = CurrentItem.Item("File")
            CurrentFile = ""
            CurrentFile = General.LoadBinaryFile(CurrentPic)
            Prg.DB.AddFileToObject(CurrentUID, "Pictures", CurrentFile, "jpg", "")
            Counter = Counter + 1
            ' For example, the 2nd of 5 files reports 2 / 5 * 100 = 40.
            RaiseEvent ProcessingPercent(Counter / FilesToAdd.Count * 100)
        Next
    End Sub

    ''' <summary>
    ''' Loads every old file before any processing, then sets the property definitions and merges
    ''' products before customers, because reservations need OldImportNumber. It then checks and
    ''' saves the database, attaches the queued pictures and finally runs CleanDB. TempPath must end
    ''' with a path separator, since file names are appended to it directly.
    ''' </summary>
    Public Sub Update(ByVal TempPath As String)
        LoadManufacturers(TempPath)
        LoadLocations(TempPath)
        LoadSuppliers(TempPath)
        LoadMaterials(TempPath)
        LoadDescriptions(TempPath)
        LoadCustomers(TempPath)
        LoadProducts(TempPath)
        LoadSections(TempPath)
        AddCurrentPropertyDefinitions()
        ProcessOldDataProducts(TempPath)
        ProcessOldDataPeople()
        Prg.DB.CheckIntegrity()
        Prg.DB.SaveDB(False)
        ProcessFiles()
        Prg.DB.CleanDB()
    End Sub

End Class
