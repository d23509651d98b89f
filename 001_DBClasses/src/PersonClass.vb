''' <summary>
''' Represents a person record: identity and text fields; lists of deposits, appointments, holdings,
''' shipments, invoice numbers, addresses and contact channels; a product list; a sales rep; and
''' login details. Most members are plain stored properties. The logic sits in the shipping and
''' billing address fallbacks, the accent-stripped search properties, the filtered UnusedDeposits
''' list, and a few helpers that derive text from the name, business, title and shipping address.
''' Lists start empty and references start as Nothing. Callers receive the actual lists, so anything
''' added through a property changes this person directly.
''' </summary>
<Serializable()> _
Public Class PersonClass
    Inherits StandardClassProceduresClass

    Private _ID As String = ""
    Private _OldImportNumber As Integer = 0
    Private _Name As String = ""
    Private _Business As String = ""
    Private _Title As String = ""
    Private _Notes As String = ""
    Private _Deposits As New List(Of DepositClass)
    Private _Appointments As New List(Of AppointmentClass)
    Private _Holdings As New List(Of HoldingClass)
    Private _Shipments As New List(Of ShipmentClass)
    Private _CompletedShipments As New List(Of ShipmentClass)
    ''' <summary>
    ''' Invoices are kept as strings here, not as InvoiceClass objects as in CostClass.
    ''' </summary>
    Private _Invoices As New List(Of String)
    Private _Addresses As New List(Of AddressClass)
    ''' <summary>
    ''' These two fields hold only an explicit choice; the properties below fall back to the first
    ''' entry of _Addresses while a field is Nothing.
    ''' </summary>
    Private _ShippingAddress As AddressClass = Nothing
    Private _BillingAddress As AddressClass = Nothing
    Private _Emails As New List(Of ContactEmailClass)
    Private _Phones As New List(Of ContactPhoneClass)
    Private _WebSites As New List(Of ContactWebSiteClass)
    Private _ProductList As ProductListClass = Nothing
    Private _SalesRep As SalesRepClass = Nothing
    'Login part
    Private _LoginName As String = ""
    Private _LoginPassword As String = ""
    Private _LoginActivated As Boolean = False

#Region "Properties"
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property OldImportNumber() As Integer
        Get
            Return _OldImportNumber
        End Get
        Set(ByVal value As Integer)
            _OldImportNumber = value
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
    Public Property Business() As String
        Get
            Return _Business
        End Get
        Set(ByVal value As String)
            _Business = value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    Public Property Deposits() As List(Of DepositClass)
        Get
            Return _Deposits
        End Get
        Set(ByVal value As List(Of DepositClass))
            _Deposits = value
        End Set
    End Property
    Public Property Appointments() As List(Of AppointmentClass)
        Get
            Return _Appointments
        End Get
        Set(ByVal value As List(Of AppointmentClass))
            _Appointments = value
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
    Public Property Shipments() As List(Of ShipmentClass)
        Get
            Return _Shipments
        End Get
        Set(ByVal value As List(Of ShipmentClass))
            _Shipments = value
        End Set
    End Property
    Public Property CompletedShipments() As List(Of ShipmentClass)
        Get
            Return _CompletedShipments
        End Get
        Set(ByVal value As List(Of ShipmentClass))
            _CompletedShipments = value
        End Set
    End Property
    Public Property Invoices() As List(Of String)
        Get
            Return _Invoices
        End Get
        Set(ByVal value As List(Of String))
            _Invoices = value
        End Set
    End Property
    Public Property Addresses() As List(Of AddressClass)
        Get
            Return _Addresses
        End Get
        Set(ByVal value As List(Of AddressClass))
            _Addresses = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the explicitly set address, otherwise the first entry of Addresses, otherwise
    ''' Nothing; assigning Nothing restores the fallback. For example, with no explicit address and
    ''' Addresses holding A then B, this returns A.
    ''' </summary>
    Public Property ShippingAddress() As AddressClass
        Get
            If IsNothing(_ShippingAddress) = False Then
                Return _ShippingAddress
            Else
                If _Addresses.Count > 0 Then
                    Return _Addresses.Item(0)
                Else
                    Return Nothing
                End If
            End If
        End Get
        Set(ByVal value As AddressClass)
            _ShippingAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Uses the same fallback as ShippingAddress, so when neither address is set both properties
    ''' return the same first address object.
    ''' </summary>
    Public Property BillingAddress() As AddressClass
        Get
            If IsNothing(_BillingAddress) = False Then
                Return _BillingAddress
            Else
                If _Addresses.Count > 0 Then
                    Return _Addresses.Item(0)
                Else
                    Return Nothing
                End If
            End If
        End Get
        Set(ByVal value As AddressClass)
            _BillingAddress = value
        End Set
    End Property
    Public Property Emails() As List(Of ContactEmailClass)
        Get
            Return _Emails
        End Get
        Set(ByVal value As List(Of ContactEmailClass))
            _Emails = value
        End Set
    End Property
    Public Property Phones() As List(Of ContactPhoneClass)
        Get
            Return _Phones
        End Get
        Set(ByVal value As List(Of ContactPhoneClass))
            _Phones = value
        End Set
    End Property
    Public Property WebSites() As List(Of ContactWebSiteClass)
        Get
            Return _WebSites
        End Get
        Set(ByVal value As List(Of ContactWebSiteClass))
            _WebSites = value
        End Set
    End Property
    Public Property ProductList() As ProductListClass
        Get
            Return _ProductList
        End Get
        Set(ByVal value As ProductListClass)
            _ProductList = value
        End Set
    End Property
    Public Property SalesRep() As SalesRepClass
        Get
            Return _SalesRep
        End Get
        Set(ByVal value As SalesRepClass)
            _SalesRep = value
        End Set
    End Property

    Public Property LoginName() As String
        Get
            Return _LoginName
        End Get
        Set(ByVal value As String)
            _LoginName = value
        End Set
    End Property
    Public Property LoginPassword() As String
        Get
            Return _LoginPassword
        End Get
        Set(ByVal value As String)
            _LoginPassword = value
        End Set
    End Property
    Public Property LoginActivated() As Boolean
        Get
            Return _LoginActivated
        End Get
        Set(ByVal value As Boolean)
            _LoginActivated = value
        End Set
    End Property

    ''' <summary>
    ''' Each search property recomputes its value through General.RemoveAccentedCharacters on every
    ''' read, so it always matches the current field.
    ''' </summary>
    Public ReadOnly Property NameForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Name)
        End Get
    End Property
    Public ReadOnly Property BusinessForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Business)
        End Get
    End Property
    Public ReadOnly Property TitleForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Title)
        End Get
    End Property
    Public ReadOnly Property NotesForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Notes)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new list on each call, holding the deposits whose InvoiceNumberUsed is empty. VB
    ''' string equality treats Nothing as equal to "", so such deposits also count as unused. The
    ''' list is new, but the deposits in it are the same objects, so changing one changes the
    ''' person's deposit.
    ''' </summary>
    Public ReadOnly Property UnusedDeposits() As List(Of DepositClass)
        Get
            Dim RetVal As New List(Of DepositClass)

            ' Locks the deposits list so that other code locking the same list cannot modify it
            ' during the loop; a change made during For Each would throw.
            SyncLock _Deposits
                For Each TempDeposit As DepositClass In _Deposits
                    If TempDeposit.InvoiceNumberUsed = "" Then
                        RetVal.Add(TempDeposit)
                    End If
                Next
            End SyncLock
            Return RetVal
        End Get
    End Property

#End Region


    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

#Region "General Methods"
    ''' <summary>
    ''' Returns the text before the first space, or the whole name when it has no space. For
    ''' example, "Alpha Beta Gamma" gives "Alpha", and a name with a leading space gives "".
    ''' </summary>
    Public Function GetFirstName() As String
        Dim TempName As String = ""

        TempName = _Name
        If TempName.Contains(" ") Then
            TempName = TempName.Substring(0, TempName.IndexOf(" "))
        End If
        Return TempName
    End Function
    ''' <summary>
    ''' Late-bound: Text is set through Object, so any object with a writable Text member works, and
    ''' one without it fails at run time. The same object that was passed in is returned, not a
    ''' copy.
    ''' </summary>
    Public Function GetButtonWithData(ByVal TempButtonTemplate As Object) As Object
        Dim RetVal As Object = Nothing
        Dim S As String = ""

        S &= Name & ControlChars.NewLine
        TempButtonTemplate.Text = S

        Return TempButtonTemplate
    End Function
    ''' <summary>
    ''' Clears the sales rep reference when the given object is this person's SalesRepClass, and
    ''' returns the names of the properties it cleared; the list is empty when nothing matched.
    ''' </summary>
    Public Function RemoveChild(ByRef TempObject As Object) As List(Of String)
        Dim RetVal As New List(Of String)
        ' Matching uses the exact runtime type name, so an instance of a class derived from
        ' SalesRepClass would not reach the SalesRep case.
        Dim ClassType As String = TempObject.GetType.ToString

        Select Case ClassType
            Case "DBClasses.SalesRepClass"
                ' Is compares references, so a different SalesRepClass object with equal values is
                ' left in place.
                If _SalesRep Is TempObject Then
                    _SalesRep = Nothing
                    RetVal.Add("SalesRep")
                End If
            ' Any other type shows a message box, which is a UI call, and still returns the empty
            ' list.
            Case Else
                MsgBox("DBSerial->StoreClass->RemoveChild: Please add routine for object type:" & TempObject.GetType.ToString)
        End Select

        Return RetVal
    End Function

    ''' <summary>
    ''' Builds display text with one line each for the name, business, title and "State, Country",
    ''' skipping an empty business or title. For example, Name "Alpha" with Title "Owner" gives
    ''' "Alpha", a line break, then "Owner".
    ''' </summary>
    Public Function GetText() As String
        Dim RetVal As String = ""


        RetVal &= _Name & ControlChars.NewLine
        If _Business <> "" Then
            RetVal &= _Business & ControlChars.NewLine
        End If

        If _Title <> "" Then
            RetVal &= _Title & ControlChars.NewLine
        End If

        ' Reads the _ShippingAddress field, not the ShippingAddress property, so the fallback to
        ' the first address does not apply. The line appears when either the state or the country
        ' is non-empty; for example, State "" with Country "Canada" gives ", Canada".
        If IsNothing(_ShippingAddress) = False AndAlso
            (_ShippingAddress.State <> "" Or
            _ShippingAddress.Country <> "") Then
            RetVal &= _ShippingAddress.State & ", " & _ShippingAddress.Country & ControlChars.NewLine
        End If
        ' RetVal always holds at least the name line and its two-character line break, so this
        ' check never runs on a string shorter than 2; it strips the final line break.
        If RetVal.Substring(RetVal.Length - 2) = ControlChars.NewLine Then
            RetVal = RetVal.Substring(0, RetVal.Length - 2)
        End If
        Return RetVal
    End Function

#End Region
End Class
