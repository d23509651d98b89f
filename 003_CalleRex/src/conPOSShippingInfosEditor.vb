' Provides an editor for a shipping record: the service, the shipping and billing addresses, the
' handling amount, a taxable flag and tracking numbers. The constructor takes a keyed Collection
' holding "CurrentStore" and "ShippingInfos". Load copies that one InvoiceShippingInfosClass
' instance into the inputs. OK writes the inputs back into the same instance, stores it under
' "ShippingInfos" and raises EditOK with the collection. Cancel hands the collection back through
' EditCanceled without changes.
Imports DBClasses

Public Class conPOSShippingInfosEditor

    ''' <summary>
    ''' The caller's collection, returned unchanged in object identity through both events.
    ''' </summary>
    Private ItemToEdit As Collection = Nothing

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private CurrentStore As StoreClass
    Private ShippingInfos As InvoiceShippingInfosClass = Nothing

    ''' <summary>
    ''' When no collection is passed, an empty InvoiceShippingInfosClass is edited and no store is
    ''' known.
    ''' </summary>
    Public Sub New(Optional ByRef TempItemToEdit As Object = Nothing)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Call Prg.SetCulture()
        Me.ItemToEdit = TempItemToEdit
        Me.ShippingInfos = New InvoiceShippingInfosClass

        If IsNothing(Me.ItemToEdit) = False Then
            Me.CurrentStore = ItemToEdit("CurrentStore")
            Me.ShippingInfos = ItemToEdit("ShippingInfos")
            ' A missing shipping entry starts with the store's default service, so Load selects it
            ' through its first branch.
            If IsNothing(Me.ShippingInfos) Then
                Me.ShippingInfos = New InvoiceShippingInfosClass
                Me.ShippingInfos.ShippingService = Me.CurrentStore.DefaultShippingService
            End If
        End If

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without a store the service combo is never filled.
        If IsNothing(Me.CurrentStore) = False Then
            'Load the shipping methods available in the store
            Me.comboShippingMethods.SetObjectToMonitor(Me.CurrentStore.WorkUID, "ShippingServices", "")
        End If

        'Select the shipping service
        If Me.ShippingInfos.ShippingService <> "" Then
            ' A saved service takes precedence. The store default is only selected if the loaded
            ' combo actually contains it.
            Me.comboShippingMethods.SelectedItem = Me.ShippingInfos.ShippingService
        ElseIf IsNothing(Me.CurrentStore) = False AndAlso Me.comboShippingMethods.Items.Contains(Me.CurrentStore.DefaultShippingService) = True Then
            'Select the default shipping service
            Me.comboShippingMethods.SelectedItem = Me.CurrentStore.DefaultShippingService
        End If
        'Set the shipping destination
        Me.tShippingAddress.Text = Me.ShippingInfos.ShippingDestination
        'Set the billing destination
        Me.tBillingAddress.Text = Me.ShippingInfos.BillingDestination
        'Set the shipping handling
        Me.tShippingHandling.Text = Format(Me.ShippingInfos.ShippingHandling, "0.00")
        'Fill the tracking numbers list.
        Call General.FillListBoxWithList(Me.ShippingInfos.TrackingNumbers, Me.listTrackings, False)
        'Set the taxable checkbox
        Me.chTaxable.Checked = Me.ShippingInfos.ApplyTaxes

        ' Keeps the remove button's state consistent with the list when it opens with entries.
        If Me.listTrackings.Items.Count > 0 Then
            Me.bRemoveTrackingNumber.Enabled = True
        End If

        ' Selecting and focusing the handling amount lets the user type over it at once. Any
        ' exception here is ignored.
        Try
            Me.tShippingHandling.SelectAll()
            Me.tShippingHandling.Focus()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bAddTrackingNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTrackingNumber.Click

        Dim TempItem As String = ""
        TempItem = InputBox(Prg.Language.Translate("Enter the tracking number to add"))

        If TempItem <> "" Then
            ' Empty input, including a cancelled InputBox, and duplicates already in the list are
            ' ignored.
            If General.FindItemInList(Me.listTrackings, TempItem, False) = -1 Then
                Me.listTrackings.Items.Add(TempItem)
                Me.bRemoveTrackingNumber.Enabled = True
            End If
        End If

    End Sub

    Private Sub bRemoveTrackingNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveTrackingNumber.Click

        If Me.listTrackings.SelectedIndex > -1 Then
            Me.listTrackings.Items.Remove(Me.listTrackings.SelectedItem)
            ' Removing the last entry disables the button again, mirroring Load.
            If Me.listTrackings.Items.Count = 0 Then
                Me.bRemoveTrackingNumber.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter and Escape in the handling box act as the OK and Cancel buttons.
    ''' </summary>
    Private Sub tShippingHandling_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tShippingHandling.KeyUp

        Select Case e.KeyValue
            Case Keys.Enter
                Me.bOK.PerformClick()
            Case Keys.Escape
                Me.bCancel.PerformClick()
        End Select

    End Sub

    ''' <summary>
    ''' Val reads only the leading number of the handling text, so "abc" becomes 0.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        'Set the shipping service
        Me.ShippingInfos.ShippingService = Me.comboShippingMethods.SelectedItem
        'Set the shipping destination
        Me.ShippingInfos.ShippingDestination = Me.tShippingAddress.Text
        'Set the billing destination
        Me.ShippingInfos.BillingDestination = Me.tBillingAddress.Text
        'Set the shipping handling
        Me.ShippingInfos.ShippingHandling = Val(Me.tShippingHandling.Text)
        'Set the taxable checkbox
        Me.ShippingInfos.ApplyTaxes = Me.chTaxable.Checked
        'Get the tracking numbers
        Me.ShippingInfos.TrackingNumbers.Clear()
        ' The stored tracking list is rebuilt entirely from the list box, so removals made here
        ' persist.
        For Each TempItem As String In Me.listTrackings.Items
            Me.ShippingInfos.TrackingNumbers.Add(TempItem)
        Next

        ' A Collection entry cannot be replaced by key, so it is removed and re-added under the
        ' same key. Remove throws if the key is absent.
        Me.ItemToEdit.Remove("ShippingInfos")
        Me.ItemToEdit.Add(Me.ShippingInfos, "ShippingInfos")

        ' The work UID argument is always 0 here. The result travels in the collection.
        RaiseEvent EditOK(0, Me.ItemToEdit)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(Me.ItemToEdit)
    End Sub

End Class
