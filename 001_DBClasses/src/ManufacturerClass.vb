''' <summary>
''' Groups a manufacturer's name with its products, website and contact people; the two lists start
''' empty while the website starts as Nothing.
''' </summary>
<Serializable()> _
Public Class ManufacturerClass
    Inherits StandardClassProceduresClass

    Private _Name As String = ""
    ''' <summary>
    ''' Holds references to ProductClass objects. Because the class is serializable, saving a
    ''' manufacturer also writes every product and contact in these lists.
    ''' </summary>
    Private _Products As New List(Of ProductClass)
    ''' <summary>
    ''' Starts as Nothing, so check it before reading its members.
    ''' </summary>
    Private _WebSite As ContactWebSiteClass = Nothing
    Private _Contacts As New List(Of PersonClass)

#Region "Properties"
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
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
    Public Property WebSite() As ContactWebSiteClass
        Get
            Return _WebSite
        End Get
        Set(ByVal value As ContactWebSiteClass)
            _WebSite = value
        End Set
    End Property
    Public Property Contacts() As List(Of PersonClass)
        Get
            Return _Contacts
        End Get
        Set(ByVal value As List(Of PersonClass))
            _Contacts = value
        End Set
    End Property


#End Region

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class
