''' <summary>
''' Holds suppliers and the codes they use for products. SupplierClass stores an ID, a name and a
''' list of tax names. SupplierCodeClass pairs one supplier with a code, and ProductClass keeps a
''' list of these pairs.
''' </summary>
<System.Serializable()> _
Public Class SupplierClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _ID As String = ""
    Private _Name As String = ""
    Private _TaxNames As List(Of String) = New List(Of String)

#End Region

#Region " properties "

    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property TaxNames() As List(Of String)
        Get
            Return _TaxNames
        End Get
        Set(ByVal value As List(Of String))
            _TaxNames = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and assigns the new value to WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

End Class

''' <summary>
''' Ties a product to one supplier's own code; the Supplier reference starts as Nothing until set.
''' </summary>
<System.Serializable()> _
Public Class SupplierCodeClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _Supplier As SupplierClass = Nothing
    Private _Code As String = ""

#End Region

#Region " properties "
    Public Property Supplier() As SupplierClass
        Get
            Return _Supplier
        End Get
        Set(ByVal value As SupplierClass)
            _Supplier = value
        End Set
    End Property

    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Same numbering step as SupplierClass: increments WorkUIDCount and stores it as WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

End Class
