''' <summary>
''' Wraps a single shipping price; the constructor leaves it at the Decimal default of 0 and only
''' stamps the WorkUID.
''' </summary>
<System.Serializable()> Public Class ShippingGridZoneValuesClass
    Inherits StandardClassProceduresClass

    'Private variable
    Private _Shipping As Decimal


#Region "Public Variables"
    Public Property Shipping As Decimal
        Set(value As Decimal)
            _Shipping = value
        End Set
        Get
            Return _Shipping
        End Get
    End Property
#End Region

    Public Sub New()

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
