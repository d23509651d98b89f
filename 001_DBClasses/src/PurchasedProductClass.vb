''' <summary>
''' Represents one product line on a purchase: quantity, units, a total cost in two currencies and a
''' list of selling records. UnitCost derives the cost per item from the total Cost each time it is
''' read.
''' </summary>
<Serializable()> Public Class PurchasedProductClass
    Inherits StandardClassProceduresClass

    'Private Variables
    Private _ProductID As String
    Private _Name As String
    Private _Quantity As Integer
    Private _Units As Integer
    Private _Cost As Decimal
    ''' <summary>
    ''' Kept next to Cost; nothing here converts between the two values, so whoever sets them must
    ''' keep them consistent.
    ''' </summary>
    Private _SellerCurrencyCost As Decimal
    Private _SellingInfos As List(Of PurchasedProductSellingInfosClass)

#Region "Public Variables"


    Public Property Name As String
        Set(value As String)
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property


    Public Property ProductID As String
        Set(value As String)
            _ProductID = value
        End Set
        Get
            Return _ProductID
        End Get
    End Property


    Public Property Quantity As Integer
        Set(value As Integer)
            _Quantity = value
        End Set
        Get
            Return _Quantity
        End Get
    End Property


    Public Property Units As Integer
        Set(value As Integer)
            _Units = value
        End Set
        Get
            Return _Units
        End Get
    End Property


    Public Property Cost As Decimal
        Set(value As Decimal)
            _Cost = value
        End Set
        Get
            Return _Cost
        End Get
    End Property


    Public Property SellerCurrencyCost As Decimal
        Set(value As Decimal)
            _SellerCurrencyCost = value
        End Set
        Get
            Return _SellerCurrencyCost
        End Get
    End Property


    Public Property SellingInfos As List(Of PurchasedProductSellingInfosClass)
        Set(value As List(Of PurchasedProductSellingInfosClass))
            _SellingInfos = value
        End Set
        Get
            Return _SellingInfos
        End Get
    End Property

    ''' <summary>
    ''' Divides the line's total Cost by Quantity; for example, Cost 30 over Quantity 4 gives 7.5.
    ''' Quantity starts at 0, and Decimal division by zero throws DivideByZeroException, so Quantity
    ''' must be set before this is read. SellerCurrencyCost and Units play no part in the result.
    ''' </summary>
    Public ReadOnly Property UnitCost As Decimal
        Get
            UnitCost = Me._Cost / Me._Quantity
        End Get
    End Property

#End Region

    'New Sub
    Public Sub New()

        'Set default variables
        _ProductID = ""
        _Name = ""
        _Quantity = 0
        _Units = 0
        _Cost = 0
        _SellerCurrencyCost = 0
        _SellingInfos = New List(Of PurchasedProductSellingInfosClass)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
