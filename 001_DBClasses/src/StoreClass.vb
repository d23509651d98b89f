''' <summary>
''' Models one store: its address, contact lists, staff, product lists, templates and defaults.
''' Besides holding state, it removes a child sales rep by type, renders its address as text, and
''' fills [Store.X] placeholders in a template string from its address and its first contact
''' entries. GetText and FillData read _Address directly, and the constructor leaves it as Nothing,
''' so Address must be set first, either through the setter or through GetDemoData.
''' </summary>
<System.Serializable()> Public Class StoreClass
    Inherits StandardClassProceduresClass

    'Private Variables
    Private _Address As AddressClass
    Private _ApplicableTaxes As List(Of TaxClass)
    Private _BusinessHours As BusinessHoursClass
    Private _SalesReps As List(Of SalesRepClass)
    Private _Managers As List(Of PersonClass)
    Private _Phones As List(Of ContactPhoneClass)
    Private _Emails As List(Of ContactEmailClass)
    Private _WebSites As List(Of ContactWebSiteClass)
    Private _ProductLists As List(Of ProductListClass)
    ''' <summary>
    ''' An object reference, unlike the string defaults below; nothing here checks that it is one of
    ''' ProductLists.
    ''' </summary>
    Private _DefaultProductList As ProductListClass
    Private _Locations As List(Of LocationClass)
    Private _InvoiceTemplates As List(Of InvoiceTemplateClass)
    ''' <summary>
    ''' Stored as a name, not a reference; nothing here checks that it names an entry of
    ''' InvoiceTemplates.
    ''' </summary>
    Private _DefaultInvoiceTemplate As String
    Private _PaymentMethods As List(Of String)
    Private _DefaultPaymentMethod As String
    Private _ShippingServices As List(Of String)
    Private _DefaultShippingService As String


#Region "Public Variables"

    Property Address As AddressClass
        Set(value As AddressClass)
            _Address = value
        End Set
        Get
            Return _Address
        End Get
    End Property

    Property ApplicableTaxes As List(Of TaxClass)
        Set(value As List(Of TaxClass))
            _ApplicableTaxes = value
        End Set
        Get
            Return _ApplicableTaxes
        End Get
    End Property


    Property BusinessHours As BusinessHoursClass
        Set(value As BusinessHoursClass)
            _BusinessHours = value
        End Set
        Get
            Return _BusinessHours
        End Get
    End Property


    Property SalesReps As List(Of SalesRepClass)
        Set(value As List(Of SalesRepClass))
            _SalesReps = value
        End Set
        Get
            Return _SalesReps
        End Get
    End Property


    Public Property Managers() As List(Of PersonClass)
        Set(value As List(Of PersonClass))
            _Managers = value
        End Set
        Get
            Return _Managers
        End Get
    End Property


    Property Phones As List(Of ContactPhoneClass)
        Set(value As List(Of ContactPhoneClass))
            _Phones = value
        End Set
        Get
            Return _Phones
        End Get
    End Property


    Property Emails As List(Of ContactEmailClass)
        Set(value As List(Of ContactEmailClass))
            _Emails = value
        End Set
        Get
            Return _Emails
        End Get
    End Property


    Property WebSites As List(Of ContactWebSiteClass)
        Set(value As List(Of ContactWebSiteClass))
            _WebSites = value
        End Set
        Get
            Return _WebSites
        End Get
    End Property


    Property ProductLists As List(Of ProductListClass)
        Set(value As List(Of ProductListClass))
            _ProductLists = value
        End Set
        Get
            Return _ProductLists
        End Get
    End Property


    Property DefaultProductList As ProductListClass
        Set(value As ProductListClass)
            _DefaultProductList = value
        End Set
        Get
            Return _DefaultProductList
        End Get
    End Property


    Property Locations As List(Of LocationClass)
        Set(value As List(Of LocationClass))
            _Locations = value
        End Set
        Get
            Return _Locations
        End Get
    End Property


    Property InvoiceTemplates As List(Of InvoiceTemplateClass)
        Set(value As List(Of InvoiceTemplateClass))
            _InvoiceTemplates = value
        End Set
        Get
            Return _InvoiceTemplates
        End Get
    End Property


    Property DefaultInvoiceTemplate As String
        Set(value As String)
            _DefaultInvoiceTemplate = value
        End Set
        Get
            Return _DefaultInvoiceTemplate
        End Get
    End Property


    Property PaymentMethods As List(Of String)
        Set(value As List(Of String))
            _PaymentMethods = value
        End Set
        Get
            Return _PaymentMethods
        End Get
    End Property


    Property DefaultPaymentMethod As String
        Set(value As String)
            _DefaultPaymentMethod = value
        End Set
        Get
            Return _DefaultPaymentMethod
        End Get
    End Property


    Property ShippingServices As List(Of String)
        Set(value As List(Of String))
            _ShippingServices = value
        End Set
        Get
            Return _ShippingServices
        End Get
    End Property


    Property DefaultShippingService As String
        Set(value As String)
            _DefaultShippingService = value
        End Set
        Get
            Return _DefaultShippingService
        End Get
    End Property
#End Region

    'New Sub
    Sub New()

        'Set default variables
        _Address = Nothing    'Purposely put to nothing otherwise, it will cause infinite loop. Always set address by another way.
        _ApplicableTaxes = New List(Of TaxClass)
        _BusinessHours = New BusinessHoursClass
        _SalesReps = New List(Of SalesRepClass)
        _Managers = New List(Of PersonClass)
        _Phones = New List(Of ContactPhoneClass)
        _Emails = New List(Of ContactEmailClass)
        _WebSites = New List(Of ContactWebSiteClass)
        _ProductLists = New List(Of ProductListClass)
        _DefaultProductList = Nothing
        _Locations = New List(Of LocationClass)
        _InvoiceTemplates = New List(Of InvoiceTemplateClass)
        _DefaultInvoiceTemplate = ""
        _PaymentMethods = New List(Of String)
        _DefaultPaymentMethod = ""
        _ShippingServices = New List(Of String)
        _DefaultShippingService = ""

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' Removes TempObject from the matching child list and returns the names of the properties it
    ''' changed. The type is matched by its full name string, so only the exact
    ''' DBClasses.SalesRepClass type is handled; a subclass or any other type shows a message box
    ''' and returns an empty list. A rep that is not in _SalesReps also gives an empty list, and
    ''' List.Contains uses the item's Equals to find it.
    ''' </summary>
    Public Function RemoveChild(ByRef TempObject As Object) As List(Of String)

        'Variables
        Dim TempPropertyName As String

        'Initialize returning list
        RemoveChild = New List(Of String)

        'Look at type of class
        TempPropertyName = TempObject.GetType().ToString
        Select Case TempPropertyName
            Case "DBClasses.SalesRepClass"
                ' Checking Contains first means "SalesReps" is added to the result only when an
                ' item really leaves the list.
                If _SalesReps.Contains(TempObject) Then
                    _SalesReps.Remove(TempObject)
                    RemoveChild.Add("SalesReps")
                End If
            Case Else 'Exit function
                MsgBox("DBSerial->StoreClass->RemoveChild: Please add routine for object type:" & TempObject.GetType().ToString)
                ' The empty list created above is what gets returned here.
                Exit Function
        End Select
    End Function

    ''' <summary>
    ''' Appends the address text plus vbNewLine, then cuts the last two characters (vbNewLine is CR
    ''' and LF), so the result equals _Address.GetText alone. With an empty address text the length
    ''' is 2 and the result is empty. Throws NullReferenceException when Address is Nothing.
    ''' </summary>
    Function GetText() As String

        GetText = ""

        'Address
        GetText += Me._Address.GetText & vbNewLine

        'Remove last new line
        GetText = GetText.Substring(0, GetText.Length - 2)
    End Function

    ''' <summary>
    ''' Returns TempText with each [Store.*] token replaced; String.Replace is case-sensitive and
    ''' swaps every occurrence. Address tokens take the address fields as they are, and a field that
    ''' is Nothing removes its token. Phone, email and web site use only the first entry of each
    ''' list, or an empty string when the list is empty; for example, "Call [Store.Phone]" with no
    ''' phones gives "Call ".
    ''' </summary>
    Function FillData(ByVal TempText As String) As String

        'Variables
        Dim TempData As String = ""

        FillData = TempText

        'Address
        FillData = FillData.Replace("[Store.Street]", _Address.Street)
        FillData = FillData.Replace("[Store.City]", _Address.City)
        FillData = FillData.Replace("[Store.State]", _Address.State)
        FillData = FillData.Replace("[Store.Country]", _Address.Country)
        FillData = FillData.Replace("[Store.PostalCode]", _Address.PostalCode)

        'Phone
        TempData = ""
        ' TempData is reset before each block so that an empty list yields an empty string rather
        ' than the value left over from the previous block.
        If _Phones.Count > 0 Then TempData = _Phones(0).Phone
        FillData = FillData.Replace("[Store.Phone]", TempData)

        'Email
        TempData = ""
        If _Emails.Count > 0 Then TempData = _Emails(0).Email
        FillData = FillData.Replace("[Store.Email]", TempData)

        'WebSite
        TempData = ""
        If _WebSites.Count > 0 Then TempData = _WebSites(0).Address
        FillData = FillData.Replace("[Store.WebSite]", TempData)
    End Function

    ''' <summary>
    ''' Fills the store with demo contact and address data. Address is replaced with a new
    ''' AddressClass before the With Address block, which would otherwise dereference Nothing. The
    ''' contact entries are appended, so a second call replaces the address but leaves two of each
    ''' contact.
    ''' </summary>
    Sub GetDemoData()

        With Me
            .Address = New AddressClass
            .Phones.Add(New ContactPhoneClass With {.Phone = "555-010-0199"})
            .Emails.Add(New ContactEmailClass With {.Email = "info@demostore.example"})
            .WebSites.Add(New ContactWebSiteClass With {.Address = "demostore.example"})
        End With

        With Address
            .Name = "Demo Store"
            .Street = "100 Main Street #1"
            .City = "Boucherville"
            .State = "Québec"
            .Country = "Canada"
            .PostalCode = "A1A 1A1"
        End With
    End Sub
End Class
