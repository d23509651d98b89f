''' <summary>
''' Lets an operator edit one address and reports only what changed to whoever hosts the control.
''' The constructor keeps the address, Me_Load copies its fields into the text boxes and fills the
''' location combo, and bOK_Click compares each box with the kept value. It builds a flat list of
''' alternating "=short-name" keys and new values and sends it with EditOK. Cancel raises
''' EditCanceled instead, and the control itself never writes to the address.
''' </summary>
Public Class conAddressEditor

    Public Sub New(ByRef TempAddress As DBClasses.AddressClass)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ' This must be set before Load fires, since Me_Load and both click handlers read
        ' AddressEdit without checking it for Nothing.
        AddressEdit = TempAddress
    End Sub


#Region " Events "
    ' ========================
    ' -------- Events --------
    ' ========================

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)


    ' =================================
    ' -------- Member Variables --------
    ' =================================
    Private AddressEdit As DBClasses.AddressClass
    Private ModifyLaterControl As conModifyLater = Nothing
#End Region

#Region " Load Data "
    ' ===============================
    ' -------- On Form Load --------
    ' ===============================

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tName.Text = AddressEdit.Name
        tStreet.Text = AddressEdit.Street
        tState.Text = AddressEdit.State
        tCountry.Text = AddressEdit.Country
        tCity.Text = AddressEdit.City
        tPostalCode.Text = AddressEdit.PostalCode

        ' The combo is bound first so the default location's name is already among its items when
        ' it is selected just below.
        comboLocations.SetObjectToMonitor(Prg.DB.Business.WorkUID, "ShippingLocations", "Name")
        If IsNothing(AddressEdit.DefaultShippingLocation) = False Then
            comboLocations.SelectedItem = AddressEdit.DefaultShippingLocation.Name(0)
        End If
    End Sub
#End Region

#Region " On OK Click Send The Address Back To The Form It Come From "
    ' ========================================================================
    ' -------- On OK Click Send The Address Back To The Form It Come From --------
    ' ========================================================================
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim List As New List(Of String)
        Dim ShortPropertieshortlist As Collection = Nothing
        Dim DoUpdate As Boolean = False

        ' -------- Get the object's short properties --------
        ShortPropertieshortlist = DBClasses.DBClasses.GetShortProperties(AddressEdit)
        ' ==================================================
        ' -------- Check if the field values changed --------
        ' ==================================================
        If AddressEdit.Name <> tName.Text Then
            ' Each changed field adds two entries, the "=" prefixed short property name and then
            ' the new text, so changing only City to "Lyon" sends exactly two items.
            List.Add("=" & ShortPropertieshortlist("Name").ToString)
            List.Add(tName.Text)
        End If

        If AddressEdit.Street <> tStreet.Text Then
            List.Add("=" & ShortPropertieshortlist("Street").ToString)
            List.Add(tStreet.Text)
        End If
        If AddressEdit.City <> tCity.Text Then
            List.Add("=" & ShortPropertieshortlist("City").ToString)
            List.Add(tCity.Text)
        End If

        If AddressEdit.State <> tState.Text Then
            List.Add("=" & ShortPropertieshortlist("State").ToString)
            List.Add(tState.Text)
        End If
        If AddressEdit.Country <> tCountry.Text Then
            List.Add("=" & ShortPropertieshortlist("Country").ToString)
            List.Add(tCountry.Text)
        End If
        If AddressEdit.PostalCode <> tPostalCode.Text Then
            List.Add("=" & ShortPropertieshortlist("PostalCode").ToString)
            List.Add(tPostalCode.Text)
        End If

        ' The combo holds names only, so the chosen location is found again by its name.
        Dim NewLocation As DBClasses.ShippingLocationClass = Prg.DB.Business.FindShippingLocationByName(CStr(comboLocations.SelectedItem))
        ' An address with no default location always reports the selected location, if one is
        ' selected, even if the operator never touched the combo.
        If IsNothing(AddressEdit.DefaultShippingLocation) = False Then
            ' With an existing default, an empty or unmatched selection leaves the default as it
            ' is rather than clearing it.
            If IsNothing(NewLocation) = False AndAlso NewLocation.WorkUID <> AddressEdit.DefaultShippingLocation.WorkUID Then
                DoUpdate = True
            End If
        Else
            DoUpdate = Not IsNothing(NewLocation)
        End If

        If DoUpdate = True Then
            List.Add("=" & ShortPropertieshortlist("DefaultShippingLocation").ToString)
            ' The location is sent by its WorkUID, not its name, unlike the text fields above.
            List.Add(NewLocation.WorkUID.ToString)
        End If

        ' The list is sent even when empty, so the receiver gets EditOK with no changes when
        ' nothing was edited.
        RaiseEvent EditOK(AddressEdit.WorkUID, List)
    End Sub
#End Region

#Region " When Cancel the Editing "
    ' =======================================================
    ' -------- When the employee cancel the editing --------
    ' =======================================================
    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' Only the WorkUID is reported; any typed edits are dropped.
        RaiseEvent EditCanceled(AddressEdit.WorkUID)
    End Sub
#End Region

End Class
