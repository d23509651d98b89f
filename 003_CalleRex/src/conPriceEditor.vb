' A user control edits one PriceClass item's price, member price, weight pricing and discount.
' Load copies the item's values into the controls and snapshots its discount into OldDiscount. OK
' compares what was entered against the item and builds a flat list of alternating keys and new
' values, then raises EditOK with the item's WorkUID and that list. Unit attachment and adding or
' detaching a discount are written to Prg.DB directly during OK, outside the list. Cancel raises
' EditCanceled, and Copy and Paste move the price fields through Prg.MyClipboard under the key
' "conPriceEditor".
Imports DBClasses

Public Class conPriceEditor

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Dim ItemToEdit As PriceClass
    ''' <summary>
    ''' Holds a separate copy of the item's discount taken at load, so OK can tell whether discount
    ''' fields changed; it keeps default values when the item has no discount.
    ''' </summary>
    Dim OldDiscount As New DiscountClass
    ''' <summary>
    ''' A value of -1 means no unit was picked in this session; bSelectUnit sets it and OK attaches
    ''' a unit only when it is above -1.
    ''' </summary>
    Dim NewUnitWorkUID As Long = -1

    ''' <summary>
    ''' Load and every button handler read members of ItemToEdit, so the control is used with an
    ''' item passed in here.
    ''' </summary>
    Sub New(Optional ByRef TempItemToEdit As PriceClass = Nothing, Optional ByVal TempGroupType As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        Prg.SetCulture()

        ' Add any initialization after the InitializeComponent() call.

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        comboDiscountType.Items.Clear()
        ' Entry order matters: index 0 is Amount and index 1 is Percentage, matching DiscountTypes
        ' value minus 1 as used below and in OK.
        comboDiscountType.Items.Add(Prg.Language.Translate("Amount"))
        comboDiscountType.Items.Add(Prg.Language.Translate("Percentage"))


        tPrice.Text = Format(ItemToEdit.Price, "0.00")
        tMSRP.Text = Format(ItemToEdit.MSRP, "0.00")

        tMemberPrice.Text = Format(ItemToEdit.MemberPrice, "0.00")
        chMemberPriceActive.Checked = ItemToEdit.MemberPriceActive

        chUseWeightBasedPrice.Checked = ItemToEdit.UseWeightBasedPrice
        groupWeight.Enabled = chUseWeightBasedPrice.Checked
        tWeight.Text = ItemToEdit.Weight.ToString
        tPercentage.Text = ItemToEdit.WeightPercentageToAdd.ToString
        If IsNothing(ItemToEdit.WeightUnit) = False Then
            tUnitName.Text = ItemToEdit.WeightUnit.Name
        End If
        comboUnits.SetObjectToMonitor(Prg.DB.Business.WorkUID, "WeightPriceUnits", "Name")


        If IsNothing(ItemToEdit.Discount) = False Then
            'Get the original discount
            Dim StringListToSend As New List(Of String)
            ' Round-tripping through a string list gives OldDiscount its own values, so edits to
            ' the live discount do not change the snapshot.
            ItemToEdit.Discount.SaveToList(StringListToSend, True, Nothing, Nothing, False)
            OldDiscount.LoadFromList(StringListToSend, 0, Nothing, Nothing, False, False, True)

            tDiscountAmount.Text = ItemToEdit.Discount.Value.ToString
            chActivateDiscount.Checked = ItemToEdit.Discount.Active

            Select Case ItemToEdit.Discount.DiscountType
                Case DiscountTypes.AmountFromPrice
                    comboDiscountType.SelectedIndex = DiscountTypes.AmountFromPrice - 1
                ' A discount with nothing applied is shown as the Amount entry.
                Case DiscountTypes.NothingApplied
                    comboDiscountType.SelectedIndex = DiscountTypes.AmountFromPrice - 1
                Case DiscountTypes.Percent
                    comboDiscountType.SelectedIndex = DiscountTypes.Percent - 1
            End Select
        Else
            chActivateDiscount.Checked = False
            tDiscountAmount.Text = ""
            comboDiscountType.SelectedIndex = DiscountTypes.AmountFromPrice - 1
        End If


    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim StringListToSend As New List(Of String)
        Dim sItemsToAdd As Collection = Nothing
        Dim dNewPrice As Decimal
        Dim dNewMSRP As Decimal
        Dim dNewMemberPrice As Decimal
        Dim dNewWeight As Decimal
        Dim dNewWeightPercentage As Decimal
        Dim dNewDiscountAmount As Decimal

        ' Each changed field is sent as "=" plus its short key from this collection, followed by
        ' the new value; for example, a price changed from 10 to 12.5 adds the price key and then
        ' "12.5".
        sItemsToAdd = GetShortProperties(ItemToEdit)

        ' Val reads only the leading numeric text and returns 0 for empty or non-numeric input, so
        ' a blank box counts as a zero price.
        dNewPrice = CDec(Val(tPrice.Text))
        If ItemToEdit.Price <> dNewPrice Then
            StringListToSend.Add("=" & sItemsToAdd("Price").ToString)
            StringListToSend.Add(dNewPrice.ToString)
        End If

        dNewMSRP = CDec(Val(tMSRP.Text))
        If ItemToEdit.MSRP <> dNewMSRP Then
            StringListToSend.Add("=" & sItemsToAdd("MSRP").ToString)
            StringListToSend.Add(dNewMSRP.ToString)
        End If

        dNewMemberPrice = CDec(Val(tMemberPrice.Text))
        If ItemToEdit.MemberPrice <> dNewMemberPrice Then
            StringListToSend.Add("=" & sItemsToAdd("MemberPrice").ToString)
            StringListToSend.Add(dNewMemberPrice.ToString)
        End If


        ' Both flags are sent on every OK, whether or not they changed.
        If chMemberPriceActive.Checked = True Then
            StringListToSend.Add("=" & sItemsToAdd("MemberPriceActive").ToString)
            StringListToSend.Add("1")
        Else
            StringListToSend.Add("=" & sItemsToAdd("MemberPriceActive").ToString)
            StringListToSend.Add("0")
        End If

        If chUseWeightBasedPrice.Checked = True Then
            StringListToSend.Add("=" & sItemsToAdd("UseWeightBasedPrice").ToString)
            StringListToSend.Add("1")
        Else
            StringListToSend.Add("=" & sItemsToAdd("UseWeightBasedPrice").ToString)
            StringListToSend.Add("0")
        End If


        dNewWeight = CDec(Val(tWeight.Text))
        If ItemToEdit.Weight <> dNewWeight Then
            StringListToSend.Add("=" & sItemsToAdd("Weight").ToString)
            StringListToSend.Add(dNewWeight.ToString)
        End If

        dNewWeightPercentage = CDec(Val(tPercentage.Text))
        If ItemToEdit.WeightPercentageToAdd <> dNewWeightPercentage Then
            StringListToSend.Add("=" & sItemsToAdd("WeightPercentageToAdd").ToString)
            StringListToSend.Add(dNewWeightPercentage.ToString)
        End If


        ' The unit is attached in the database before EditOK is raised, so the change holds even
        ' if the listener drops the list.
        If NewUnitWorkUID > -1 Then
            Prg.DB.AttachSingleObject(NewUnitWorkUID, "WeightUnit", ItemToEdit.WorkUID)
        End If

        ' The amount decides whether a discount exists. Above zero with no discount, one is added;
        ' zero with an existing discount, it is detached. A negative amount does neither.
        dNewDiscountAmount = CDec(Val(tDiscountAmount.Text))
        If IsNothing(ItemToEdit.Discount) = True And dNewDiscountAmount > 0 Then
            Prg.DB.AddObject(ItemToEdit.WorkUID, "Discount", "Discount", CStr(0), 0)
        End If

        If IsNothing(ItemToEdit.Discount) = False And dNewDiscountAmount = 0 Then
            Prg.DB.DetachSingleObject(ItemToEdit.WorkUID, "Discount")
        End If

        If dNewDiscountAmount > 0 Then
            ' All three discount fields are sent together, under dotted names rather than short
            ' keys, when any one differs from the snapshot. Example: switching Amount to
            ' Percentage with the same value makes SelectedIndex 1, plus 1 gives 2, which differs
            ' from the old type, so Active, Value and DiscountType are all added.
            If OldDiscount.Active <> chActivateDiscount.Checked Or OldDiscount.Value <> dNewDiscountAmount Or OldDiscount.DiscountType <> comboDiscountType.SelectedIndex + 1 Then
                StringListToSend.Add("Discount.Active")
                If chActivateDiscount.Checked = True Then
                    StringListToSend.Add("1")
                Else
                    StringListToSend.Add("0")
                End If
                StringListToSend.Add("Discount.Value")
                StringListToSend.Add(dNewDiscountAmount.ToString)
                StringListToSend.Add("Discount.DiscountType")
                StringListToSend.Add((comboDiscountType.SelectedIndex + 1).ToString)
            End If
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, StringListToSend)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' Nothing is written on cancel; only the item's WorkUID is passed on.
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        ' Only the four price fields are copied; weight and discount settings stay out, and Paste
        ' reads the same four keys.
        Dim CopyData As New Collection

        'Put the data to be copied to the collection variable
        CopyData.Add(tPrice.Text, "Price")
        CopyData.Add(tMSRP.Text, "MSRP")
        CopyData.Add(tMemberPrice.Text, "MemberPrice")
        CopyData.Add(chMemberPriceActive.Checked, "MemberPriceActive")
        'Send to the clipboard
        Prg.MyClipboard.SetData(CopyData, "conPriceEditor")
    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim TempData As Collection = Nothing

        'Get the data from the clipboard
        TempData = Prg.MyClipboard.GetData("conPriceEditor")
        ' When nothing was copied under this key, the fields are left as they are.
        If IsNothing(TempData) = False Then
            tPrice.Text = TempData("Price")
            tMSRP.Text = TempData("MSRP")
            tMemberPrice.Text = TempData("MemberPrice")
            chMemberPriceActive.Checked = TempData("MemberPriceActive")
        End If
    End Sub

    Private Sub chUseWeightBasedPrice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chUseWeightBasedPrice.CheckedChanged
        ' Fields in the disabled weight group are still read and sent by OK.
        groupWeight.Enabled = chUseWeightBasedPrice.Checked
    End Sub

    Private Sub bSelectUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectUnit.Click
        ' This only records the choice and shows its name; the database attach happens on OK.
        NewUnitWorkUID = comboUnits.SelectedItemWorkUID
        tUnitName.Text = CType(comboUnits.SelectedItem, String)
    End Sub

End Class
