''' <summary>
''' Edits a list of invoice discounts inside a control. The constructor loads the "Discounts" entry
''' of the passed Collection into the Discounts list, and ShowDiscounts rebuilds one
''' DiscountEditItemControl per entry in flowDiscounts. Item controls report close, Enter, Escape
''' and value changes through events. Handlers are detached before controls are rebuilt or the edit
''' ends, and reattached afterwards, so each control is wired once. The total in lTotal is
''' recomputed from the amount text boxes, not from the list. OK writes the list back under
''' "Discounts" and raises EditOK, while Cancel raises EditCanceled without changing the Collection.
''' </summary>
Public Class conPOSDiscountsEditor
    Private ItemToEdit As Microsoft.VisualBasic.Collection = Nothing

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Dim Discounts As List(Of DBClasses.InvoiceDiscountClass) = Nothing

    ''' <summary>
    ''' Wires the four handlers to one given control or, when none is passed, to every control in
    ''' flowDiscounts. It must be paired with RemoveDiscountHandlers, because adding twice to the
    ''' same control would run each handler twice per event.
    ''' </summary>
    Private Sub AddDiscountsHandlers(Optional ByRef TempControl As DiscountEditItemControl = Nothing)
        'Add Handlers
        If Not IsNothing(TempControl) Then
            AddHandler TempControl.CloseClicked, AddressOf DiscountClosedClickedHandler
            AddHandler TempControl.EnterKeyPressed, AddressOf DiscountItemEnterPressed
            AddHandler TempControl.EscapeKeyPressed, AddressOf DiscountItemEscapePressed
            AddHandler TempControl.ValuesModified, AddressOf DiscountValuesModified
        Else
            For Each TempDiscountControl As DiscountEditItemControl In flowDiscounts.Controls
                AddHandler TempDiscountControl.CloseClicked, AddressOf DiscountClosedClickedHandler
                AddHandler TempDiscountControl.EnterKeyPressed, AddressOf DiscountItemEnterPressed
                AddHandler TempDiscountControl.EscapeKeyPressed, AddressOf DiscountItemEscapePressed
                AddHandler TempDiscountControl.ValuesModified, AddressOf DiscountValuesModified
            Next
        End If
    End Sub
    ''' <summary>
    ''' Mirrors AddDiscountsHandlers. Removing a handler that was never attached has no effect, so
    ''' it can be called on the whole flow before any rebuild.
    ''' </summary>
    Private Sub RemoveDiscountHandlers(Optional ByRef TempControl As DiscountEditItemControl = Nothing)
        If Not IsNothing(TempControl) Then
            RemoveHandler TempControl.CloseClicked, AddressOf DiscountClosedClickedHandler
            RemoveHandler TempControl.EnterKeyPressed, AddressOf DiscountItemEnterPressed
            RemoveHandler TempControl.EscapeKeyPressed, AddressOf DiscountItemEscapePressed
            RemoveHandler TempControl.ValuesModified, AddressOf DiscountValuesModified
        Else
            For Each TempDiscountControl As DiscountEditItemControl In flowDiscounts.Controls
                RemoveHandler TempDiscountControl.CloseClicked, AddressOf DiscountClosedClickedHandler
                RemoveHandler TempDiscountControl.EnterKeyPressed, AddressOf DiscountItemEnterPressed
                RemoveHandler TempDiscountControl.EscapeKeyPressed, AddressOf DiscountItemEscapePressed
                RemoveHandler TempDiscountControl.ValuesModified, AddressOf DiscountValuesModified
            Next
        End If
    End Sub

    Private Sub ShowDiscounts()
        Dim TempDiscount As DBClasses.InvoiceDiscountClass
        Dim TempControl As DiscountEditItemControl
        Dim LastTempDiscountControl As DiscountEditItemControl = Nothing

        'TEMPORARILY disable handlers
        RemoveDiscountHandlers()

        ' Handlers are detached first so disposing the old controls raises nothing into this
        ' editor. The controls are copied to an array before Clear so they can still be disposed
        ' afterwards. With no controls the array has length zero and the loop does nothing.
        Dim OldControls(flowDiscounts.Controls.Count - 1) As Control
        flowDiscounts.Controls.CopyTo(OldControls, 0)
        flowDiscounts.Controls.Clear()
        For Each OldControl As Control In OldControls
            OldControl.Dispose()
        Next

        'Refreshing the complete list of items
        LastTempDiscountControl = Nothing
        For Each TempDiscount In Discounts
            TempControl = New DiscountEditItemControl(TempDiscount)
            LastTempDiscountControl = TempControl
            With TempControl
                .tDescription.Text = TempDiscount.Description
                .tAmount.Text = Format(TempDiscount.Amount, "0.00")
                .tReference.Text = TempDiscount.ReferenceNumber
            End With
            flowDiscounts.Controls.Add(TempControl)
        Next

        'Handle event when the list change: there must be a way to update the total when an item is removed
        AddDiscountsHandlers()

        'Fit the discount controls to the list width
        Call ResizeDiscountControls()

        ShowTotal()

        ' Focus goes to the last control built, so after AddDiscount the new entry's amount is
        ' selected for typing. With an empty list nothing is focused.
        SetDiscountFocus(LastTempDiscountControl)
    End Sub


    Private Sub SetDiscountFocus(ByRef TempDiscountControl As DiscountEditItemControl)
        If Not IsNothing(TempDiscountControl) Then
            Try
                TempDiscountControl.tAmount.SelectAll()
                TempDiscountControl.tAmount.Focus()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ShowTotal()


        ' For example, amounts 10 and 1234.5 give "1,244.50", with the separators following the
        ' current culture.
        lTotal.Text = Format(GetTotalAmount, "###,##0.00")
    End Sub

    Private Function GetTotalAmount() As Decimal
        Dim TempDiscountControl As DiscountEditItemControl
        Dim TempTotal, TempArticleValue As Decimal

        'Calculate the total amount in the cart
        TempTotal = 0
        For Each TempDiscountControl In flowDiscounts.Controls
            TempArticleValue = 0
            ' Val reads only the leading numeric part of the text, with a period as decimal mark.
            ' So "5.25" adds 5.25, and empty or non-numeric text adds 0.
            TempArticleValue = Val(TempDiscountControl.tAmount.Text)
            TempTotal += TempArticleValue
        Next

        Return TempTotal
    End Function

    ''' <summary>
    ''' Appends to the list and rebuilds the whole flow, which also refreshes the total and moves
    ''' focus onto the new entry.
    ''' </summary>
    Private Sub AddDiscount(ByVal TempDescription As String, ByVal TempAmount As Decimal)
        Dim TempDiscount As New DBClasses.InvoiceDiscountClass

        TempDiscount.Description = TempDescription
        TempDiscount.Amount = TempAmount.ToString
        Discounts.Add(TempDiscount)

        ShowDiscounts()
    End Sub

    Private Sub ResizeDiscountControls()
        Dim TempControl As DiscountEditItemControl

        For Each TempControl In flowDiscounts.Controls
            ' Leaves 35 pixels of the flow width unused, so a 400-wide flow gives 365-wide items.
            ' The height is kept.
            TempControl.Size = New Size(flowDiscounts.Width - 35, TempControl.Size.Height)
        Next
    End Sub

    Private Sub RemoveDiscount(ByVal TempWorkUID As Long)
        Dim TempControl As DiscountEditItemControl
        Dim TempTargetControl As DiscountEditItemControl

        ' Only positive WorkUIDs are searched. A value of zero or less is logged, and the control
        ' and the list stay as they were.
        If TempWorkUID > 0 Then
            TempTargetControl = Nothing
            'Look for the item in the flow items
            For Each TempControl In flowDiscounts.Controls
                ' There is no early exit, so if several controls share the WorkUID, the last one
                ' found is removed.
                If TempControl.Discount.WorkUID = TempWorkUID Then
                    TempTargetControl = TempControl
                End If
            Next

            'If we found the control
            If Not IsNothing(TempTargetControl) Then
                flowDiscounts.Controls.Remove(TempTargetControl)
                ' The control and its list entry are removed together, so the list handed back on
                ' OK matches what is shown.
                Discounts.Remove(TempTargetControl.Discount)
            Else
                Call Prg.ErrorManager.AddError("conPOSDiscounts->RemoveDiscount: Discount control not found: " + TempWorkUID.ToString)
            End If
        Else
            Call Prg.ErrorManager.AddError("conPOSDiscounts->RemoveDiscount: WorkUID not found: " + TempWorkUID.ToString)
        End If

    End Sub

    Private Sub DiscountClosedClickedHandler(ByRef TempControl As DiscountEditItemControl)
        'Temporarily disable Discount handler
        RemoveDiscountHandlers(TempControl)
        RemoveDiscount(TempControl.Discount.WorkUID)
        ShowTotal()
    End Sub

    Private Sub flowDiscounts_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flowDiscounts.SizeChanged
        Call ResizeDiscountControls()
    End Sub

    Private Sub DiscountItemEnterPressed(ByRef TempDiscountControl As DiscountEditItemControl)
        ' Enter and Escape inside an item act like the OK and Cancel buttons.
        bOK.PerformClick()
    End Sub

    Private Sub DiscountItemEscapePressed(ByRef TempDiscountControl As DiscountEditItemControl)
        bCancel.PerformClick()
    End Sub

    Private Sub DiscountValuesModified(ByRef TempDiscountControl As DiscountEditItemControl)
        'Refresh the total for modifications
        ShowTotal()
    End Sub

    Sub New(Optional ByRef TempItemToEdit As Object = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call Prg.SetCulture()

        Prg.Language.TranslateForm(Me)

        Dim TempDiscountToEdit As DBClasses.InvoiceDiscountClass
        Dim TempDiscount As DBClasses.InvoiceDiscountClass
        Dim TempDiscountString As String
        Dim TempDiscountControl As DiscountEditItemControl

        ItemToEdit = TempItemToEdit
        Discounts = New List(Of DBClasses.InvoiceDiscountClass)

        If Not IsNothing(ItemToEdit) Then
            ' Each discount under the "Discounts" key is round-tripped through SaveObjectToString
            ' and LoadObjectFromString. The loaded result, not the passed object, is what goes
            ' into Discounts.
            For Each TempDiscountToEdit In ItemToEdit("Discounts")
                TempDiscountString = ""
                TempDiscountString = General.SaveObjectToString(TempDiscountToEdit, CType(Nothing, List(Of String)), False)
                TempDiscount = New DBClasses.InvoiceDiscountClass
                TempDiscount = General.LoadObjectFromString(TempDiscountString)
                Discounts.Add(TempDiscount)
            Next
        End If

        ' An empty or missing list starts with one zero-amount "Coupon" entry. AddDiscount already
        ' builds the flow at this point.
        If Discounts.Count = 0 Then
            AddDiscount(Prg.Language.Translate("Coupon"), 0)
        End If

        'Set the focus to the first discount
        Try
            ' The flow has controls here only when the default coupon was added. Otherwise Item(0)
            ' throws, the Catch ignores it, and focus is set later by ShowDiscounts on Load.
            TempDiscountControl = Nothing
            TempDiscountControl = flowDiscounts.Controls.Item(0)
            TempDiscountControl.tAmount.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Builds the controls from Discounts. This runs even if the constructor already built
        ' them.
        Call ShowDiscounts()
    End Sub

    Private Sub bAddDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddDiscount.Click
        Call AddDiscount(Prg.Language.Translate("Coupon"), 0)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        RemoveDiscountHandlers()

        ' The Collection must already hold a "Discounts" key, since Collection.Remove raises an
        ' error when the key is absent. The edited list then takes its place.
        ItemToEdit.Remove("Discounts")
        ItemToEdit.Add(Discounts, "Discounts")

        ' EditOK reports WorkUID 0 together with the updated Collection.
        RaiseEvent EditOK(0, ItemToEdit)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RemoveDiscountHandlers()
        ' Handlers are detached first so no item event reaches the editor after it has been
        ' cancelled.
        RaiseEvent EditCanceled(ItemToEdit)
    End Sub
End Class
