''' <summary>
''' Describes a discount: whether it is active, its kind, its value, and its activation and
''' expiration dates, with no logic that applies it.
''' </summary>
<Serializable()> _
Public Class DiscountClass
    Inherits StandardClassProceduresClass

#Region "Declarations"
    Public Enum eDiscountType
        None = 0
        FixedAmount = 1
        Percentage = 2
    End Enum

    Private _Active As Boolean = False
    ''' <summary>
    ''' Stored as a plain Integer meant to hold an eDiscountType value. Nothing rejects numbers
    ''' outside 0 to 2, so callers converting it back to the enum must handle unknown values.
    ''' </summary>
    Private _DiscountType As Integer '=eDiscountType
    Private _Value As Decimal = 0
    ''' <summary>
    ''' Assigning Nothing to a Date gives DateTime.MinValue, so an unset activation or expiration
    ''' date reads as that minimum value rather than as missing.
    ''' </summary>
    Private _ActivationDate As Date = Nothing
    Private _ExpirationDate As Date = Nothing

#End Region

#Region "Properties"
    Public Property Active() As Boolean
        Get
            Return _Active
        End Get
        Set(ByVal value As Boolean)
            _Active = value
        End Set
    End Property
    Public Property DiscountType() As Integer
        Get
            Return _DiscountType
        End Get
        Set(ByVal value As Integer)
            _DiscountType = value
        End Set
    End Property
    Public Property Value() As Decimal
        Get
            Return _Value
        End Get
        Set(ByVal value As Decimal)
            _Value = value
        End Set
    End Property
    Public Property ActivationDate() As Date
        Get
            Return _ActivationDate
        End Get
        Set(ByVal value As Date)
            _ActivationDate = value
        End Set
    End Property
    Public Property ExpirationDate() As Date
        Get
            Return _ExpirationDate
        End Get
        Set(ByVal value As Date)
            _ExpirationDate = value
        End Set
    End Property

#End Region

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class
