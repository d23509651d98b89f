''' <summary>
''' Holds one business's whole data set: lists of stores, persons, products, shipping, tax, country
''' and coupon data, plus its preferences, web site and ID counter values, which this class only
''' stores. The Find methods scan these lists linearly and return Nothing when nothing matches.
''' FillData fills placeholders from the name and web site, and Translate looks text up in
''' PropertiesValuesDictionary. Clone and Copy give shallow copies that share every list with the
''' source.
''' </summary>
<Serializable()> _
Public Class BusinessClass
    Inherits StandardClassProceduresClass
    Implements ICloneable

    Public Property DataVersion As Decimal = 1

    Public Property Name As String = ""
    ''' <summary>
    ''' Nothing on a Date means Date.MinValue, and TimeSinceFoundation measures from that value.
    ''' </summary>
    Public Property FoundationDate As Date = Nothing
    Public Property Founder As PersonClass = Nothing
    ''' <summary>
    ''' Each list is created with the instance, so a new business starts with empty lists rather
    ''' than Nothing.
    ''' </summary>
    Public Property Stores As New List(Of StoreClass)
    Public Property Persons As New List(Of PersonClass)
    Public Property Suppliers As New List(Of SupplierClass)
    Public Property SalesReps As New List(Of SalesRepClass)
    Public Property Products As New List(Of ProductClass)
    Public Property Boxes As New List(Of BoxClass)
    Public Property ShippingLocations As New List(Of ShippingLocationClass)
    Public Property ShippingRates As New List(Of ShippingRateClass)
    Public Property ShippingServices As New List(Of ShippingServiceClass)
    Public Property ShippingGrid As ShippingGridClass = Nothing
    Public Property Taxes As New List(Of TaxClass)
    Public Property Countries As New List(Of CountryClass)
    Public Property DefaultCountry As CountryClass = Nothing
    Public Property PropertyDefinitions As New List(Of PropertyDefinitionClass)
    Public Property PropertyGroups As New List(Of GroupPropertyDefinitionsClass)
    Public Property WebSite As WebSiteClass = Nothing
    Public Property ProductLists As New List(Of ProductListClass)
    Public Property CombineProductsQty As New List(Of ProductListClass)
    Public Property Tongues As New List(Of TongueClass)
    Private _ProductIDCount As Int64 = 0
    Private _PersonIDCount As Int64 = 0
    Private _SupplierIDCount As Integer = 0
    Private _PurchaseIDCount As Integer = 0
    Private _FileIDCount As Integer = 0
    Private _ClubMemberIDCount As Int64 = 0
    Public Property Preferences As BusinessPreferencesClass = Nothing
    ''' <summary>
    ''' Translate splits each entry with General.DecodeMessage. Segment 0 is the source text and
    ''' segment N is its text for tongue N.
    ''' </summary>
    Public Property PropertiesValuesDictionary As New List(Of String)
    Public Property PaymentModes As New List(Of PaymentModeClass)
    Public Property DiscountTypes As New List(Of String)
    Public Property WeightPriceUnits As New List(Of WeightPriceUnitClass)
    Public Property Coupons As New List(Of CouponClass)
    Public Property UsedCoupons As New List(Of CouponClass)

    Public Property ProductIDCount As Int64
        Get
            Return _ProductIDCount
        End Get
        Set(ByVal value As Int64)
            _ProductIDCount = value
        End Set
    End Property

    ''' <summary>
    ''' _FileIDCount is an Integer, so a value set through this Int64 property must fit in Integer
    ''' range. SupplierIDCount and PurchaseIDCount work the same way.
    ''' </summary>
    Public Property FileIDCount As Int64
        Get
            Return _FileIDCount
        End Get
        Set(ByVal value As Int64)
            _FileIDCount = value
        End Set
    End Property

    Public Property SupplierIDCount As Int64
        Get
            Return _SupplierIDCount
        End Get
        Set(ByVal value As Int64)
            _SupplierIDCount = value
        End Set
    End Property

    Public Property PersonIDCount As Int64
        Get
            Return _PersonIDCount
        End Get
        Set(ByVal value As Int64)
            _PersonIDCount = value
        End Set
    End Property

    Public Property PurchaseIDCount As Int64
        Get
            Return _PurchaseIDCount
        End Get
        Set(ByVal value As Int64)
            _PurchaseIDCount = value
        End Set
    End Property

    Public Property ClubMemberIDCount As Int64
        Get
            Return _ClubMemberIDCount
        End Get
        Set(ByVal value As Int64)
            _ClubMemberIDCount = value
        End Set
    End Property

    Public Sub New()

        WorkUIDCount += 1
        WorkUID = WorkUIDCount

    End Sub

    ''' <summary>
    ''' Returns a new list of the products with ShowOnWebSite set, in Products order. The list is
    ''' empty, not Nothing, when none qualify.
    ''' </summary>
    Public Function GetWebProducts() As List(Of ProductClass)

        Dim item As ProductClass
        Dim Temp As New List(Of ProductClass)

        For Each item In Products
            If item.ShowOnWebSite Then
                Temp.Add(item)
            End If
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' Applies the same filter but types the result as List(Of Object), since a List(Of
    ''' ProductClass) cannot be passed as one.
    ''' </summary>
    Public Function GetWebProductsObjects() As List(Of Object)

        Dim item As ProductClass
        Dim Temp As New List(Of Object)

        For Each item In Products
            If item.ShowOnWebSite Then
                Temp.Add(item)
            End If
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' MemberwiseClone copies fields without running the constructor. The clone therefore keeps
    ''' this WorkUID and shares every list with the source, so a product added to one shows in both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone

        Dim Temp As Object

        Temp = Me.MemberwiseClone

        Return Temp

    End Function


    Public Function Copy() As BusinessClass

        Dim Temp As BusinessClass = CType(Me.MemberwiseClone(), BusinessClass)
        Return Temp

    End Function

    ''' <summary>
    ''' Country.Name is iterated as a set of strings. A country matches if any of them equals
    ''' TempName ignoring case. The loops never stop early, so with duplicates the last matching
    ''' country is returned.
    ''' </summary>
    Public Function FindCountryByName(ByVal TempName As String) As CountryClass

        Dim Country As CountryClass, Temp As CountryClass = Nothing

        TempName = TempName.ToLower

        For Each Country In _Countries
            For Each item2 As String In Country.Name
                If item2.ToLower = TempName Then
                    Temp = Country
                End If
            Next
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' A linear scan in which the last country with this WorkUID wins.
    ''' </summary>
    Public Function FindCountryByWorkUID(ByVal TempWorkUID As Int64) As CountryClass

        Dim Country As CountryClass, Temp As CountryClass = Nothing

        For Each Country In _Countries
            If Country.WorkUID = TempWorkUID Then
                Temp = Country
            End If
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' Searches every country's States. FindCountryByStateWorkUID does the same scan but returns
    ''' the owning country.
    ''' </summary>
    Public Function FindStateByWorkUID(ByVal TempWorkUID As Int64) As StateClass

        Dim Country As CountryClass, State As StateClass, Temp As StateClass = Nothing

        For Each Country In _Countries
            For Each State In Country.States
                If State.WorkUID = TempWorkUID Then
                    Temp = State
                End If
            Next
        Next

        Return Temp

    End Function

    Public Function FindCountryByStateWorkUID(ByVal TempWorkUID As Int64) As CountryClass

        Dim Country As CountryClass, State As StateClass, Temp As CountryClass = Nothing

        For Each Country In _Countries
            For Each State In Country.States
                If State.WorkUID = TempWorkUID Then
                    Temp = Country
                End If
            Next
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' A box has a single Name string, compared ignoring case.
    ''' </summary>
    Public Function FindBoxByName(ByVal TempName As String) As BoxClass

        Dim item As BoxClass, Temp As BoxClass = Nothing

        TempName = TempName.ToLower

        For Each item In _Boxes
            If item.Name.ToLower = TempName Then
                Temp = item
            End If
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' Matches any of the service's names ignoring case, and the last match wins, as in
    ''' FindCountryByName.
    ''' </summary>
    Public Function FindShippingServiceByName(ByVal TempName As String) As ShippingServiceClass

        Dim item As ShippingServiceClass, Temp As ShippingServiceClass = Nothing

        TempName = TempName.ToLower

        For Each item In _ShippingServices
            For Each item2 As String In item.Name
                If item2.ToLower = TempName Then
                    Temp = item
                End If
            Next
        Next

        Return Temp

    End Function

    Public Function FindShippingLocationByName(ByVal TempName As String) As ShippingLocationClass

        Dim item As ShippingLocationClass, Temp As ShippingLocationClass = Nothing

        TempName = TempName.ToLower

        For Each item In _ShippingLocations
            For Each item2 As String In item.Name
                If item2.ToLower = TempName Then
                    Temp = item
                End If
            Next
        Next

        Return Temp

    End Function

    ''' <summary>
    ''' The scan runs inside a lock on Products, so it does not interleave with other code that
    ''' locks the same list. Returns the product whose ID equals TempID.
    ''' </summary>
    Public Function FindProductByID(ByVal TempID As String) As ProductClass

        Dim Counter As Int64, Temp As ProductClass = Nothing

        SyncLock Products
            Dim Found As Boolean
            Found = False
            For Counter = 0 To Products.Count - 1 And Not Found
                If Products(Counter).ID = TempID Then
                    Temp = Products(Counter)
                    Found = True
                End If
            Next
        End SyncLock

        Return Temp

    End Function

    ''' <summary>
    ''' Performs the same locked scan over Persons.
    ''' </summary>
    Public Function FindPersonByID(ByVal TempID As String) As PersonClass

        Dim Counter As Int64
        Dim Temp As PersonClass = Nothing

        SyncLock Persons
            Dim Found As Boolean
            Found = False
            For Counter = 0 To Persons.Count - 1 And Not Found
                If Persons(Counter).ID = TempID Then
                    Temp = Persons(Counter)
                    Found = True
                End If
            Next
        End SyncLock

        Return Temp

    End Function

    ''' <summary>
    ''' FoundationDate is converted to UTC before it is compared with UtcNow. The converted value is
    ''' a temporary, so the ByRef parameter cannot change FoundationDate. On an exception the
    ''' message is shown and the result is returned anyway, possibly unfilled.
    ''' </summary>
    Public Function TimeSinceFoundation() As TimeWorkClass

        Dim Temp As New TimeWorkClass

        Try
            Temp.DateDifference(_FoundationDate.ToUniversalTime, Date.UtcNow)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return Temp

    End Function

    ''' <summary>
    ''' Only SalesRepClass is handled, matched by its full type name. The returned list names each
    ''' collection that lost the object, so it is empty when the rep was not in SalesReps. Any other
    ''' type shows a message box and nothing is removed.
    ''' </summary>
    Public Function RemoveChild(ByRef TempObject As Object) As List(Of String)

        Dim TempObjectType As String, Temp As New List(Of String)

        TempObjectType = TempObject.GetType.ToString

        If TempObjectType = "DBClasses.SalesRepClass" Then
            If _SalesReps.Contains(TempObject) Then
                _SalesReps.Remove(TempObject)
                Temp.Add("SalesReps")
            End If
        Else
            MsgBox("DBSerial->BusinessClass->RemoveChild: Please add routine for object type:" + TempObject.GetType.ToString)
        End If

        Return Temp

    End Function

    ''' <summary>
    ''' With no WebSite, the [Business.WebSite] placeholder becomes empty, so "Visit
    ''' [Business.WebSite]" gives "Visit ".
    ''' </summary>
    Public Function FillData(ByVal TempText As String) As String

        Dim Temp As String = ""
        Temp = TempText
        Temp = Temp.Replace("[Business.Name]", _Name)

        If Not IsNothing(_WebSite) Then
            Temp = Temp.Replace("[Business.WebSite]", _WebSite.WebSiteBaseAddress)
        Else
            Temp = Temp.Replace("[Business.WebSite]", "")
        End If


        Return Temp

    End Function

    ''' <summary>
    ''' Every entry is checked, and when segment 0 equals TempText and a segment exists at index
    ''' TempTongue, that segment becomes the result, so a later match overwrites an earlier one. For
    ''' example, segments Hello and Hola with TempTongue 1 give Hola, while TempTongue 2 takes
    ''' nothing because the entry is too short.
    ''' </summary>
    Public Function Translate(ByVal TempText As String, ByVal TempTongue As Integer) As String

        Dim framework As String, translated As String
        Dim segments As List(Of String)
        translated = ""
        framework = ""

        For Each framework In _PropertiesValuesDictionary
            segments = General.DecodeMessage(framework)

            If TempText = segments(0) Then
                If segments.Count - 1 >= TempTongue Then
                    translated = (segments(TempTongue))
                End If
            End If

        Next

        ' No match, too few segments and an empty translation all fall back to the original text.
        If translated = "" Then translated = TempText

        Return translated

    End Function

End Class
