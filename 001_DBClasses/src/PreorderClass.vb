''' <summary>
''' Describes a preorder window with a start and end time, the products offered and the holdings
''' taken against it.
''' </summary>
<Serializable()> _
Public Class PreorderClass
    Inherits StandardClassProceduresClass

    Private _StartingDate As Date = Now
    ''' <summary>
    ''' Defaults to 25 days after construction. Now is read separately for each field, and this read
    ''' comes after the one for StartingDate, so the span can exceed 25 days by the few ticks
    ''' between the two reads. For example, an object created at noon ends at noon 25 days later.
    ''' </summary>
    Private _EndingDate As Date = Now.AddDays(25)
    Private _Products As New List(Of ProductClass)
    Private _Holdings As New List(Of HoldingClass)


    Public Property StartingDate() As Date
        Get
            Return _StartingDate
        End Get
        Set(ByVal value As Date)
            _StartingDate = value
        End Set
    End Property
    Public Property EndingDate() As Date
        Get
            Return _EndingDate
        End Get
        Set(ByVal value As Date)
            _EndingDate = value
        End Set
    End Property
    Public Property Products() As List(Of ProductClass)
        Get
            Return _Products
        End Get
        Set(ByVal value As List(Of ProductClass))
            _Products = value
        End Set
    End Property
    Public Property Holdings() As List(Of HoldingClass)
        Get
            Return _Holdings
        End Get
        Set(ByVal value As List(Of HoldingClass))
            _Holdings = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class
