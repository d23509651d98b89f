''' <summary>
''' Stores a named invoice layout as separate lists of text lines: one for the main body and one
''' each for the product, tax, shipping, coupon, payment and product-note sections. It also keeps a
''' default printer name and page settings. Each list starts empty and is returned by reference, so
''' callers either edit the lines in place or swap in a whole new list. Nothing here fills in or
''' prints the template. The class is a serializable container, so its PageSetupClass is serialized
''' along with it.
''' </summary>
<Serializable()> _
Public Class InvoiceTemplateClass
    Inherits StandardClassProceduresClass

    'the name of the template
    Private _Name As String = ""
    'the real template
    Private _MainTemplate As New List(Of String)
    ''' <summary>
    ''' Each section has its own list and its own property, so replacing one section's lines leaves
    ''' the other sections untouched.
    ''' </summary>
    Private _ProductTemplate As New List(Of String)
    Private _TaxTemplate As New List(Of String)
    Private _ShippingTemplate As New List(Of String)
    Private _CouponTemplate As New List(Of String)
    Private _PaymentTemplate As New List(Of String)
    Private _ProductNotesTemplate As New List(Of String)
    ''' <summary>
    ''' Defaults to an empty string, and nothing here checks that a printer with the stored name
    ''' exists.
    ''' </summary>
    Private _DefaultPrinter As String = ""
    ''' <summary>
    ''' Created eagerly, so PageSetup is never Nothing on a new template. Field initializers run
    ''' right after MyBase.New, so this PageSetupClass performs its own WorkUIDCount increment
    ''' before the template's increment in the constructor below.
    ''' </summary>
    Private _PageSetup As New PageSetupClass

#Region "Properties"
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property MainTemplate() As List(Of String)
        Get
            Return _MainTemplate
        End Get
        Set(ByVal value As List(Of String))
            _MainTemplate = value
        End Set
    End Property
    Public Property ProductTemplate() As List(Of String)
        Get
            Return _ProductTemplate
        End Get
        Set(ByVal value As List(Of String))
            _ProductTemplate = value
        End Set
    End Property
    Public Property TaxTemplate() As List(Of String)
        Get
            Return _TaxTemplate
        End Get
        Set(ByVal value As List(Of String))
            _TaxTemplate = value
        End Set
    End Property
    Public Property ShippingTemplate() As List(Of String)
        Get
            Return _ShippingTemplate
        End Get
        Set(ByVal value As List(Of String))
            _ShippingTemplate = value
        End Set
    End Property
    Public Property CouponTemplate() As List(Of String)
        Get
            Return _CouponTemplate
        End Get
        Set(ByVal value As List(Of String))
            _CouponTemplate = value
        End Set
    End Property
    Public Property PaymentTemplate() As List(Of String)
        Get
            Return _PaymentTemplate
        End Get
        Set(ByVal value As List(Of String))
            _PaymentTemplate = value
        End Set
    End Property
    Public Property ProductNotesTemplate() As List(Of String)
        Get
            Return _ProductNotesTemplate
        End Get
        Set(ByVal value As List(Of String))
            _ProductNotesTemplate = value
        End Set
    End Property
    Public Property DefaultPrinter() As String
        Get
            Return _DefaultPrinter
        End Get
        Set(ByVal value As String)
            _DefaultPrinter = value
        End Set
    End Property
    Public Property PageSetup() As PageSetupClass
        Get
            Return _PageSetup
        End Get
        Set(ByVal value As PageSetupClass)
            _PageSetup = value
        End Set
    End Property

#End Region

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount

    End Sub

End Class
