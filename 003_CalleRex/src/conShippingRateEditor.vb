''' <summary>
''' A control for editing one shipping rate: it shows the rate's name, price and handling fee, and
''' lets the user pick a box and a shipping service from two combos that list the business's Boxes
''' and ShippingServices by name. On OK it compares the fields against ItemToEdit and raises EditOK
''' with the rate's WorkUID and a flat list holding only the changes. Cancel raises EditCanceled.
''' Copy and Paste store and restore the field values through Prg.MyClipboard under the key
''' "conShippingRateEditor". ItemToEdit must be non-Nothing before Load, because Load, OK and Cancel
''' all read it.
''' </summary>
Public Class conShippingRateEditor
    Private ItemToEdit As DBClasses.ShippingRateClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.ShippingRateClass = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        comboBoxes.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Boxes", "Name")
        comboShippingServices.SetObjectToMonitor(Prg.DB.Business.WorkUID, "ShippingServices", "Name")

        tName.Text = ItemToEdit.Name.ToString
        tPrice.Text = ItemToEdit.Price.ToString
        tHandlingFee.Text = ItemToEdit.HandlingFee.ToString

        If Not IsNothing(ItemToEdit.Box) Then
            comboBoxes.SelectedItem = ItemToEdit.Box.Name
        End If
        If Not IsNothing(ItemToEdit.ShippingService) Then
            comboShippingServices.SelectedItem = ItemToEdit.ShippingService.Name(0)
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        'Check if anything has changed, if not, just add, else remove and add new
        Dim List As New List(Of String)
        Dim tempPrice As Decimal
        Dim tempHandlingFee As Decimal
        'PROPERTIES:
        'Name
        'Price
        'HandlingFee
        'Box relation to Boxes
        'Shipping Service relation to ShippingServices
        Dim tempCol As Collection = Nothing
        ' The collection is keyed by property name, and its values are the short codes that the
        ' list uses to mark which field a value belongs to.
        tempCol = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        If ItemToEdit.Name <> tName.Text Then
            ' Entries always go in pairs: first "=" plus the short code, then the new value, so
            ' the list's count is even.
            List.Add("=" & tempCol("Name").ToString)
            List.Add(tName.Text)
        End If
        tempPrice = 0
        ' Val reads the leading number with a period as separator and gives 0 for non-numeric
        ' text. For example, a price of 5 with the text "5.00" parses to 5 and records no change,
        ' but the raw text, not the parsed number, is what gets stored.
        tempPrice = Val(tPrice.Text)
        If ItemToEdit.Price <> tempPrice Then
            List.Add("=" & tempCol("Price").ToString)
            List.Add(tPrice.Text)
        End If
        tempHandlingFee = 0
        tempHandlingFee = Val(tHandlingFee.Text)
        If ItemToEdit.HandlingFee <> tempHandlingFee Then
            List.Add("=" & tempCol("HandlingFee").ToString)
            List.Add(tHandlingFee.Text)
        End If

        Dim AddSetting As Boolean = False

        AddSetting = False
        Dim tempBox As DBClasses.BoxClass = Nothing
        ' A relation pair is added when the item had no box and one is now selected, or when the
        ' selected box has a different WorkUID. An empty selection never adds a pair, so clearing
        ' the combo leaves the existing relation as it is.
        If Not IsNothing(comboBoxes.SelectedItem) Then tempBox = Prg.DB.Business.FindBoxByName(comboBoxes.SelectedItem)
        If Not IsNothing(ItemToEdit.Box) Then
            If Not IsNothing(tempBox) AndAlso tempBox.WorkUID <> ItemToEdit.Box.WorkUID Then
                AddSetting = True
            End If
        Else
            AddSetting = True
        End If
        If AddSetting AndAlso Not IsNothing(tempBox) Then
            List.Add("=" & tempCol("Box").ToString)
            List.Add(tempBox.WorkUID.ToString)
        End If

        AddSetting = False
        Dim TempShippingService As DBClasses.ShippingServiceClass = Nothing
        If Not IsNothing(comboShippingServices.SelectedItem) Then TempShippingService = Prg.DB.Business.FindShippingServiceByName(comboShippingServices.SelectedItem)
        If Not IsNothing(ItemToEdit.ShippingService) Then
            If Not IsNothing(TempShippingService) AndAlso TempShippingService.WorkUID <> ItemToEdit.ShippingService.WorkUID Then
                AddSetting = True
            End If
        Else
            AddSetting = True
        End If
        If AddSetting AndAlso Not IsNothing(TempShippingService) Then
            List.Add("=" & tempCol("ShippingService").ToString)
            List.Add(TempShippingService.WorkUID.ToString)
        End If

        ' This is raised even when nothing changed, in which case the list is empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, List)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        Dim TempCol As New Collection
        TempCol.Add(tName.Text, "Name")
        TempCol.Add(tPrice.Text, "Price")
        TempCol.Add(tHandlingFee.Text, "HandlingFee")
        TempCol.Add(comboBoxes.SelectedItem, "Box")
        ' The key is "Service", not the property name, and bPaste_Click reads the same key.
        TempCol.Add(comboShippingServices.SelectedItem, "Service")

        Prg.MyClipboard.SetData(TempCol, "conShippingRateEditor")
    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim TempCol As Collection = Nothing
        TempCol = Prg.MyClipboard.GetData("conShippingRateEditor")
        ' When no collection is stored under this key, the fields stay unchanged.
        If Not IsNothing(TempCol) Then
            tName.Text = TempCol.Item("Name")
            tPrice.Text = TempCol.Item("Price")
            tHandlingFee.Text = TempCol.Item("HandlingFee")
            comboBoxes.SelectedItem = TempCol.Item("Box")
            comboShippingServices.SelectedItem = TempCol.Item("Service")
        End If
    End Sub
End Class
