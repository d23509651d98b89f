''' <summary>
''' Records one sale line: the product, by its ID string rather than an object reference, together
''' with invoice number, price, quantity, cost and bundle quantity. The values are stored as given
''' and nothing is computed from them here.
''' </summary>
<System.Serializable()> _
Public Class SoldClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _ProductID As String = ""

    ''' <summary>
    ''' Unlike the other string field it has no initializer, so it reads Nothing until assigned.
    ''' </summary>
    Private _InvoiceNumber As String
    Private _Price As Decimal = 0
    Private _Quantity As Integer = 0
    Private _Cost As Decimal = 0
    Private _BundleQuantity As Integer = 0

#End Region

#Region " properties "

    Public Property ProductID() As String
        Get
            Return _ProductID
        End Get
        Set(ByVal value As String)
            _ProductID = value
        End Set
    End Property

    Public Property InvoiceNumber() As String
        Get
            Return _InvoiceNumber
        End Get
        Set(ByVal value As String)
            _InvoiceNumber = value
        End Set
    End Property

    Public Property Price() As Decimal
        Get
            Return _Price
        End Get
        Set(ByVal value As Decimal)
            _Price = value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Integer)
            _Quantity = value
        End Set
    End Property

    Public Property Cost() As Decimal
        Get
            Return _Cost
        End Get
        Set(ByVal value As Decimal)
            _Cost = value
        End Set
    End Property

    Public Property BundleQuantity() As Integer
        Get
            Return _BundleQuantity
        End Get
        Set(ByVal value As Integer)
            _BundleQuantity = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Each new sale line increments the inherited WorkUIDCount and takes the result as its
    ''' WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub


End Class
