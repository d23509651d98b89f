''' <summary>
''' Describes a country: a list of names, the address template used for it, a list of
''' PropertyValueClass entries for excluded products, its states and a default state.
''' GetFormattedAddress fills _MailFormat from an AddressClass, and FindStateByName looks up one of
''' _States by any of its names.
''' </summary>
<Serializable()> _
Public Class CountryClass
    Inherits StandardClassProceduresClass
    ''' <summary>
    ''' Name is a list, so a country can carry several names, and FindStateByName reads
    ''' StateClass.Name as a list in the same way.
    ''' </summary>
    Public Property Name() As List(Of String)
        Get
            Return _Name
        End Get
        Set(ByVal value As List(Of String))
            _Name = value
        End Set
    End Property
    Public Property MailFormat() As String
        Get
            Return _MailFormat
        End Get
        Set(ByVal value As String)
            _MailFormat = value
        End Set
    End Property
    Public Property ExcludedProductsByProperties() As List(Of PropertyValueClass)
        Get
            Return _ExcludedProductsByProperties
        End Get
        Set(ByVal value As List(Of PropertyValueClass))
            _ExcludedProductsByProperties = value
        End Set
    End Property
    Public Property States() As List(Of StateClass)
        Get
            Return _States
        End Get
        Set(ByVal value As List(Of StateClass))
            _States = value
        End Set
    End Property
    Public Property DefaultState() As StateClass
        Get
            Return _DefaultState
        End Get
        Set(ByVal value As StateClass)
            _DefaultState = value
        End Set
    End Property

    Private _Name As New List(Of String)
    ''' <summary>
    ''' This default template has the same layout as the one fixed in
    ''' AddressClass.GetFormattedAddress, and each bracketed placeholder is replaced by the
    ''' AddressClass property of the same name.
    ''' </summary>
    Private _MailFormat As String = "[Name]" & vbCrLf & "[Street]" & vbCrLf & "[City], [State]" & vbCrLf & "[Country]" & vbCrLf & "[PostalCode]"
    Private _ExcludedProductsByProperties As New List(Of PropertyValueClass)
    Private _States As New List(Of StateClass)
    Private _DefaultState As StateClass = Nothing
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    ''' <summary>
    ''' Follows whatever order _MailFormat gives the placeholders, and any placeholder the template
    ''' lacks is simply skipped. For example, a template without [State] drops the state from the
    ''' output without an error.
    ''' </summary>
    Public Function GetFormattedAddress(ByRef TempAddress As AddressClass, Optional ByVal TempLanguage As Integer = 0) As String
        Dim TempFormattedAddress As String = ""
        TempFormattedAddress = _MailFormat
        TempFormattedAddress = Replace(TempFormattedAddress, "[Name]", TempAddress.Name)
        TempFormattedAddress = Replace(TempFormattedAddress, "[Street]", TempAddress.Street)
        TempFormattedAddress = Replace(TempFormattedAddress, "[City]", TempAddress.City)
        If Not IsNothing(TempAddress.State) Then
            TempFormattedAddress = Replace(TempFormattedAddress, "[State]", TempAddress.State)
        Else
            TempFormattedAddress = Replace(TempFormattedAddress, "[State]", "")
        End If
        If Not IsNothing(TempAddress.Country) Then
            TempFormattedAddress = Replace(TempFormattedAddress, "[Country]", TempAddress.Country)
        Else
            TempFormattedAddress = Replace(TempFormattedAddress, "[Country]", "")
        End If
        TempFormattedAddress = Replace(TempFormattedAddress, "[PostalCode]", TempAddress.PostalCode)
        Return TempFormattedAddress
    End Function
    ''' <summary>
    ''' Compares lower-cased names, so "Quebec" matches "QUEBEC". The loops scan every name of every
    ''' state without stopping, so if names repeat across states the last matching state wins. No
    ''' match returns Nothing, and a Nothing TempName throws on ToLower.
    ''' </summary>
    Public Function FindStateByName(ByVal TempName As String) As StateClass
        Dim TempState As StateClass = Nothing
        TempName = TempName.ToLower
        For Each TempData As StateClass In _States
            For Each TempDataName As String In TempData.Name
                If TempDataName.ToLower = TempName Then
                    TempState = TempData
                End If
            Next
        Next
        Return TempState
    End Function
End Class
