''' <summary>
''' Edits an address object through six text boxes. Assigning Address copies the object's name,
''' street, city, state, country and postal code into the boxes. SetAddress writes the box contents
''' back into that same object.
''' </summary>
Public Class conAddressInput
    Private Predicates As New DBClasses.PredicatesClass
    Private _Address As DBClasses.AddressClass = Nothing
    Public Property Address As DBClasses.AddressClass
        Get
            Return _Address
        End Get
        Set(ByVal value As DBClasses.AddressClass)
            _Address = value
            ShowAddress()
        End Set
    End Property

    Private Sub ShowAddress()
        tName.Text = _Address.Name
        tStreet.Text = _Address.Street
        tCity.Text = _Address.City
        tState.Text = _Address.State
        tCountry.Text = _Address.Country
        tPostalCode.Text = _Address.PostalCode
    End Sub

    ''' <summary>
    ''' Edits stay in the text boxes until this runs, so callers must call it before reading
    ''' Address.
    ''' </summary>
    Public Sub SetAddress()
        _Address.Name = tName.Text
        _Address.Street = tStreet.Text
        _Address.City = tCity.Text
        _Address.State = tState.Text
        _Address.Country = tCountry.Text
        _Address.PostalCode = tPostalCode.Text
    End Sub

End Class
