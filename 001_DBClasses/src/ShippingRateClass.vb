''' <summary>
''' Prices one way of shipping as a named rate that combines a box, a shipping service, a price and
''' a separate handling fee. Box and ShippingService start as Nothing and must be assigned before
''' any of their members are read.
''' </summary>
<System.Serializable()> Public Class ShippingRateClass
    Inherits StandardClassProceduresClass

    'Private variables
    Private _Name As String
    ''' <summary>
    ''' No currency or unit is stored with the price.
    ''' </summary>
    Private _Price As Decimal
    Private _Box As BoxClass
    Private _ShippingService As ShippingServiceClass
    Private _HandlingFee As Decimal

#Region "Public variables"

    Public Property Name As String
        Set(value As String)
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property
    Public Property Price As Decimal
        Set(value As Decimal)
            _Price = value
        End Set
        Get
            Return _Price
        End Get
    End Property
    Public Property Box As BoxClass
        Set(value As BoxClass)
            _Box = value
        End Set
        Get
            Return _Box
        End Get
    End Property
    Public Property ShippingService As ShippingServiceClass
        Set(value As ShippingServiceClass)
            _ShippingService = value
        End Set
        Get
            Return _ShippingService
        End Get
    End Property
    ''' <summary>
    ''' Kept apart from Price; no code here adds the two, so any total is built by the callers.
    ''' </summary>
    Public Property HandlingFee As Decimal
        Set(value As Decimal)
            _HandlingFee = value
        End Set
        Get
            Return _HandlingFee
        End Get
    End Property
#End Region

    Public Sub New()

        'Set default variables
        _Name = ""
        _Price = 0
        _Box = Nothing
        _ShippingService = Nothing
        _HandlingFee = 0

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
