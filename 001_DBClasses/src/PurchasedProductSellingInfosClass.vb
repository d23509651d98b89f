''' <summary>
''' Stores one selling record for a purchased product as a quantity, a name and a price. All three
''' are plain state with defaults of zero and an empty string, and nothing here checks the quantity
''' against the quantity that was purchased.
''' </summary>
<System.Serializable()> Public Class PurchasedProductSellingInfosClass
    Inherits StandardClassProceduresClass


    'Private Variables
    Private _Quantity As Integer
    Private _Name As String
    Private _Price As Decimal

#Region "Public Variables"

    Property Quantity As Integer
        Set(value As Integer)
            _Quantity = value
        End Set
        Get
            Return _Quantity
        End Get
    End Property


    Property Name As String
        Set(value As String)
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property


    Property Price As Decimal
        Set(value As Decimal)
            _Price = value
        End Set
        Get
            Return _Price
        End Get
    End Property

#End Region

    'New Sub
    Sub New()

        'Default variables
        _Quantity = 0
        _Name = ""
        _Price = 0

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
