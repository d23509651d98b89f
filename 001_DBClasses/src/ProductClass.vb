''' <summary>
''' Describes one catalog item: its names and descriptions as lists, a PriceClass, bundles, stock
''' counts, costs, files, links and supplier codes. Most members only store values, and the computed
''' ones combine them. TotalSellValue multiplies stock by PriceClass.GetFinalPrice for the item and
''' for each bundle. TotalInStock adds bundle stock scaled by bundle Quantity, and ScanCodesAll
''' merges bundle codes with the item's own. The first Name entry is the display text for buttons
''' and lists, and the ForSearch properties return accent-stripped copies of the text fields.
''' </summary>
<System.Serializable()> _
Public Class ProductClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _ID As String = ""
    Private _OldImportNumber As Integer = 0
    ''' <summary>
    ''' A product can have several names; index 0 is what GetText, GetButtonText and
    ''' GetButtonWithData show.
    ''' </summary>
    Private _Name As List(Of String) = New List(Of String)
    Private _Description As List(Of String) = New List(Of String)
    Private _Notes As String = ""
    Private _InvoiceNotes As String = ""
    ''' <summary>
    ''' Starts as Nothing, and GetTotalSellValue calls GetFinalPrice on it, so it must be assigned
    ''' before TotalSellValue is read.
    ''' </summary>
    Private _Price As PriceClass = Nothing
    ''' <summary>
    ''' Each bundle carries its own stock, price, quantity and scan codes, and all of them feed the
    ''' totals below.
    ''' </summary>
    Private _Bundles As List(Of BundleClass) = New List(Of BundleClass)
    Private _PropertyValues As List(Of PropertyValueClass) = New List(Of PropertyValueClass)
    Private _Pictures As List(Of FileClass) = New List(Of FileClass)
    Private _DataFiles As List(Of FileClass) = New List(Of FileClass)
    Private _WebLinks As List(Of ContactWebSiteClass) = New List(Of ContactWebSiteClass)
    Private _Manufacturer As ManufacturerClass = Nothing
    Private _Dimensions As DimensionsClass = Nothing
    Private _BoxDimensions As DimensionsClass = Nothing
    Private _ScanCodes As List(Of String) = New List(Of String)
    Private _Costs As List(Of CostClass) = New List(Of CostClass)
    Private _InProductList As List(Of ProductListClass) = New List(Of ProductListClass)
    Private _SoldQuantity As Integer = 0
    Private _SoldAmount As Decimal = 0
    Private _SoldProfit As Decimal = 0
    ''' <summary>
    ''' Count of single units; bundle stock is kept on each BundleClass and added in
    ''' GetTotalInStock.
    ''' </summary>
    Private _InStock As Integer = 0
    Private _Damaged As Integer = 0
    Private _Discontinued As Boolean = False
    Private _Holdings As List(Of HoldingClass) = New List(Of HoldingClass)
    Private _UseReleaseDate As Boolean = False
    ''' <summary>
    ''' Date is a value type, so Nothing here means its default value, midnight on 1 January of year
    ''' 1.
    ''' </summary>
    Private _ReleaseDate As Date = Nothing
    Private _ShowOnWebSite As Boolean = False
    Private _SoldOnlyInStore As Boolean = False
    Private _SupplierCodes As List(Of SupplierCodeClass) = New List(Of SupplierCodeClass)
    Private _Locations As List(Of LocationClass) = New List(Of LocationClass)
    Private _SpecialOrderDelayWeeks As String = ""

#End Region

#Region " properties "
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property OldImportNumber() As Integer
        Get
            Return _OldImportNumber
        End Get
        Set(ByVal value As Integer)
            _OldImportNumber = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the live list, so callers add or remove names in place, while the
    ''' setter replaces the reference; the other list properties work the same way.
    ''' </summary>
    Public Property Name() As List(Of String)
        Get
            Return _Name
        End Get
        Set(ByVal value As List(Of String))
            _Name = value
        End Set
    End Property

    Public Property Description() As List(Of String)
        Get
            Return _Description
        End Get
        Set(ByVal value As List(Of String))
            _Description = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    Public Property InvoiceNotes() As String
        Get
            Return _InvoiceNotes
        End Get
        Set(ByVal value As String)
            _InvoiceNotes = value
        End Set
    End Property

    Public Property Price() As PriceClass
        Get
            Return _Price
        End Get
        Set(ByVal value As PriceClass)
            _Price = value
        End Set
    End Property

    Public Property Bundles() As List(Of BundleClass)
        Get
            Return _Bundles
        End Get
        Set(ByVal value As List(Of BundleClass))
            _Bundles = value
        End Set
    End Property

    Public Property PropertyValues() As List(Of PropertyValueClass)
        Get
            Return _PropertyValues
        End Get
        Set(ByVal value As List(Of PropertyValueClass))
            _PropertyValues = value
        End Set
    End Property

    Public Property Pictures() As List(Of FileClass)
        Get
            Return _Pictures
        End Get
        Set(ByVal value As List(Of FileClass))
            _Pictures = value
        End Set
    End Property

    Public Property DataFiles() As List(Of FileClass)
        Get
            Return _DataFiles
        End Get
        Set(ByVal value As List(Of FileClass))
            _DataFiles = value
        End Set
    End Property

    Public Property WebLinks() As List(Of ContactWebSiteClass)
        Get
            Return _WebLinks
        End Get
        Set(ByVal value As List(Of ContactWebSiteClass))
            _WebLinks = value
        End Set
    End Property

    Public Property Manufacturer() As ManufacturerClass
        Get
            Return _Manufacturer
        End Get
        Set(ByVal value As ManufacturerClass)
            _Manufacturer = value
        End Set
    End Property

    Public Property Dimensions() As DimensionsClass
        Get
            Return _Dimensions
        End Get
        Set(ByVal value As DimensionsClass)
            _Dimensions = value
        End Set
    End Property

    Public Property BoxDimensions() As DimensionsClass
        Get
            Return _BoxDimensions
        End Get
        Set(ByVal value As DimensionsClass)
            _BoxDimensions = value
        End Set
    End Property

    Public Property ScanCodes() As List(Of String)
        Get
            Return _ScanCodes
        End Get
        Set(ByVal value As List(Of String))
            _ScanCodes = value
        End Set
    End Property

    Public Property Costs() As List(Of CostClass)
        Get
            Return _Costs
        End Get
        Set(ByVal value As List(Of CostClass))
            _Costs = value
        End Set
    End Property

    Public Property InProductList() As List(Of ProductListClass)
        Get
            Return _InProductList
        End Get
        Set(ByVal value As List(Of ProductListClass))
            _InProductList = value
        End Set
    End Property

    Public Property SoldQuantity() As Integer
        Get
            Return _SoldQuantity
        End Get
        Set(ByVal value As Integer)
            _SoldQuantity = value
        End Set
    End Property

    Public Property SoldAmount() As Decimal
        Get
            Return _SoldAmount
        End Get
        Set(ByVal value As Decimal)
            _SoldAmount = value
        End Set
    End Property

    Public Property SoldProfit() As Decimal
        Get
            Return _SoldProfit
        End Get
        Set(ByVal value As Decimal)
            _SoldProfit = value
        End Set
    End Property

    Public Property InStock() As Integer
        Get
            Return _InStock
        End Get
        Set(ByVal value As Integer)
            _InStock = value
        End Set
    End Property

    Public Property Damaged() As Integer
        Get
            Return _Damaged
        End Get
        Set(ByVal value As Integer)
            _Damaged = value
        End Set
    End Property

    Public Property Discontinued() As Boolean
        Get
            Return _Discontinued
        End Get
        Set(ByVal value As Boolean)
            _Discontinued = value
        End Set
    End Property

    Public Property Holdings() As List(Of HoldingClass)
        Get
            Return _Holdings
        End Get
        Set(ByVal value As List(Of HoldingClass))
            _Holdings = value
        End Set
    End Property


    Public Property UseReleaseDate() As Boolean
        Get
            Return _UseReleaseDate
        End Get
        Set(ByVal value As Boolean)
            _UseReleaseDate = value
        End Set
    End Property

    Public Property ReleaseDate() As Date
        Get
            Return _ReleaseDate
        End Get
        Set(ByVal value As Date)
            _ReleaseDate = value
        End Set
    End Property

    Public Property ShowOnWebSite() As Boolean
        Get
            Return _ShowOnWebSite
        End Get
        Set(ByVal value As Boolean)
            _ShowOnWebSite = value
        End Set
    End Property

    Public Property SoldOnlyInStore() As Boolean
        Get
            Return _SoldOnlyInStore
        End Get
        Set(ByVal value As Boolean)
            _SoldOnlyInStore = value
        End Set
    End Property

    Public Property SupplierCodes() As List(Of SupplierCodeClass)
        Get
            Return _SupplierCodes
        End Get
        Set(ByVal value As List(Of SupplierCodeClass))
            _SupplierCodes = value
        End Set
    End Property

    Public Property Locations() As List(Of LocationClass)
        Get
            Return _Locations
        End Get
        Set(ByVal value As List(Of LocationClass))
            _Locations = value
        End Set
    End Property

    Public Property SpecialOrderDelayWeeks() As String
        Get
            Return _SpecialOrderDelayWeeks
        End Get
        Set(ByVal value As String)
            _SpecialOrderDelayWeeks = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new list on each call: the product's own codes first, then each bundle's codes in
    ''' bundle order, with duplicates kept. Changing the result does not touch the product.
    ''' </summary>
    Public ReadOnly Property ScanCodesAll() As List(Of String)
        Get
            Dim ScanCodes As New List(Of String)
            'Add all the products scan codes
            For Each TempCode As String In _ScanCodes
                ScanCodes.Add(TempCode)
            Next
            'Add all the bundles scan codes
            For Each TempBundle As BundleClass In _Bundles
                For Each TempCode As String In TempBundle.ScanCodes
                    ScanCodes.Add(TempCode)
                Next
            Next
            Return ScanCodes
        End Get
    End Property

    ''' <summary>
    ''' One entry per name in the same order, each passed through General.RemoveAccentedCharacters;
    ''' the stored names are not changed.
    ''' </summary>
    Public ReadOnly Property NameForSearch() As List(Of String)
        Get
            Dim TempNames As New List(Of String)
            Dim TempName As String = ""
            For Each TempName In _Name
                TempNames.Add(General.RemoveAccentedCharacters(TempName))
            Next
            Return TempNames
        End Get
    End Property
    Public ReadOnly Property DescriptionForSearch() As List(Of String)
        Get
            Dim TempDescriptions As New List(Of String)
            Dim TempDescription As String = ""
            For Each TempDescription In _Description
                TempDescriptions.Add(General.RemoveAccentedCharacters(TempDescription))
            Next
            Return TempDescriptions
        End Get
    End Property
    Public ReadOnly Property NotesForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Notes)
        End Get
    End Property
    Public ReadOnly Property InvoiceNotesForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_InvoiceNotes)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and copies the new value into WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

    Public ReadOnly Property TotalCost() As Decimal
        Get
            Return GetTotalCost()
        End Get
    End Property
    Public ReadOnly Property TotalSellValue() As Decimal
        Get
            Return GetTotalSellValue()
        End Get
    End Property
    Public ReadOnly Property TotalInStock() As Long
        Get
            Return GetTotalInStock()
        End Get
    End Property
    Private Function GetTotalCost() As Decimal
        Dim TotalCost As Decimal = 0
        ' An empty Costs list totals 0.
        For Each Cost As CostClass In _Costs
            TotalCost = TotalCost + Cost.TotalCost
        Next
        Return TotalCost
    End Function
    Private Function GetTotalSellValue() As Decimal
        Dim TotalSellValue As Decimal = 0

        Dim TempPriceDec As Decimal = 0
        ' Uses the non-member final price, after any active discount. Example: 10 in stock at 2.50
        ' gives 25.00, and a bundle with 3 in stock at 6.00 adds 18.00, for 43.00 in all.
        TempPriceDec = _InStock * _Price.GetFinalPrice
        TotalSellValue = TempPriceDec

        For Each TempBundle As BundleClass In _Bundles
            Dim BundlePriceDec As Decimal = 0
            BundlePriceDec = (TempBundle.InStock * TempBundle.Price.GetFinalPrice)
            TotalSellValue = TotalSellValue + BundlePriceDec
        Next
        Return TotalSellValue
    End Function
    Private Function GetTotalInStock() As Long
        Dim TotalInStock As Long = 0
        TotalInStock = _InStock

        For Each TempBundle As BundleClass In _Bundles
            ' Bundle stock is counted in single units: InStock 10 plus a 6-unit bundle with 3 in
            ' stock gives 10 + 18 = 28.
            TotalInStock = TotalInStock + (TempBundle.InStock * TempBundle.Quantity)
        Next

        Return TotalInStock
    End Function


    ''' <summary>
    ''' Late-bound, so the template must expose a settable Text member. The object is changed in
    ''' place and returned as the same instance, not a copy, with the first name or an empty string
    ''' as its text.
    ''' </summary>
    Public Function GetButtonWithData(ByVal TempButtonTemplate As Object) As Object
        Dim ReturnObj As Object = Nothing
        Dim TempButtonText As String = ""
        If Name.Count > 0 Then
            TempButtonText = Name.Item(0)
        Else
            TempButtonText = ""
        End If
        TempButtonTemplate.Text = TempButtonText
        Return TempButtonTemplate
    End Function


    ''' <summary>
    ''' Uses the same first-name rule as GetButtonWithData and returns an empty string when there
    ''' are no names.
    ''' </summary>
    Public Function GetButtonText() As String
        Dim TempText As String
        If Name.Count > 0 Then
            TempText = Name.Item(0)
        Else
            TempText = ""
        End If

        Return TempText
    End Function

    ''' <summary>
    ''' Deletes one entry from the Name list; an index outside 0 to Count-1 is ignored.
    ''' </summary>
    Public Sub RemoveTongue(ByRef TempIndex As Integer)
        If TempIndex >= 0 AndAlso TempIndex < _Name.Count Then
            _Name.RemoveAt(TempIndex)
        End If
    End Sub

    ''' <summary>
    ''' Falls back to "?" rather than an empty string when there are no names.
    ''' </summary>
    Public Function GetText() As String
        Dim TempText As String = ""
        If Name.Count > 0 Then
            TempText = Name.Item(0)
        Else
            TempText = "?"
        End If

        'remove the last 2 characters if they are a return character that will make not appear in listboxes
        If TempText.Length >= 2 AndAlso TempText.Substring(TempText.Length - 2) = vbCrLf Then
            TempText = TempText.Substring(0, TempText.Length - 2)
        End If

        Return TempText
    End Function

    Public Function GetBundleFromQuantity(ByVal TempQuantity As Integer) As BundleClass
        Dim ReturnObj As BundleClass = Nothing

        ' The loop does not stop at the first match, so when several bundles share the quantity
        ' the last one is returned; Nothing comes back when none match.
        For Each TempBundle As BundleClass In Bundles
            If TempBundle.Quantity = TempQuantity Then
                ReturnObj = TempBundle
            End If
        Next
        Return ReturnObj
    End Function

    Public Function GetBundleNameFromQuantity(ByVal TempQuantity As Integer) As List(Of String)
        Dim ReturnObj As New List(Of String)

        For Each TempBundle As BundleClass In Bundles
            If TempBundle.Quantity = TempQuantity Then
                ' Names are gathered from every bundle with that quantity, in bundle order.
                For Each TempName As String In TempBundle.Name
                    ReturnObj.Add(TempName)
                Next
            End If
        Next
        ' A single empty string stands in for no match, so callers can always read Item(0).
        If ReturnObj.Count = 0 Then ReturnObj.Add("")
        Return ReturnObj
    End Function


End Class
