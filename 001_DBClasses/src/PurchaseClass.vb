''' <summary>
''' Records one supplier invoice: identifiers, date, cost parts, a list of tax lines, attached file
''' names and the purchased product lines. Total and TotalBeforeTaxes are worked out from the stored
''' amounts on every read, so they are never stale and are never stored. The constructor gives each
''' list an empty instance and sets the invoice date to the current time, so a new purchase can be
''' totaled straight away.
''' </summary>
<System.Serializable()> Public Class PurchaseClass
    Inherits StandardClassProceduresClass

    'Private variables
    Private _ID As String
    Private _Category As String
    Private _InvoiceDate As Date
    Private _InvoiceNumber As String
    Private _Amount As Decimal
    Private _ShippingHandling As Decimal
    Private _OtherFees As Decimal
    ''' <summary>
    ''' The Amount of each item is added into Total; if this list is replaced with Nothing, Total
    ''' throws when it loops over it.
    ''' </summary>
    Private _Taxes As List(Of InvoiceTaxItemClass)
    Private _SupplierID As String
    Private _SupplierName As String
    Private _CurrencyName As String
    Private _Notes As String
    Private _FileNames As List(Of String)

#Region "Public Variables"

    Public Property ID As String
        Set(value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property


    Public Property Category As String
        Set(value As String)
            _Category = value
        End Set
        Get
            Return _Category
        End Get
    End Property


    Public Property InvoiceDate As Date
        Set(value As Date)
            _InvoiceDate = value
        End Set
        Get
            Return _InvoiceDate
        End Get
    End Property


    Public Property InvoiceNumber As String
        Set(value As String)
            _InvoiceNumber = value
        End Set
        Get
            Return _InvoiceNumber
        End Get
    End Property


    Public Property Amount As Decimal
        Set(value As Decimal)
            _Amount = value
        End Set
        Get
            Return _Amount
        End Get
    End Property


    Public Property ShippingHandling As Decimal
        Set(value As Decimal)
            _ShippingHandling = value
        End Set
        Get
            Return _ShippingHandling
        End Get
    End Property


    Public Property OtherFees As Decimal
        Set(value As Decimal)
            _OtherFees = value
        End Set
        Get
            Return _OtherFees
        End Get
    End Property


    Public Property Taxes As List(Of InvoiceTaxItemClass)
        Set(value As List(Of InvoiceTaxItemClass))
            _Taxes = value
        End Set
        Get
            Return _Taxes
        End Get
    End Property


    Public Property SupplierID As String
        Set(value As String)
            _SupplierID = value
        End Set
        Get
            Return _SupplierID
        End Get
    End Property


    Public Property SupplierName As String
        Set(value As String)
            _SupplierName = value
        End Set
        Get
            Return _SupplierName
        End Get
    End Property


    Public Property CurrencyName As String
        Set(value As String)
            _CurrencyName = value
        End Set
        Get
            Return _CurrencyName
        End Get
    End Property


    Public Property Notes As String
        Set(value As String)
            _Notes = value
        End Set
        Get
            Return _Notes
        End Get
    End Property


    Public Property FileNames As List(Of String)
        Set(value As List(Of String))
            _FileNames = value
        End Set
        Get
            Return _FileNames
        End Get
    End Property

    Public ReadOnly Property Total() As Decimal
        Get
            Total = GetTotal()
        End Get
    End Property

    Public ReadOnly Property TotalBeforeTaxes() As Decimal
        Get
            TotalBeforeTaxes = GetTotalBeforeTaxes()
        End Get
    End Property

    Public ReadOnly Property InvoiceDateYMD() As String
        Get
            ' Built from zero-padded numeric parts joined by a literal slash, so the result
            ' ignores the culture's date format and sorts as text in date order; month 3 and day 7
            ' become 03 and 07.
            InvoiceDateYMD = Format(Me._InvoiceDate.Year, "0000") & "/" & Format(Me._InvoiceDate.Month, "00") & "/" & Format(Me._InvoiceDate.Day, "00")
        End Get
    End Property


    ''' <summary>
    ''' Auto-implemented; the constructor fills it through its implicit backing field
    ''' _PurchasedProducts.
    ''' </summary>
    Public Property PurchasedProducts As List(Of PurchasedProductClass)

#End Region

    'New Sub
    Public Sub New()

        'Set default value
        _ID = ""
        _Category = ""
        ' Now carries the time of day, so a default invoice date holds the moment of construction,
        ' not midnight.
        _InvoiceDate = Now
        _InvoiceNumber = ""
        _Amount = 0
        _ShippingHandling = 0
        _OtherFees = 0
        _Taxes = New List(Of InvoiceTaxItemClass)
        _SupplierID = ""
        _SupplierName = ""
        _CurrencyName = ""
        _Notes = ""
        _FileNames = New List(Of String)
        _PurchasedProducts = New List(Of PurchasedProductClass)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub


    ''' <summary>
    ''' Adds Amount, ShippingHandling and OtherFees, then every tax line. Example: 100 + 10 + 5 with
    ''' taxes of 7.5 and 15 gives 137.5.
    ''' </summary>
    Private Function GetTotal() As Decimal

        'Variables
        Dim Tax As InvoiceTaxItemClass

        GetTotal = 0
        GetTotal += _Amount
        GetTotal += _ShippingHandling
        GetTotal += _OtherFees
        For Each Tax In _Taxes
            GetTotal += Tax.Amount
        Next
    End Function

    ''' <summary>
    ''' The same sum as GetTotal without the tax lines; the figures above give 115, so Total minus
    ''' TotalBeforeTaxes equals the tax sum.
    ''' </summary>
    Private Function GetTotalBeforeTaxes() As Decimal

        GetTotalBeforeTaxes = 0
        GetTotalBeforeTaxes += _Amount
        GetTotalBeforeTaxes += _ShippingHandling
        GetTotalBeforeTaxes += _OtherFees
    End Function
End Class
