''' <summary>
''' Describes a carrier service: its names, a weight cap with a flag for metric units, tracking and
''' air flags, and a delivery window in days. All values are plain state; the constructor sets
''' everything to zero, False or an empty list.
''' </summary>
<System.Serializable()> Public Class ShippingServiceClass
    Inherits StandardClassProceduresClass


    'Private Variables
    Private _Name As List(Of String)
    ''' <summary>
    ''' Read together with IsMetric to know the unit. A cap of 0 is only the default, and nothing
    ''' here treats it as no limit.
    ''' </summary>
    Private _MaxWeight As Decimal
    Private _IsMetric As Boolean
    Private _HasTrackingNumber As Boolean
    Private _ShippedByAir As Boolean
    ''' <summary>
    ''' Min and Max are independent fields, with no check that Min is not above Max.
    ''' </summary>
    Private _MinDeliveryDays As Integer
    Private _MaxDeliveryDays As Integer

#Region "Public Variables"

    ''' <summary>
    ''' A list, so one service can carry several name entries.
    ''' </summary>
    Public Property Name As List(Of String)
        Set(value As List(Of String))
            _Name = value
        End Set
        Get
            Return _Name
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


    Public Property IsMetric As Boolean
        Set(value As Boolean)
            _IsMetric = value
        End Set
        Get
            Return _IsMetric
        End Get
    End Property


    Public Property HasTrackingNumber As Boolean
        Set(value As Boolean)
            _HasTrackingNumber = value
        End Set
        Get
            Return _HasTrackingNumber
        End Get
    End Property


    Public Property ShippedByAir As Boolean
        Set(value As Boolean)
            _ShippedByAir = value
        End Set
        Get
            Return _ShippedByAir
        End Get
    End Property


    Public Property MinDeliveryDays As Integer
        Set(value As Integer)
            _MinDeliveryDays = value
        End Set
        Get
            Return _MinDeliveryDays
        End Get
    End Property


    Public Property MaxDeliveryDays As Integer
        Set(value As Integer)
            _MaxDeliveryDays = value
        End Set
        Get
            Return _MaxDeliveryDays
        End Get
    End Property

#End Region

    'New Sub
    Sub New()

        'Default value
        _Name = New List(Of String)
        _MaxWeight = 0
        _IsMetric = False
        _HasTrackingNumber = False
        _ShippedByAir = False
        _MinDeliveryDays = 0
        _MaxDeliveryDays = 0

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub

End Class
