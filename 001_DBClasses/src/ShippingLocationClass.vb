''' <summary>
''' Groups what applies to one shipping destination: its names, the taxes charged there, the rates
''' on offer and the grid zone names to use. Every list starts empty, so callers can add to them
''' without a null check unless a setter replaces one with Nothing.
''' </summary>
<System.Serializable()> Public Class ShippingLocationClass
    Inherits StandardClassProceduresClass

    'Private variables
    Private _Name As List(Of String)    'Due to imported data, name are in different languages (French or English)
    Private _Taxes As List(Of TaxClass)
    ''' <summary>
    ''' Each ShippingRateClass here carries its own box, service, price and handling fee.
    ''' </summary>
    Private _Rates As List(Of ShippingRateClass)
    ''' <summary>
    ''' Kept as plain strings rather than as links to grid objects.
    ''' </summary>
    Private _ZoneNamesToUse As List(Of String)

#Region "Public variables"

    Public Property Name As List(Of String)
        Set(value As List(Of String))
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property

    Public Property Taxes As List(Of TaxClass)
        Set(value As List(Of TaxClass))
            _Taxes = value
        End Set
        Get
            Return _Taxes
        End Get
    End Property

    Public Property Rates As List(Of ShippingRateClass)
        Set(value As List(Of ShippingRateClass))
            _Rates = value
        End Set
        Get
            Return _Rates
        End Get
    End Property

    Public Property ZoneNamesToUse As List(Of String)
        Set(value As List(Of String))
            _ZoneNamesToUse = value
        End Set
        Get
            Return _ZoneNamesToUse
        End Get
    End Property

#End Region

    Public Sub New()

        'Set default value
        _Name = New List(Of String)
        _Taxes = New List(Of TaxClass)
        _Rates = New List(Of ShippingRateClass)
        _ZoneNamesToUse = New List(Of String)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
