''' <summary>
''' Holds a deposit amount with a note and two invoice-number strings.
''' </summary>
<Serializable()> _
Public Class DepositClass
    Inherits StandardClassProceduresClass

    Private _Amount As Decimal = 0
    Private _Note As String = ""
    Private _InvoiceNumberEmitted As String = ""
    ''' <summary>
    ''' Both invoice numbers start as "". PersonClass.UnusedDeposits treats a deposit whose
    ''' InvoiceNumberUsed is still "" (or Nothing) as unused, so clearing this field puts the
    ''' deposit back on that list.
    ''' </summary>
    Private _InvoiceNumberUsed As String = ""

    Public Property Amount() As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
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
    Public Property InvoiceNumberEmitted() As String
        Get
            Return _InvoiceNumberEmitted
        End Get
        Set(ByVal value As String)
            _InvoiceNumberEmitted = value
        End Set
    End Property
    Public Property InvoiceNumberUsed() As String
        Get
            Return _InvoiceNumberUsed
        End Get
        Set(ByVal value As String)
            _InvoiceNumberUsed = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        ' Same counter step as the other classes here: increment first, then copy the result into
        ' WorkUID.
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class
