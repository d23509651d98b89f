''' <summary>
''' A sales rep with login fields, a person, a basket of items, active stores and notes.
''' </summary>
<System.Serializable()> Public Class SalesRepClass
    Inherits StandardClassProceduresClass


#Region "Public Variables"

    'A table could be use instead so the ID as a unique primary key. ID No 1 would be the admin and would be the only to create different access values.
    'Right now, the access to the store are only the stores listed in the sales rep class itself.
    Public Property Access As List(Of String)

    'Basket. List of products and quantities to buy
    Private _BasketItems As List(Of BasketItemClass)

    'Active Stores
    Private _Stores As List(Of StoreClass)

    'User notes
    Private _Notes As List(Of NoteClass)

#End Region

#Region "Hidden Variables"

    'Hidden variables
    Private _ID As String
    Private _Password As String
    Private _PasswordIndice As String
    Private _Person As PersonClass
    Private _Connected As Boolean
#End Region


#Region "Public Variables"

    Property ID As String
        Set(value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property

    Property Password As String
        Set(value As String)
            _Password = value
        End Set
        Get
            Return _Password
        End Get
    End Property


    Property PasswordIndice As String
        Set(value As String)
            _PasswordIndice = value
        End Set
        Get
            Return _PasswordIndice
        End Get
    End Property

    Property Person As PersonClass
        Set(value As PersonClass)
            _Person = value
        End Set
        Get
            Return _Person
        End Get
    End Property


    Property BasketItems As List(Of BasketItemClass)
        Set(value As List(Of BasketItemClass))
            _BasketItems = value
        End Set
        Get
            Return _BasketItems
        End Get
    End Property

    Property Stores As List(Of StoreClass)
        Set(value As List(Of StoreClass))
            _Stores = value
        End Set
        Get
            Return _Stores
        End Get
    End Property


    Public Property Notes As List(Of NoteClass)
        Set(value As List(Of NoteClass))
            _Notes = value
        End Set
        Get
            Return _Notes
        End Get
    End Property
#End Region




    'New Sub
    Sub New()

        'Default values
        _ID = ""
        _Password = ""
        _PasswordIndice = ""
        _Person = Nothing
        ' VB names the backing field of the auto-implemented Access property _Access, which is why
        ' it can be set here.
        _Access = New List(Of String)
        _Connected = False
        _BasketItems = New List(Of BasketItemClass)
        _Stores = New List(Of StoreClass)
        _Notes = New List(Of NoteClass)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' Requires Person to be set, and it starts as Nothing. Name is always written; Business and
    ''' Title are written only when not empty.
    ''' </summary>
    Function GetText() As String

        GetText = ""

        'Name
        GetText += _Person.Name & vbNewLine

        'Business
        If _Person.Business <> "" Then GetText += _Person.Business & vbNewLine

        'Title
        If _Person.Title <> "" Then GetText += _Person.Title & vbNewLine

        'Remove last new line
        If GetText.Substring(GetText.Length - 2) = vbNewLine Then
            ' Every part written above ends with vbNewLine, so at least two characters exist and
            ' the check always passes.
            GetText = GetText.Substring(0, GetText.Length - 2)
        End If
    End Function
End Class
