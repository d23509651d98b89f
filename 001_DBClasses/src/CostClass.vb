''' <summary>
''' Records a unit price, a quantity and related invoices for a cost entry, and derives the total
''' from the first two.
''' </summary>
<Serializable()> _
Public Class CostClass
    Inherits StandardClassProceduresClass

    Private _Price As Decimal = 0
    ''' <summary>
    ''' With no initializer this starts at 0, so TotalCost reads 0 until a quantity is set.
    ''' </summary>
    Private _Quantity As Integer
    Private _Invoices As New List(Of InvoiceClass)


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
    Public Property Invoices() As List(Of InvoiceClass)
        Get
            Return _Invoices
        End Get
        Set(ByVal value As List(Of InvoiceClass))
            _Invoices = value
        End Set
    End Property
    ''' <summary>
    ''' Recomputed on every read and never stored: Price 2.50 with Quantity 4 gives 10.00. The
    ''' Integer quantity widens to Decimal, and the invoices play no part.
    ''' </summary>
    Public ReadOnly Property TotalCost() As Decimal
        Get
            Dim RetVal As Decimal = 0

            RetVal = _Price * _Quantity

            Return RetVal
        End Get
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class
