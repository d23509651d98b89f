''' <summary>
''' Holds the data for a bundle: names, quantity, price, shipping and handling charge, scan codes,
''' dimensions, and in-stock and damaged counts. All of these are plain read/write properties with
''' no checks between them. The class is serializable, so every field type it holds must also be
''' serializable for the whole object graph to be saved.
''' </summary>
<Serializable()> _
Public Class BundleClass
    Inherits StandardClassProceduresClass

    Private _Name As New List(Of String)
    Private _Quantity As Integer = 0
    ''' <summary>
    ''' Price and Dimensions start as Nothing, so callers must test them before reading their
    ''' members; the two lists start empty instead.
    ''' </summary>
    Private _Price As PriceClass = Nothing
    Private _ShippingHandling As Decimal = 0
    Private _ScanCodes As New List(Of String)
    Private _Dimensions As DimensionsClass = Nothing
    ''' <summary>
    ''' InStock and Damaged are independent of Quantity here, and nothing in this class keeps the
    ''' three counts consistent.
    ''' </summary>
    Private _InStock As Integer = 0
    Private _Damaged As Integer = 0


#Region "Properties"
    Public Property Name() As List(Of String)
        Get
            Return _Name
        End Get
        Set(ByVal value As List(Of String))
            _Name = value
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
    Public Property Price() As PriceClass
        Get
            Return _Price
        End Get
        Set(ByVal value As PriceClass)
            _Price = value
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
    Public Property ScanCodes() As List(Of String)
        Get
            Return _ScanCodes
        End Get
        Set(ByVal value As List(Of String))
            _ScanCodes = value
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

#End Region

    Sub New()
        MyBase.New()
        ' The counter is raised before it is copied, so if WorkUIDCount was 4 this object gets
        ' WorkUID 5.
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class
