''' <summary>
''' A named rate for weight-based pricing, read by PriceClass.Price. Price is the rate per unit of
''' weight, and RoundToClosest is the step the cents are rounded up to.
''' </summary>
<System.Serializable()> _
Public Class WeightPriceUnitClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _Name As String = ""
    Private _Price As Decimal = 0
    Private _Note As String = ""
    ''' <summary>
    ''' In currency units: 0.25 rounds the cents up to the next quarter, and 0 turns rounding off.
    ''' </summary>
    Private _RoundToClosest As Decimal = 0
#End Region

#Region " properties "
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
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

    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal value As String)
            _Note = value
        End Set
    End Property

    Public Property RoundToClosest() As Decimal
        Get
            Return _RoundToClosest
        End Get
        Set(ByVal value As Decimal)
            _RoundToClosest = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and assigns it to WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

End Class
