''' <summary>
''' Describes a shipping box as a name, an optional DimensionsClass, a cap on total dimension and a
''' metric flag. All of these are plain get/set state with no checks. The constructor leaves
''' Dimensions as Nothing, so it must be assigned before its measurements are read.
''' </summary>
<Serializable()> Public Class BoxClass
    Inherits StandardClassProceduresClass

    'Variables
    Private _Name As String
    Private _Dimensions As DimensionsClass
    Private _MaxTotalDimension As Decimal
    ''' <summary>
    ''' Kept apart from Dimensions.IsMetric; nothing in this class keeps the two flags in step.
    ''' </summary>
    Private _IsMetric As Boolean


#Region "Public Variables"
    Public Property Name As String
        Set(value As String)
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property


    Public Property Dimensions As DimensionsClass
        Set(value As DimensionsClass)
            _Dimensions = value
        End Set
        Get
            Return _Dimensions
        End Get
    End Property


    Public Property MaxTotalDimension As Decimal
        Set(value As Decimal)
            _MaxTotalDimension = value
        End Set
        Get
            Return _MaxTotalDimension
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

    'New Sub
    Public Sub New()

        'Set default value
        _Name = ""
        _Dimensions = Nothing
        _MaxTotalDimension = 0
        _IsMetric = False

        ' Bumps the inherited WorkUIDCount and stamps this instance's WorkUID with the new value,
        ' the pattern every constructor here follows.
        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
