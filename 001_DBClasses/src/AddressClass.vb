' Holds one postal address as plain strings, plus an optional default ShippingLocationClass, and
' turns it into text or a clickable button. GetFormattedAddress fills a fixed five-line template
' from the properties, and ToString and GetText reuse it. GetButtonWithData puts the same text on
' a cloned button whose Click goes through Address_Clicked to the shared AddressClicked event.
' Each ForSearch property returns its field passed through RemoveAccentedCharacters and is
' recomputed on every read.
Imports System.Windows.Forms
Imports ModMain

<Serializable()> _
Public Class AddressClass
    Inherits StandardClassProceduresClass
    ''' <summary>
    ''' The event is Shared, so one handler receives clicks from the buttons of every AddressClass
    ''' instance, and TempAddress carries the instance that built the clicked button.
    ''' </summary>
    Public Shared Event AddressClicked(ByVal sender As System.Object, ByVal e As System.EventArgs, ByRef TempAddress As Object)
    ''' <summary>
    ''' Fields start as empty strings, so the formatting methods see "" rather than Nothing unless a
    ''' caller assigns Nothing explicitly.
    ''' </summary>
    Private _Name As String = ""
    Private _Street As String = ""
    Private _City As String = ""
    Private _State As String = ""
    Private _Country As String = ""
    Private _PostalCode As String = ""
    Private _DefaultShippingLocation As ShippingLocationClass = Nothing
    Private _Description As String = ""
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property Street() As String
        Get
            Return _Street
        End Get
        Set(ByVal value As String)
            _Street = value
        End Set
    End Property
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property
    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal value As String)
            _State = value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return _Country
        End Get
        Set(ByVal value As String)
            _Country = value
        End Set
    End Property
    Public Property PostalCode() As String
        Get
            Return _PostalCode
        End Get
        Set(ByVal value As String)
            _PostalCode = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property DefaultShippingLocation() As ShippingLocationClass
        Get
            Return _DefaultShippingLocation
        End Get
        Set(ByVal value As ShippingLocationClass)
            _DefaultShippingLocation = value
        End Set
    End Property
    Public ReadOnly Property NameForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Name)
        End Get
    End Property
    Public ReadOnly Property StreetForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Street)
        End Get
    End Property
    Public ReadOnly Property CityForSearch() As String
        Get
            Return RemoveAccentedCharacters(_City)
        End Get
    End Property
    Public ReadOnly Property StateForSearch() As String
        Get
            Return RemoveAccentedCharacters(_State)
        End Get
    End Property
    Public ReadOnly Property CountryForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Country)
        End Get
    End Property
    Public ReadOnly Property DescriptionForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Description)
        End Get
    End Property
    ''' <summary>
    ''' Increments WorkUIDCount and copies the new value into WorkUID, so instances are numbered in
    ''' the order they are built.
    ''' </summary>
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    ''' <summary>
    ''' Fills the template with one Replace per placeholder, and State and Country fall back to ""
    ''' when they are Nothing. Example: Name "A", Street "1 Main", City "X", State "Y", Country "Z"
    ''' and PostalCode "P" give the lines "A", "1 Main", "X, Y", "Z" and "P", joined by CR LF.
    ''' </summary>
    Public Function GetFormattedAddress()
        Dim TempFormattedAddress As String = ""
        Dim TempMailFormat As String

        TempMailFormat = "[Name]" & vbCrLf & "[Street]" & vbCrLf & "[City], [State]" & vbCrLf & "[Country]" & vbCrLf & "[PostalCode]"
        TempFormattedAddress = TempMailFormat
        TempFormattedAddress = Replace(TempFormattedAddress, "[Name]", Name)
        TempFormattedAddress = Replace(TempFormattedAddress, "[Street]", Street)
        TempFormattedAddress = Replace(TempFormattedAddress, "[City]", City)
        ' A Nothing State is swapped for "" so the literal placeholder never stays in the output.
        If Not IsNothing(State) Then
            TempFormattedAddress = Replace(TempFormattedAddress, "[State]", State)
        Else
            TempFormattedAddress = Replace(TempFormattedAddress, "[State]", "")
        End If
        If Not IsNothing(Country) Then
            TempFormattedAddress = Replace(TempFormattedAddress, "[Country]", Country)
        Else
            TempFormattedAddress = Replace(TempFormattedAddress, "[Country]", "")
        End If
        TempFormattedAddress = Replace(TempFormattedAddress, "[PostalCode]", PostalCode)
        Return TempFormattedAddress
    End Function
    ''' <summary>
    ''' Uses the full formatted address when _Country is set and only the street otherwise, then
    ''' flattens the lines, so the example above becomes "A; 1 Main; X, Y; Z; P".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim TempText As String = ""
        If Not IsNothing(_Country) Then
            TempText = GetFormattedAddress()
        Else
            TempText = _Street
        End If
        TempText = Replace(TempText, vbCrLf, "; ")
        Return TempText
    End Function
    ''' <summary>
    ''' GetClone of the template supplies the button's look, and the text stays empty when _Country
    ''' is Nothing. Each call attaches a Click handler to its own new clone only.
    ''' </summary>
    Public Function GetButtonWithData(ByVal TempButtonTemplate As Object) As Button
        Dim TempButtonWithData As Button = GetClone(TempButtonTemplate)
        Dim TempText As String = ""
        If Not IsNothing(_Country) Then
            TempText = GetFormattedAddress()
        End If
        TempButtonWithData.Text = TempText
        AddHandler TempButtonWithData.Click, AddressOf Address_Clicked
        Return TempButtonWithData
    End Function
    ''' <summary>
    ''' With _Country set this returns the multi-line address; otherwise it falls back to ToString,
    ''' which yields just the street.
    ''' </summary>
    Public Function GetText() As String
        Dim TempText As String = ""
        If Not IsNothing(_Country) Then
            TempText = GetFormattedAddress()
        Else
            TempText = ToString()
        End If
        Return TempText
    End Function
    ''' <summary>
    ''' Fills every field except Description and DefaultShippingLocation with fixed sample values.
    ''' </summary>
    Public Sub GetDemoData()
        With Me
            .Name = "John Smith"
            .Street = "123 Street Road"
            .City = "Nowhere City"
            .State = "Springfield"
            .Country = "Utopia"
            .PostalCode = "H0H 0H0"
        End With
    End Sub
    ''' <summary>
    ''' Forwards the button's sender and event args and adds this instance, so the shared event's
    ''' handler knows which address was clicked.
    ''' </summary>
    Private Sub Address_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent AddressClicked(sender, e, Me)
    End Sub
End Class
