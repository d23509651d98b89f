''' <summary>
''' Records that a quantity of a product is held for a person until a given time; the product and
''' person start as Nothing and are not checked when set.
''' </summary>
<Serializable()> _
Public Class HoldingClass
    Inherits StandardClassProceduresClass

    Private _Product As ProductClass = Nothing
    Private _Person As PersonClass = Nothing
    ''' <summary>
    ''' Now is evaluated as each instance is built, so a new holding's HoldUntil equals its creation
    ''' moment until a caller moves it later.
    ''' </summary>
    Private _HoldUntil As Date = Now
    ''' <summary>
    ''' Starts at 0 and accepts any Integer, including negatives.
    ''' </summary>
    Private _Quantity As Integer = 0


    Public Property Product() As ProductClass
        Get
            Return _Product
        End Get
        Set(ByVal value As ProductClass)
            _Product = value
        End Set
    End Property
    Public Property Person() As PersonClass
        Get
            Return _Person
        End Get
        Set(ByVal value As PersonClass)
            _Person = value
        End Set
    End Property
    Public Property HoldUntil() As Date
        Get
            Return _HoldUntil
        End Get
        Set(ByVal value As Date)
            _HoldUntil = value
        End Set
    End Property
    Public Property Quantity() As Integer
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Integer)
            _Quantity = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class
