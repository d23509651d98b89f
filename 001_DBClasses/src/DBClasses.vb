' Serializable settings and web-order data classes, plus a shared helper class that creates
' objects by name, lists their property names and reserves work IDs. Most classes inherit
' StandardClassProceduresClass, and their constructors add one to the shared WorkUIDCount and take
' the new value as their WorkUID. GetNewWorkUIDs advances that same counter, so IDs it hands out
' are not given to objects built later by these constructors. TaxClass decides whether an item is
' exempt by comparing normalised "name==>value" strings. The web classes turn order quantities
' into display strings.
#Region "Software Settings"
#Region "Taxes"
''' <summary>
''' A tax whose percentage applies to every item except those whose property values match an entry
''' in ExcludedProductsByProperties.
''' </summary>
<System.Serializable()> Public Class TaxClass
    Inherits StandardClassProceduresClass

    Public Property Name As New List(Of String)
    ''' <summary>
    ''' Decimal cannot hold Nothing, so this starts as 0.
    ''' </summary>
    Public Property Percentage As Decimal = Nothing
    Public Property AddPreviousTaxesToTotal As Boolean = False
    Public Property RoundUpFrom As Decimal 'should be used only with currencies where the smallest unit is the 1/100 of the main unit (ex: euro / cent) : should be set to 0.5 for example to be round up if next unit is 0.5 or greater (0.6, 0.7, ... or 0.51 , 0.52, but not 0.49) and round down if cent is 0.49 or less. If set to nothing, no rounding will occur. 
    Public Property ExcludedProductsByProperties As New List(Of PropertyValueClass) 'the product will not have the taxes applied if its properties fit the definition

    Public Property TaxAlias As TaxClass = Nothing 'puts the percentage to nothing if not null and TaxAlias is not null


    ''' <summary>
    ''' The shared counter goes up before it is read, so each new tax gets the next number: with the
    ''' counter at 41, this object gets 42 and the counter stays at 42.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' TempItem is untyped and late bound, so it only needs a PropertyValues collection whose
    ''' entries expose Name(0) and Value. A Nothing item, or an empty exclusion list, leaves the
    ''' result True.
    ''' </summary>
    Public Function IsItemTaxable(ByRef TempItem) As Boolean
        Dim ReturnValue As Boolean = True
        Dim ItemProperties As New List(Of String)
        Dim ItemProperty As PropertyValueClass
        Dim ExcludedItemProperty As PropertyValueClass
        Dim ItemPropertyString As String

        If Not IsNothing(TempItem) Then
            For Each ItemProperty In TempItem.PropertyValues

                ItemPropertyString = ""
                ' Only the first entry of Name is used. Both sides are lower-cased and passed
                ' through General.RemoveAccentedCharacters, so a name "COLOR" with value "Red"
                ' matches an exclusion with name "color" and value "red", both giving
                ' "color==>red".
                ItemPropertyString = General.RemoveAccentedCharacters(ItemProperty.Name(0).ToLower()) & "==>" & General.RemoveAccentedCharacters(ItemProperty.Value.ToLower)

                ItemProperties.Add(ItemPropertyString)

            Next

            Dim Excluded As Boolean = False
            For Each ExcludedItemProperty In Me.ExcludedProductsByProperties
                ' A single matching exclusion is enough to exempt the item. The loop does not stop
                ' early, but more matches do not change the result.
                If ItemProperties.Contains(General.RemoveAccentedCharacters(ExcludedItemProperty.Name(0).ToLower()) & "==>" & General.RemoveAccentedCharacters(ExcludedItemProperty.Value.ToLower)) Then
                    Excluded = True
                End If
            Next

            ' Taxable means no exclusion matched.
            ReturnValue = Not Excluded
        End If

        Return ReturnValue
    End Function

End Class
#End Region

#End Region

#Region "Tongues"


<System.Serializable()> Public Class TongueClass
    Inherits StandardClassProceduresClass

    Public Property Name As String = ""

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class
#End Region

#Region "Group Deletion"
<System.Serializable()> Public Class GroupDelClass

End Class

#End Region


#Region "Number format"
<System.Serializable()> Public Class NumberFormatClass
    Inherits StandardClassProceduresClass

    Public Property Name As String = ""
    Public Property DecimalPlaces As Integer = 0
    Public Property ThousandSeparator As String = ""
    Public Property DecimalSeparator As String = ""

End Class
#End Region

#Region "Web"
''' <summary>
''' One web order with its buyer contact details, shipping cost and ordered products.
''' QuantitiesHaveBeenProcessed and RemovedFromWebSite are flags that other code sets.
''' </summary>
<System.Serializable()> Public Class WebOrderClass
    Inherits StandardClassProceduresClass

    Public Property OrderNumber As String = ""
    ''' <summary>
    ''' The initializer runs for each new instance, so OrderDate is the moment the object was
    ''' created, including objects that are about to be filled from stored data.
    ''' </summary>
    Public Property OrderDate As Date = Now
    Public Property Language As Integer = 0
    Public Property Products As New List(Of WebOrderProductClass)
    Public Property ShippingDestination As String = ""
    Public Property ShippingAmount As Decimal = 0
    Public Property MemberID As String = "" 'old orders will have an empty member ID
    Public Property CouponCode As String = "" 'coupon code if any
    Public Property QuantitiesHaveBeenProcessed As Boolean = False
    Public Property RemovedFromWebSite As Boolean = False
    Public Property Name As String = ""
    Public Property Email As String = ""
    Public Property Phone As String = ""
    Public Property Notes As String = ""

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

End Class
<System.Serializable()> Public Class WebOrderProductClass
    Inherits StandardClassProceduresClass

    Public Property ID As String = ""
    Public Property Name As String = ""
    Public Property Quantities As New List(Of WebOrderQuantityClass)


    ''' <summary>
    ''' A new list is built on each read, in the same order as Quantities, so changes made to the
    ''' returned list do not affect the order. No quantities gives an empty list.
    ''' </summary>
    Public ReadOnly Property QuantitiesStrings As List(Of String)
        Get
            Dim Result As New List(Of String)
            Dim Quantity As WebOrderQuantityClass
            For Each Quantity In Me.Quantities
                Result.Add(Quantity.QuantityString)
            Next
            Return Result
        End Get
    End Property

    Public ReadOnly Property QuantitiesPricesStrings As List(Of String)
        Get
            Dim Result As New List(Of String)
            Dim Quantity As WebOrderQuantityClass
            For Each Quantity In Me.Quantities
                Result.Add(Quantity.QuantityPriceString)
            Next
            Return Result
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

<System.Serializable()> Public Class WebOrderQuantityClass
    Inherits StandardClassProceduresClass

    Public Property Quantity As Integer = 0
    Public Property BundleQuantity As Integer = 0
    Public Property BundleName As String = ""
    Public Property UnitPrice As Decimal = 0

    ''' <summary>
    ''' With Quantity 2, BundleName "Box" and BundleQuantity 12 this gives "2 x Box (12)". With a
    ''' blank BundleName it gives "2 x (12)".
    ''' </summary>
    Public ReadOnly Property QuantityString As String
        Get
            If Me.BundleName <> "" Then
                Return Me.Quantity.ToString & " x " & Me.BundleName & " (" & Me.BundleQuantity.ToString & ")"
            Else
                Return Me.Quantity.ToString & " x (" & Me.BundleQuantity.ToString & ")"
            End If
        End Get
    End Property

    Public ReadOnly Property QuantityPriceString As String
        Get
            If Me.BundleName <> "" Then
                ' The "0.00" format always shows two decimals, so a UnitPrice of 3.5 gives "2 x
                ' Box (12) 3.50". The decimal separator follows the current culture, not
                ' NumberFormatClass.
                Return Me.Quantity.ToString & " x " & Me.BundleName & " (" & Me.BundleQuantity.ToString & ") " & Format(Me.UnitPrice, "0.00")
            Else
                Return Me.Quantity.ToString & " x (" & Me.BundleQuantity.ToString & ") " & Format(Me.UnitPrice, "0.00")
            End If

        End Get
    End Property

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

<System.Serializable()> Public Class WebHtmlTemplateClass
    Inherits StandardClassProceduresClass

    Public Property ID As String = "" 'example "index", "products", "categoriesindex", "shipping", etc...
    Public Property FileName As String = "" 'the HTML Template file name to get the pages from, ex: "c:\templates\index.html", etc...
    Public Property Template As New List(Of String) 'loaded from the html template file

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' Site-wide web settings. DefaultSortProperty and NumberFormat are object references that stay
''' Nothing until assigned, so code that reads them must allow for that.
''' </summary>
<System.Serializable()> Public Class WebSiteClass
    Inherits StandardClassProceduresClass

    'all the settings from the web (copyright, orders email address, etc)
    Public Property PaypalEmail As String = ""
    Public Property PaypalCountryCode As String = ""
    Public Property PaypalCurrency As String = ""
    Public Property PaypalLanguageCode As String = ""

    Public Property InformationsRequestEmail As String = ""
    Public Property PicturesCopyright As String = ""
    Public Property OrdersEmail As String = ""
    Public Property WebSiteBaseAddress As String = ""
    Public Property ThumbnailMaxWidth As Integer = 0
    Public Property ThumbnailMaxHeight As Integer = 0
    Public Property MaxProductsPerPage As Integer = 0
    Public Property RequireTrackingForOrdersOver As Decimal = 0

    Public Property MainPageFileName As String = ""
    Public Property DefaultSortProperty As PropertyDefinitionClass = Nothing

    Public Property EnableWebStats As Boolean = False

    Public Property Templates As New List(Of WebHtmlTemplateClass) 'the HTML Templates to generate the pages from

    Public Property ExcludedAgents As New List(Of String) 'a list of user agents (used to identify a web browser) to exclude from web stats generation. Not case sensitive.

    Public Property NumberFormat As NumberFormatClass = Nothing


    Public Property PropertiesToExcludeFromSort As New List(Of String) 'the properties name as string

    Public Property MemberLoginActivated As Boolean = False

    Public Property PropertiesForMenu As New List(Of String) 'list of links (properties definition caption) to put in the side menu

    Public Sub New()
        MyBase.New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class
#End Region

Public Class DBClasses

    ''' <summary>
    ''' There is no As clause, so the result is typed Object. It is whatever GetNewInstance returns
    ''' for the given class name.
    ''' </summary>
    Public Shared Function GetNewInstanceOf(ByVal TempClassName As String)

        Dim ReturnValue As Object = Nothing
        ReturnValue = GetNewInstance(TempClassName)

        Return ReturnValue
    End Function

    ''' <summary>
    ''' The property names from the late-bound GetProperties are sorted in place, then added as
    ''' Collection keys, each with its position as the item. For example, "Price" and "Name" give
    ''' Name→0 and Price→1.
    ''' </summary>
    Public Shared Function GetShortProperties(ByRef TempObject As Object) As Collection
        Dim ReturnValue As New Collection
        Dim i As Integer
        Dim Values As List(Of String) = TempObject.GetProperties
        General.SortListOfString(Values)
        i = 0

        For Each Value As String In Values
            ' Collection.Add takes the item first and the key second. Keys must be unique,
            ' ignoring case, so two names differing only in case would make Add throw.
            ReturnValue.Add(i, Value)
            i += 1
        Next

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Reserves a block of consecutive IDs from the shared counter. With the counter at 10, a
    ''' request for 3 returns 11, 12 and 13 and leaves the counter at 13.
    ''' </summary>
    Public Shared Function GetNewWorkUIDs(ByVal TempQuantityRequested As Integer) As List(Of Long)
        Dim ReturnValue As New List(Of Long)

        Dim i As Integer

        ' A request of zero or less skips the loop, returning an empty list and leaving the
        ' counter unchanged.
        For i = 1 To TempQuantityRequested
            StandardClassProceduresClass.WorkUIDCount += 1
            ReturnValue.Add(StandardClassProceduresClass.WorkUIDCount)
        Next

        Return ReturnValue
    End Function

End Class
