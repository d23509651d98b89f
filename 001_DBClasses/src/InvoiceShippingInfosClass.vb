''' <summary>
''' Carries the shipping side of an invoice as simple stored values: shipping and billing
''' destinations as free text, a shipping and handling amount, a flag saying whether taxes apply,
''' the shipping service name and any tracking numbers. Nothing here computes taxes or totals; the
''' values are only held and serialized.
''' </summary>
<Serializable()> _
Public Class InvoiceShippingInfosClass
    Inherits StandardClassProceduresClass

    ''' <summary>
    ''' Destinations are plain strings, not address objects, and both default to empty.
    ''' </summary>
    Private _ShippingDestination As String = ""
    Private _BillingDestination As String = ""
    Private _ShippingHandling As Decimal = 0
    Private _ApplyTaxes As Boolean = False
    Private _ShippingService As String = ""
    ''' <summary>
    ''' Starts as an empty list, so callers can Add tracking numbers without creating the list
    ''' first; one invoice can carry several.
    ''' </summary>
    Private _TrackingNumbers As New List(Of String)

    Public Property ShippingDestination() As String
        Get
            Return _ShippingDestination
        End Get
        Set(ByVal value As String)
            _ShippingDestination = value
        End Set
    End Property
    Public Property BillingDestination() As String
        Get
            Return _BillingDestination
        End Get
        Set(ByVal value As String)
            _BillingDestination = value
        End Set
    End Property
    Public Property ShippingHandling() As Decimal
        Get
            Return _ShippingHandling
        End Get
        Set(ByVal value As Decimal)
            _ShippingHandling = value
        End Set
    End Property
    Public Property ApplyTaxes() As Boolean
        Get
            Return _ApplyTaxes
        End Get
        Set(ByVal value As Boolean)
            _ApplyTaxes = value
        End Set
    End Property
    Public Property ShippingService() As String
        Get
            Return _ShippingService
        End Get
        Set(ByVal value As String)
            _ShippingService = value
        End Set
    End Property
    Public Property TrackingNumbers() As List(Of String)
        Get
            Return _TrackingNumbers
        End Get
        Set(ByVal value As List(Of String))
            _TrackingNumbers = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class
