''' <summary>
''' Holds a length, height, width and weight with a flag saying whether they are metric, and can
''' produce a converted copy. GetMetricDimension builds a new instance rather than changing this
''' one, so the source values are still there after the conversion.
''' </summary>
<Serializable()> Public Class DimensionsClass
    Inherits StandardClassProceduresClass


    'Private variables
    Private _Length As Decimal
    Private _Height As Decimal
    Private _Width As Decimal
    Private _Weight As Decimal
    Private _IsMetric As Boolean


#Region "Public Variables"

    Public Property Length As Decimal
        Set(value As Decimal)
            _Length = value
        End Set
        Get
            Return _Length
        End Get
    End Property


    Public Property Height As Decimal
        Set(value As Decimal)
            _Height = value
        End Set
        Get
            Return _Height
        End Get
    End Property


    Public Property Width As Decimal
        Set(value As Decimal)
            _Width = value
        End Set
        Get
            Return _Width
        End Get
    End Property


    Public Property Weight As Decimal
        Set(value As Decimal)
            _Weight = value
        End Set
        Get
            Return _Weight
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

#End Region

    Public Sub New()

        'Set default variables
        _Length = 0
        _Height = 0
        _Width = 0
        _Weight = 0
        _IsMetric = False

        'Increment WorkUID value
        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' Runs the three lengths through ModMain.General.ConvertInchesToCM and the weight through
    ''' ConvertLbsToKgs, then marks the copy as metric. It never reads _IsMetric, so calling it on
    ''' values that are already metric converts them a second time; check IsMetric before calling.
    ''' The copy also takes its own WorkUID from its constructor.
    ''' </summary>
    Function GetMetricDimension() As DimensionsClass

        GetMetricDimension = New DimensionsClass
        With GetMetricDimension
            .Length = ModMain.General.ConvertInchesToCM(_Length)
            .Height = ModMain.General.ConvertInchesToCM(_Height)
            .Width = ModMain.General.ConvertInchesToCM(_Width)
            .Weight = ModMain.General.ConvertLbsToKgs(_Weight)
            .IsMetric = True
        End With
    End Function
End Class
