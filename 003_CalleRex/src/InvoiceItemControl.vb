' A WinForms user control that shows one invoice line (name, price, quantity, bundle, notes,
' picture and per-tax checkboxes) and keeps its bound InvoiceProductItemClass in step with what
' the user types. The constructor stores the item, product and shipping location and calls
' FillData, which fills the fields and then ShowTaxes, which builds one checkbox per tax of the
' location. Totals, discounts and the applicable-tax string are read back from the text boxes and
' checkboxes, not from the item, so the on-screen values are the source of truth. The control
' talks to its owner through events for removal, moves, Enter presses and tax toggles, and it
' reorders itself inside a parent FlowLayoutPanel.
Option Explicit On

Imports DBClasses

Public Class InvoiceItemControl

    ' ------ EVENTS ------
    Event SetCodeFocus()
    ''' <summary>
    ''' Raised from the OK callback of the removal confirmation box, passing this control so the
    ''' owner can take it out of the list.
    ''' </summary>
    Event RemoveInvoiceItem(ByRef TempControl As InvoiceItemControl)
    Event EnterKeyPressed()
    ''' <summary>
    ''' Raised by TaxEnableModified each time any tax checkbox is checked or unchecked.
    ''' </summary>
    Event ApplicableTaxesModified()
    Event ItemMoved()

    ' ----- VARIABLES ------
    Public ItemType As Integer = InvoiceItemControl.eItemType.Product 'Indicates the type of thing this control represents (product, shipping, coupon, rebate)
    Public CurrentItem As InvoiceProductItemClass = Nothing
    Public CurrentProduct As ProductClass = Nothing
    ''' <summary>
    ''' Source of the taxes shown in flowTaxes; when Nothing, ShowTaxes leaves the tax panel empty.
    ''' </summary>
    Private CurrentLocation As ShippingLocationClass = Nothing

    Private UseMemberPrice As Boolean = False
    ''' <summary>
    ''' Changed only through Interlocked calls, because each flash runs on its own thread.
    ''' </summary>
    Private FlashThreadsCount As Integer = 0 'Number of currently active threads flashing this object.
    ''' <summary>
    ''' Captured by the field initializer before the constructor body runs, and restored by the last
    ''' flash thread to finish.
    ''' </summary>
    Private MyOldBackColor As Color = Me.BackColor
    ''' <summary>
    ''' Set by SetDiscount and subtracted from the subtotal in GetTaxableTotal.
    ''' </summary>
    Public DiscountAmount As Decimal = 0
    ''' <summary>
    ''' Description the item had at construction, restored into tProductName when Escape is pressed.
    ''' </summary>
    Private OriginalName As String = ""

    'Thread-Safe Delegates
    Delegate Sub Delegate_SetBackgroundColorDelegate(ByVal TempColor As System.Drawing.Color)
    ''' <summary>
    ''' Kept as a field so FlashMeThread can marshal background-colour changes onto the UI thread
    ''' through Me.Invoke.
    ''' </summary>
    Private ObjDelegate_SetBackgroundColorDelegate As New Delegate_SetBackgroundColorDelegate(AddressOf SetBackgroundColorDelegate)

    Delegate Sub Delegate_MsgBoxOKDelegate(TempMsgboxEvent As Object)
    ''' <summary>
    ''' Passed to the message box in bRemoveItem_Click and run when the user confirms the removal.
    ''' </summary>
    Dim ObjDelegate_MsgBoxOKDelegate As New Delegate_MsgBoxOKDelegate(AddressOf MsgBoxOKDelegate)

    Delegate Sub Delegate_MsgBoxCancelDelegate(TempMsgboxEvent As Object)
    ''' <summary>
    ''' Passed to the message box in bRemoveItem_Click and run when the user cancels, returning
    ''' focus to the code entry.
    ''' </summary>
    Dim ObjDelegate_MsgBoxCancelDelegate As New Delegate_MsgBoxCancelDelegate(AddressOf MsgboxCancelDelegate)

    ' ----- ENUMERATIONS -----
    Public Enum eItemType
        [Product] = 0
        [Shipping] = 1
        [Coupon] = 2
        [Rebate] = 3
    End Enum

    ' ----- PROPERTIES AND FUNCTIONS ------
    Public ReadOnly Property ItemPrice() As Decimal
        Get
            Dim TempReturn As Decimal = Nothing

            ' Val reads the leading number of the text, so "12.5x" gives 12.5 and text with no
            ' leading number gives 0.
            TempReturn = Val(tPrice.Text)

            Return TempReturn
        End Get
    End Property

    Public ReadOnly Property ItemQuantity() As Integer
        Get
            Dim TempReturn As Integer = 0

            ' Val returns a Double that is converted to Integer here, so a fractional quantity is
            ' rounded rather than rejected.
            TempReturn = Val(tQuantity.Text)

            Return TempReturn
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh item from what is on screen: description, notes, price and quantity come from
    ''' the text boxes, bundle data from CurrentItem and the tax letters from GetApplicableTaxes.
    ''' Needs CurrentItem and CurrentProduct to be set.
    ''' </summary>
    Public Function GetInvoiceItem(ByVal TempLanguage As Integer) As InvoiceProductItemClass
        Dim TempReturn As New InvoiceProductItemClass

        TempReturn.ApplicableTaxes = GetApplicableTaxes()
        TempReturn.BundleName = CurrentItem.BundleName
        TempReturn.BundleQty = CurrentItem.BundleQty
        ' DateCreated is stamped with the current time, and Profit and RegularPrice are written as
        ' zero instead of being copied from CurrentItem.
        TempReturn.DateCreated = Now
        TempReturn.Description = tProductName.Text
        TempReturn.InvoiceNotes = tInvoiceNotes.Text
        TempReturn.Notes = tPrivateNotes.Text
        TempReturn.Price = ItemPrice
        TempReturn.ProductID = CurrentProduct.ID
        TempReturn.Profit = 0
        TempReturn.Quantity = ItemQuantity
        TempReturn.RegularPrice = 0

        Return TempReturn
    End Function

    'Sets the discount for this item. If the discount was larger than the item subtotal, it returns the remainder.
    Public Function SetDiscount(ByVal TempDiscountAmount As Decimal) As Decimal
        Dim TempReturn As Decimal = 0

        ' Capped at the subtotal; for example, a discount of 50 on a line of 3 × 10.00 sets
        ' DiscountAmount to 30 and hands 20 back to the caller to apply elsewhere.
        If TempDiscountAmount > 0 Then
            'It is a positive number, but negative amount.

            Dim MaxDiscount As Decimal = 0

            MaxDiscount = GetItemTotalBeforeTaxes()

            If TempDiscountAmount <= MaxDiscount Then
                'Discount is lower than item total.
                DiscountAmount = TempDiscountAmount
                'Return zero to caller.
            Else
                'Discount is higher than item total.
                DiscountAmount = MaxDiscount
                'Return remainder to caller.
                TempReturn = TempDiscountAmount - MaxDiscount
            End If
        Else
            If TempDiscountAmount < 0 Then
                'It is a negative number, but a positive amount.
                Dim MaxDiscount As Decimal = 0

                MaxDiscount = GetItemTotalBeforeTaxes()

                ' With a subtotal of 20, -30 meets this test, so DiscountAmount becomes 20 and -10
                ' is returned; -10 does not, so DiscountAmount becomes -10 and 0 is returned.
                If TempDiscountAmount <= -Math.Abs(MaxDiscount) Then
                    'Discount is lower than item total.
                    DiscountAmount = MaxDiscount
                    'Return remainder to caller which will collapse into being zero since it will be the negative of the difference.

                    TempReturn = TempDiscountAmount + MaxDiscount
                Else
                    'Discount is higher than item total.
                    DiscountAmount = TempDiscountAmount
                    'Return zero to caller.
                End If
            Else
                'The amount is zero.
                DiscountAmount = 0
            End If
        End If

        Return TempReturn
    End Function

    Public Sub SetMoveButtons()
        ' The control must sit directly in a FlowLayoutPanel; the cast fails for any other parent.
        Dim TempParent As FlowLayoutPanel = Me.Parent

        ' The first control in the panel hides its up button and the last hides its down button,
        ' so a single item shows neither.
        bMoveUp.Visible = Not General.IsFirstControl(TempParent.Controls, Me)
        bMoveDown.Visible = Not General.IsLastControl(TempParent.Controls, Me)
    End Sub

    Public Sub SetShippingLocation(ByRef TempShippingLocation As ShippingLocationClass)
        CurrentLocation = TempShippingLocation

        ' Rebuilds the tax checkboxes for the new location, which discards any manual tax choices
        ' made on this line.
        ShowTaxes()
    End Sub

    ' ****************************************************************************
    ' This returns true if the control currently represents this item.
    ' Performs less work than AddItem because it is only checking.
    ' ****************************************************************************
    Public Function IsItem(ByVal TempProductID As String, ByVal TempBundleQty As Integer) As Boolean
        Dim TempReturn As Boolean = False

        ' A line matches only when both the product ID and bundle size agree, so the same product
        ' sold singly and in a 12-pack counts as two separate lines. And evaluates both sides, so
        ' CurrentProduct and CurrentItem must both be set.
        If CurrentProduct.ID = TempProductID And CurrentItem.BundleQty = TempBundleQty Then
            TempReturn = True
        End If

        Return TempReturn
    End Function

    ' *************************************************************************************************
    ' This adds quantity to this item.
    ' If the item is a subtotal or has a smaller bundle than the product, it will add the quantity
    ' accordingly added amounts.
    ' **************************************************************************************************
    Public Sub AddItemQuantity(ByVal TempQuantityToAdd As Integer)
        CurrentItem.Quantity = CurrentItem.Quantity + TempQuantityToAdd
        ' FillData rewrites every field from CurrentItem, including price, description and tax
        ' checkboxes, so edits not yet written back into CurrentItem are overwritten.
        FillData()
    End Sub

    ' ****************************************************************************
    ' This function retrieves the subtotal for this control, before taxes.
    ' ****************************************************************************
    Public Function GetItemTotalBeforeTaxes() As Decimal
        Dim TempReturn As Decimal = Nothing
        Dim TempQuantity As Decimal = Nothing
        Dim TempPrice As Decimal = Nothing

        TempQuantity = Val(tQuantity.Text)
        TempPrice = Val(tPrice.Text)

        ' Works from the text boxes, so it follows unsaved edits; for example, "3" and "9.99" give
        ' 29.97.
        TempReturn = TempQuantity * TempPrice

        Return TempReturn
    End Function

    ' ****************************************************************************
    ' This function retrieves the subtotal for this control if the item is taxable.
    ' If is not, it returns zero.
    ' ****************************************************************************
    Public Function GetTaxableTotal(ByRef TempTax As TaxClass) As Decimal
        Dim TempReturn As Decimal = Nothing
        Dim TempTaxCheck As CheckBox = Nothing

        ' Matches the checkbox by its caption, which ShowTaxes sets to the tax's Name(0), so two
        ' taxes sharing a name would resolve to the same checkbox.
        TempTaxCheck = General.FindObjectInCollection(flowTaxes.Controls, "Text", TempTax.Name(0))
        If Not IsNothing(TempTaxCheck) Then
            If TempTaxCheck.Checked Then
                ' Only a checked tax gets a value; for example, 2 × 10.00 with a discount of 5
                ' gives 15, while an unchecked tax leaves the result at 0.
                TempReturn = GetItemTotalBeforeTaxes() - DiscountAmount
            End If
        Else
            ' A missing checkbox is logged and counted as untaxed, returning 0.
            Prg.ErrorManager.AddError("InvoiceItemControl->GetTaxableTotal: TempTaxCheck is nothing." & vbNewLine & "ID: " & CurrentProduct.ID)
        End If

        Return TempReturn
    End Function

    ' ****************************************************************************
    ' This function returns the list of applicable taxes for this item.
    ' ****************************************************************************
    Private Function GetApplicableTaxes() As String
        Dim CurrentItem As CheckBox = Nothing
        Dim TempReturn As String = ""
        ' Letters go by checkbox position: the first checkbox is A, the second B, and so on, so
        ' checking the first and third gives "AC". This depends on ShowTaxes adding checkboxes in
        ' the same order as CurrentLocation.Taxes.
        Dim CurrentAlpha As Integer = Asc("A")

        ' The local CurrentItem hides the field of the same name within this function.
        For Each CurrentItem In flowTaxes.Controls
            If CurrentItem.Checked = True Then
                TempReturn = TempReturn & Chr(CurrentAlpha)
            End If

            CurrentAlpha = CurrentAlpha + 1
        Next

        Return TempReturn
    End Function

    ' ****************************************************************************
    ' This function shows the information for the given item.
    ' ****************************************************************************
    Private Sub FillData()
        Dim TempPicturesCollection As Collection
        Dim TempImage As Image = Nothing

        'Clear to start.
        lItemTotal.Text = ""
        tPrivateNotes.Text = ""
        tInvoiceNotes.Text = ""

        ' When CurrentItem is set, CurrentProduct must also be set, since its ID, notes and
        ' pictures are read without a check.
        If Not IsNothing(CurrentItem) Then

            CurrentItem.ProductID = CurrentProduct.ID

            'Private notes.
            tPrivateNotes.Text = CurrentProduct.Notes
            tInvoiceNotes.Text = CurrentProduct.InvoiceNotes

            ' The private notes label and box are shown only when the product has notes.
            If tPrivateNotes.Text <> "" Then
                lPrivateNotes.Visible = True
                tPrivateNotes.Visible = True
            Else
                lPrivateNotes.Visible = False
                tPrivateNotes.Visible = False
            End If

            tProductName.Text = CurrentItem.Description
            tPrice.Text = Format(CurrentItem.Price, "#0.00")
            ' The regular price is shown beside the price only when the two differ, which marks a
            ' changed price.
            If CurrentItem.RegularPrice <> CurrentItem.Price Then
                lOriginalPrice.Text = Format(CurrentItem.RegularPrice, "###,##0.00")
            Else
                lOriginalPrice.Text = ""
            End If

            If CurrentItem.BundleName <> "" Then
                ' For example, a bundle named "Box" of 12 shows "Box (12)", and an unnamed one
                ' shows "(12)".
                lBundleDescription.Text = CurrentItem.BundleName & " (" & CurrentItem.BundleQty.ToString & ")"
            Else
                lBundleDescription.Text = "(" & CurrentItem.BundleQty.ToString & ")"
            End If

            ' Setting the text fires tQuantity_TextChanged, which writes the quantity back and
            ' recolours the box for stock.
            tQuantity.Text = CurrentItem.Quantity.ToString

            ShowItemTotal()

            'Picture
            If CurrentProduct.Pictures.Count > 0 Then
                TempPicturesCollection = New Collection
                ' The thumbnail collection is keyed by the first picture's WorkUID as a string, so
                ' the same key is used to pull the image out.
                TempPicturesCollection = Prg.DB.GetThumbnail(CurrentProduct.Pictures(0).WorkUID)
                TempImage = Nothing
                TempImage = TempPicturesCollection.Item(CurrentProduct.Pictures(0).WorkUID.ToString)
                picProduct.Image = General.GetThumbnail(TempImage, picProduct.Width, picProduct.Height)
            Else
                picProduct.Image = General.GetThumbnail(picNoImage.Image, picProduct.Width, picProduct.Height)
            End If

        End If

        ' Runs even when CurrentItem is Nothing, so the tax panel always reflects CurrentLocation.
        ShowTaxes()
    End Sub

    Private Sub RemoveModifiedTaxEnabledHandlers()
        Dim CurrentCheck As CheckBox = Nothing

        For Each CurrentCheck In flowTaxes.Controls
            RemoveHandler CurrentCheck.CheckedChanged, AddressOf TaxEnableModified
        Next
    End Sub

    Private Sub ShowTaxes()
        Dim CurrentTax As TaxClass = Nothing
        Dim NewCheck As CheckBox = Nothing

        ' Handlers are detached before the old checkboxes are cleared so they stop raising
        ' ApplicableTaxesModified.
        RemoveModifiedTaxEnabledHandlers()
        flowTaxes.Controls.Clear()

        If Not IsNothing(CurrentLocation) Then

            For Each CurrentTax In CurrentLocation.Taxes
                Dim TempObject As New CheckBox

                TempObject.Text = CurrentTax.Name(0)
                TempObject.Margin = New Padding(0)
                TempObject.AutoSize = True
                NewCheck = TempObject

                ' The default check state is set before the handler is attached, so building the
                ' panel raises no ApplicableTaxesModified events.
                NewCheck.Checked = CurrentTax.IsItemTaxable(CurrentProduct)

                flowTaxes.Controls.Add(NewCheck)
                AddHandler NewCheck.CheckedChanged, AddressOf TaxEnableModified
            Next CurrentTax
        End If
    End Sub

    Private Sub ShowItemTotal()
        ' For example, a subtotal of 1234.5 shows as "$ 1,234.50".
        lItemTotal.Text = Format(GetItemTotalBeforeTaxes, "$ ###,##0.00")
    End Sub

    ' ****************************************************************************
    ' This sub flashes the object momentarily to bring attention to it.
    ' It spawns a thread to do the flash.
    ' ****************************************************************************
    Public Sub FlashMe()
        ' The counter is raised before the thread starts, so overlapping flashes keep the
        ' highlight until the last one ends.
        System.Threading.Interlocked.Increment(FlashThreadsCount)
        Dim TempThread As New System.Threading.Thread(AddressOf FlashMeThread)
        TempThread.Start()
    End Sub

    ' ****************************************************************************
    ' This sub is the thread that performs the form flash.
    ' The Application.DoEvents call instead of Sleep allows other threads to run
    ' because Sleep causes a disrespectful halt in any thread that is not it's own.
    ' ****************************************************************************
    Private Sub FlashMeThread()
        Dim MyStopWatch As New Stopwatch

        ' The colour change is marshalled to the UI thread because this runs on a worker thread.
        Me.Invoke(ObjDelegate_SetBackgroundColorDelegate, Color.LightGreen)

        MyStopWatch.Start()
        ' Waits about one second by looping on the stopwatch.
        Do
            Application.DoEvents()
        Loop Until MyStopWatch.ElapsedMilliseconds >= 1000
        MyStopWatch.Stop()

        ' Only the thread that brings the counter to zero or below restores the colour. The
        ' CompareExchange turns a count of -1 back into 0, so the next flash starts from zero.
        If System.Threading.Interlocked.Decrement(FlashThreadsCount) <= 0 Then
            System.Threading.Interlocked.CompareExchange(FlashThreadsCount, 0, -1)
            Me.Invoke(ObjDelegate_SetBackgroundColorDelegate, MyOldBackColor)
        End If
    End Sub

    Private Sub SetBackgroundColorDelegate(ByVal TempColor As System.Drawing.Color)
        Me.BackColor = TempColor
    End Sub

    Private Sub TaxEnableModified(sender As Object, e As EventArgs)
        RaiseEvent ApplicableTaxesModified()
    End Sub

    Private Sub MsgBoxOKDelegate(ByVal TempMsgboxEvent As Object)
        ' The owner is expected to do the actual removal when it handles this event.
        RaiseEvent RemoveInvoiceItem(Me)
    End Sub

    Private Sub MsgboxCancelDelegate(ByVal TempMsgboxEvent As Object)
        RaiseEvent SetCodeFocus()
    End Sub

    Public Sub New(Optional ByRef TempItem As InvoiceProductItemClass = Nothing, _
                   Optional ByRef TempProduct As ProductClass = Nothing, _
                   Optional ByRef TempLocation As ShippingLocationClass = Nothing, _
                   Optional ByVal TempUseMemberPrice As Boolean = False)

        InitializeComponent()
        ' Translation runs right after InitializeComponent, before any data is filled in.
        Prg.Language.TranslateForm(Me)

        CurrentItem = TempItem
        CurrentProduct = TempProduct
        CurrentLocation = TempLocation
        UseMemberPrice = TempUseMemberPrice
        ' OriginalName stays empty when no item is given, so Escape would then clear the name.
        If Not IsNothing(CurrentItem) Then
            OriginalName = CurrentItem.Description
        End If

        'Set form data.
        FillData()
    End Sub

    Private Sub tQuantity_KeyUp(sender As Object, e As KeyEventArgs) Handles tQuantity.KeyUp
        ' Enter refreshes the line total, which is otherwise not updated while typing, and lets
        ' the owner react, for example by moving focus.
        If e.KeyData = Keys.Enter Then
            ShowItemTotal()
            RaiseEvent EnterKeyPressed()
        End If
    End Sub

    Private Sub tQuantity_TextChanged(sender As Object, e As EventArgs) Handles tQuantity.TextChanged
        Dim TempBundle As BundleClass = Nothing

        ' Each keystroke writes the parsed quantity back into CurrentItem, so it is live even
        ' before Enter is pressed.
        If Not IsNothing(CurrentItem) And Not IsNothing(CurrentProduct) Then
            CurrentItem.Quantity = Val(tQuantity.Text)
            ' Single units are checked against the product's stock, and bundles against the
            ' matching bundle's stock. The box turns yellow when the quantity exceeds what is
            ' available.
            If CurrentItem.BundleQty = 1 Then
                If CurrentItem.Quantity > CurrentProduct.InStock Then
                    tQuantity.BackColor = Color.Yellow
                Else
                    tQuantity.BackColor = SystemColors.Window
                End If
            Else
                TempBundle = CurrentProduct.GetBundleFromQuantity(CurrentItem.BundleQty)
                If Not IsNothing(TempBundle) Then
                    If CurrentItem.Quantity > TempBundle.InStock Then
                        tQuantity.BackColor = Color.Yellow
                    Else
                        tQuantity.BackColor = SystemColors.Window
                    End If
                Else
                    ' If the bundle size matches none of the product's bundles, the error is
                    ' logged and the colour is left as it was.
                    Prg.ErrorManager.AddError("InvoiceItemControl->FillData: Bundle quantity not found (" & CurrentItem.BundleQty.ToString & ") in product " & CurrentProduct.ID)
                End If
            End If
        End If
    End Sub

    Private Sub tPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles tPrice.KeyUp
        If e.KeyData = Keys.Enter Then
            ShowItemTotal()
            RaiseEvent EnterKeyPressed()
        End If
    End Sub

    Private Sub bShowProduct_Click(sender As System.Object, e As System.EventArgs) Handles bShowProduct.Click
        If Not IsNothing(CurrentItem) Then
            ' Does nothing for lines without a product ID.
            If CurrentItem.ProductID <> "" Then
                Prg.UI.UIShowProduct(CurrentItem.ProductID, True)
            End If
        End If
    End Sub

    Private Sub bRemoveItem_Click(sender As System.Object, e As System.EventArgs) Handles bRemoveItem.Click
        Dim TempMsg As String = ""

        ' The prompt repeats the name, quantity, price and bundle so the user can tell which line
        ' is being removed. Trim removes surrounding blank lines, for example when the name is
        ' empty.
        TempMsg = Prg.Language.Translate("Remove this item?") & vbCrLf & vbCrLf & tProductName.Text & vbCrLf & vbCrLf & _
            tQuantity.Text & " x $ " & tPrice.Text & " " & lBundleDescription.Text

        TempMsg = TempMsg.Trim
        Prg.UI.UIShowMsgBox(TempMsg, Nothing, Me, ObjDelegate_MsgBoxOKDelegate, ObjDelegate_MsgBoxCancelDelegate)
    End Sub

    Private Sub lBundleDescription_TextChanged(sender As System.Object, e As System.EventArgs) Handles lBundleDescription.TextChanged
        ' Keeps the original-price label 5 pixels to the right of the bundle text whenever that
        ' text changes width.
        lOriginalPrice.Left = lBundleDescription.Left + lBundleDescription.Width + 5
    End Sub

    Private Sub bMoveUp_Click(sender As Object, e As EventArgs) Handles bMoveUp.Click
        Dim TempParent As FlowLayoutPanel = Me.Parent

        ' The panel is hidden while the control is moved and is shown again only after scrolling
        ' to the control's new position.
        TempParent.Visible = False
        General.MoveControlBefore(TempParent.Controls, Me)
        ' Raised after the reorder, so handlers see the new order, for example to refresh each
        ' control's move buttons.
        RaiseEvent ItemMoved()
        TempParent.ScrollControlIntoView(Me)
        TempParent.Visible = True

        FlashMe()
    End Sub

    Private Sub bMoveDown_Click(sender As Object, e As EventArgs) Handles bMoveDown.Click
        Dim TempParent As FlowLayoutPanel = Me.Parent

        TempParent.Visible = False
        ' Mirrors bMoveUp_Click, moving the control one place later in the panel.
        General.MoveControlAfter(TempParent.Controls, Me)
        RaiseEvent ItemMoved()
        TempParent.ScrollControlIntoView(Me)
        TempParent.Visible = True

        FlashMe()
    End Sub

    'Disable line breaks on this control.
    Private Sub tInvoiceNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles tInvoiceNotes.KeyDown
        ' Enter is swallowed so the invoice notes stay on one line.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            e.Handled = True
        End If
    End Sub

    Private Sub tProductName_KeyUp(sender As Object, e As KeyEventArgs) Handles tProductName.KeyUp
        Select Case e.KeyValue
            Case Keys.Escape
                ' Escape restores the description captured at construction and moves the caret to
                ' the end.
                tProductName.Text = OriginalName
                tProductName.SelectionStart = tProductName.Text.Length
        End Select
    End Sub

    Private Sub tProductName_TextChanged(sender As Object, e As EventArgs) Handles tProductName.TextChanged
        If Not IsNothing(CurrentItem) Then
            ' Each edit to the name goes straight into CurrentItem.Description, the same path used
            ' when Escape restores OriginalName.
            CurrentItem.Description = tProductName.Text
        End If
    End Sub

End Class
