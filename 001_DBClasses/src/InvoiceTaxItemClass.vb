''' <summary>
''' Represents one tax line of an invoice: description, percentage, amount, alias and a flag about
''' adding the previous tax into the total. The class stores these values and performs no arithmetic
''' on them.
''' </summary>
<Serializable()> _
Public Class InvoiceTaxItemClass
    Inherits StandardClassProceduresClass

    Private _Description As String = ""
    Private _Percentage As Decimal = 0
    Private _Amount As Decimal = 0
    Private _TaxAlias As String = ""
    ''' <summary>
    ''' Defaults to False and is not read anywhere in this class.
    ''' </summary>
    Private _AddPreviousTaxToTotal As Boolean = False

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property Percentage() As Decimal
        Get
            Return _Percentage
        End Get
        Set(ByVal value As Decimal)
            _Percentage = value
        End Set
    End Property
    Public Property Amount() As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
        End Set
    End Property
    Public Property TaxAlias() As String
        Get
            Return _TaxAlias
        End Get
        Set(ByVal value As String)
            _TaxAlias = value
        End Set
    End Property
    Public Property AddPreviousTaxToTotal() As Boolean
        Get
            Return _AddPreviousTaxToTotal
        End Get
        Set(ByVal value As Boolean)
            _AddPreviousTaxToTotal = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

    ''' <summary>
    ''' Fills description, percentage and amount with fixed sample values. TaxAlias and
    ''' AddPreviousTaxToTotal keep whatever they held, and the amount 1.23 is assigned directly
    ''' rather than derived from the 5 percent.
    ''' </summary>
    Public Sub GetDemoData()
        _Description = "Demo Tax"
        _Percentage = 5
        _Amount = 1.23D
    End Sub
End Class
