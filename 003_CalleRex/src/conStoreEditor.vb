''' <summary>
''' Edits a store's default invoice template, payment method and shipping service through three
''' combo boxes, and reports the result to its host through events instead of saving anything
''' itself. The constructor keeps the store. Load ties each combo to the store's WorkUID and a named
''' list, then preselects the store's current value. OK compares each combo with the store and
''' raises EditOK with the WorkUID and the changed properties. Cancel raises EditCanceled with only
''' the WorkUID.
''' </summary>
Public Class conStoreEditor
    Private ItemToEdit As DBClasses.StoreClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.StoreClass = Nothing, Optional ByVal TempGroupType As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModGeneral.Prg.SetCulture()

        ' Load and both button handlers read ItemToEdit, so a store must be passed in here despite
        ' the optional default.
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        comboDefaultInvoiceTemplate.SetObjectToMonitor(ItemToEdit.WorkUID, "InvoiceTemplates", "Name")

        If ItemToEdit.DefaultInvoiceTemplate <> "" Then
            comboDefaultInvoiceTemplate.SelectedItem = ItemToEdit.DefaultInvoiceTemplate
        End If

        comboDefaultPaymentMethod.SetObjectToMonitor(ItemToEdit.WorkUID, "PaymentMethods", "")

        ' A saved default that is missing from the monitored list is left unselected rather than
        ' forced into the combo.
        If ItemToEdit.DefaultPaymentMethod <> "" AndAlso comboDefaultPaymentMethod.Items.Contains(ItemToEdit.DefaultPaymentMethod) Then
            comboDefaultPaymentMethod.SelectedItem = ItemToEdit.DefaultPaymentMethod
        End If

        comboDefaultShippingService.SetObjectToMonitor(ItemToEdit.WorkUID, "ShippingServices", "")

        If ItemToEdit.DefaultShippingService <> "" AndAlso comboDefaultShippingService.Items.Contains(ItemToEdit.DefaultShippingService) Then
            comboDefaultShippingService.SelectedItem = ItemToEdit.DefaultShippingService
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim TempList As List(Of String) = New List(Of String)
        Dim ShortProps As Collection = Nothing
        ShortProps = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        If ItemToEdit.DefaultInvoiceTemplate <> comboDefaultInvoiceTemplate.SelectedItem Then
            ' TempList holds flat pairs: an "=" plus the short property key, then the new value,
            ' so two changed fields give four entries.
            TempList.Add("=" & ShortProps("DefaultInvoiceTemplate").ToString)
            TempList.Add(comboDefaultInvoiceTemplate.SelectedItem)
        End If
        ' An empty payment or shipping selection is treated as no change, so it never clears the
        ' stored default.
        If comboDefaultPaymentMethod.SelectedItem IsNot Nothing AndAlso ItemToEdit.DefaultPaymentMethod <> comboDefaultPaymentMethod.SelectedItem Then
            TempList.Add("=" & ShortProps("DefaultPaymentMethod").ToString)
            TempList.Add(comboDefaultPaymentMethod.SelectedItem)
        End If
        If comboDefaultShippingService.SelectedItem IsNot Nothing AndAlso ItemToEdit.DefaultShippingService <> comboDefaultShippingService.SelectedItem Then
            TempList.Add("=" & ShortProps("DefaultShippingService").ToString)
            TempList.Add(comboDefaultShippingService.SelectedItem)
        End If

        ' Raised even when nothing changed, in which case the list is empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
End Class
