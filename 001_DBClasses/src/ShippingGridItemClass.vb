''' <summary>
''' Describes one row of a shipping grid: the size and weight limits a parcel must fit, whether
''' those limits are metric, whether tracking is included, and one price entry per zone in
''' ZonesValues. The limits are plain numbers with no checks, so a zero limit is only the value 0,
''' and any meaning it has is left to the callers.
''' </summary>
<System.Serializable()> Public Class ShippingGridItemClass
    Inherits StandardClassProceduresClass

    'Private variable
    Private _Name As String
    Private _MaxLength As Decimal
    Private _MaxWidth As Decimal
    Private _MaxHeight As Decimal
    Private _MaxWeight As Decimal
    ''' <summary>
    ''' Stored separately from the three single limits; no code here computes it from them.
    ''' </summary>
    Private _MaxCubicSize As Decimal
    ''' <summary>
    ''' Tells whether the Max limits are in metric units; the values themselves are never converted
    ''' here.
    ''' </summary>
    Private _IsMetric As Boolean
    Private _HasTracking As Boolean
    ''' <summary>
    ''' Holds ShippingGridZoneValuesClass entries; nothing here ties their order or count to the
    ''' ZoneNames of a grid.
    ''' </summary>
    Private _ZonesValues As List(Of ShippingGridZoneValuesClass)

#Region "Public variables"

    Property Name As String
        Set(value As String)
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property

    Public Property MaxLength As Decimal
        Set(value As Decimal)
            _MaxLength = value
        End Set
        Get
            Return _MaxLength
        End Get
    End Property

    Public Property MaxWidth As Decimal
        Set(value As Decimal)
            _MaxWidth = value
        End Set
        Get
            Return _MaxWidth
        End Get
    End Property

    Public Property MaxHeight As Decimal
        Set(value As Decimal)
            _MaxHeight = value
        End Set
        Get
            Return _MaxHeight
        End Get
    End Property

    Public Property MaxWeight As Decimal
        Set(value As Decimal)
            _MaxWeight = value
        End Set
        Get
            Return _MaxWeight
        End Get
    End Property

    Public Property MaxCubicSize As Decimal
        Set(value As Decimal)
            _MaxCubicSize = value
        End Set
        Get
            Return _MaxCubicSize
        End Get
    End Property

    Public Property IsMetric As Boolean
        Set(value As Boolean)
            _IsMetric = value
        End Set
        Get
            Return _IsMetric
        End Get
    End Property

    Public Property HasTracking As Boolean
        Set(value As Boolean)
            _HasTracking = value
        End Set
        Get
            Return _HasTracking
        End Get
    End Property


    Public Property ZonesValues As List(Of ShippingGridZoneValuesClass)
        Set(value As List(Of ShippingGridZoneValuesClass))
            _ZonesValues = value
        End Set
        Get
            Return _ZonesValues
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Unlike every other field, _Name is not set here, so Name stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()

        'Set default value
        _MaxLength = 0
        _MaxWidth = 0
        _MaxHeight = 0
        _MaxWeight = 0
        _MaxCubicSize = 0
        _IsMetric = False
        _HasTracking = False
        _ZonesValues = New List(Of ShippingGridZoneValuesClass)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
