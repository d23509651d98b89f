Option Explicit On

Imports System.Math

Imports DBClasses

Public Class conPOSPaymentsEditor

    'This user control can be used in several places (POS, Invoice Payments, Reception, Supplier Payments etc) so 
    'the generic way to use it should be listing the payment methods and put the remaining amount of the invoice in the text box.

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private ItemToEdit As Collection = Nothing
    Private CurrentStore As StoreClass = Nothing
    Private CurrentPerson As PersonClass = Nothing
    Private Payments As List(Of InvoicePaymentClass) = Nothing
    Private Amount As Decimal = Nothing

    Private Sub AddPaymentHandlers(Optional ByRef TempControl As PaymentEditItemControl = Nothing)
        'Add handlers
        If Not IsNothing(TempControl) Then
            AddHandler TempControl.CloseClicked, AddressOf PaymentClosedClickedHandler
            AddHandler TempControl.EnterKeyPressed, AddressOf PaymentItemEnterPressed
            AddHandler TempControl.EscapeKeyPressed, AddressOf PaymentItemEscapePressed
            AddHandler TempControl.ValuesModified, AddressOf PaymentValuesModified
        Else
            Dim tControl As PaymentEditItemControl
            For Each tControl In Me.flowPayments.Controls
                AddHandler tControl.CloseClicked, AddressOf PaymentClosedClickedHandler
                AddHandler tControl.EnterKeyPressed, AddressOf PaymentItemEnterPressed
                AddHandler tControl.EscapeKeyPressed, AddressOf PaymentItemEscapePressed
                AddHandler tControl.ValuesModified, AddressOf PaymentValuesModified
            Next
        End If
    End Sub

    Private Sub RemovePaymentHandlers(Optional ByRef TempControl As PaymentEditItemControl = Nothing)
        'Remove handlers
        If Not IsNothing(TempControl) Then
            RemoveHandler TempControl.CloseClicked, AddressOf PaymentClosedClickedHandler
            RemoveHandler TempControl.EnterKeyPressed, AddressOf PaymentItemEnterPressed
            RemoveHandler TempControl.EscapeKeyPressed, AddressOf PaymentItemEscapePressed
            RemoveHandler TempControl.ValuesModified, AddressOf PaymentValuesModified
        Else
            Dim tControl As PaymentEditItemControl
            For Each tControl In Me.flowPayments.Controls
                RemoveHandler tControl.CloseClicked, AddressOf PaymentClosedClickedHandler
                RemoveHandler tControl.EnterKeyPressed, AddressOf PaymentItemEnterPressed
                RemoveHandler tControl.EscapeKeyPressed, AddressOf PaymentItemEscapePressed
                RemoveHandler tControl.ValuesModified, AddressOf PaymentValuesModified
            Next
        End If
    End Sub

    Private Sub ShowPayments()
        'Show the payments in the local payments variable
        RemovePaymentHandlers()
        For iIndex As Integer = Me.flowPayments.Controls.Count - 1 To 0 Step -1
            Me.flowPayments.Controls(iIndex).Dispose()
        Next
        Me.flowPayments.Controls.Clear()
        Dim iPayment As InvoicePaymentClass
        Dim tControl As PaymentEditItemControl = Nothing
        For Each iPayment In Payments
            'Instantiate one item control per payment
            Dim tPayment As New PaymentEditItemControl(iPayment)
            tControl = tPayment
            With tPayment
                .tDescription.Text = iPayment.PaymentMode
                .tAmount.Text = Format(iPayment.Amount, "0.00")
                .tReference.Text = iPayment.Reference
            End With
            Me.flowPayments.Controls.Add(tPayment)
        Next
        AddPaymentHandlers()
        ResizePaymentControls()
        ShowRemaining()
        ' tControl ends up as the last payment, so focus goes to the newest line. With no payments
        ' nothing is focused.
        SetPaymentFocus(tControl)
    End Sub

    Private Sub SetPaymentFocus(ByRef TempPaymentControl As PaymentEditItemControl)
        'Selects the amount of the given payment control and gives it the focus
        If Not IsNothing(TempPaymentControl) Then
            Try
                TempPaymentControl.tAmount.SelectAll()
                TempPaymentControl.tAmount.Focus()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ShowRemaining()
        'Show remaining amount on panel lRemaining passign the amount to be payed
        Me.lRemaining.Text = Format(GetRemainingAmount(), "###,##0.00") & " (" & Format(Amount, "###,##0.00") & ")"
    End Sub

    Private Function GetRemainingAmount() As Decimal
        'Returns the remaining amount based on what is entered in controls
        Dim RemainingAmount As Decimal = Amount
        Dim tControl As PaymentEditItemControl
        For Each tControl In Me.flowPayments.Controls
            Dim PaymentValue As Decimal = Nothing
            ' Val stops at the first character it cannot read, so empty or non-numeric text counts
            ' as 0. With Amount 100 and items "60" and "abc", the remaining amount is 40.
            PaymentValue = Val(tControl.tAmount.Text)
            RemainingAmount = RemainingAmount - PaymentValue
        Next
        Return RemainingAmount
    End Function

    Private Sub AddPayment(ByVal TempPaymentMode As String, ByVal TempAmount As Decimal, Optional ByVal TempReference As String = "", Optional TempIsDeposit As Boolean = False)
        'Creates new payment and adds it to the local payments variable
        Dim tPayment As New InvoicePaymentClass
        tPayment.PaymentMode = TempPaymentMode
        tPayment.Amount = TempAmount.ToString
        tPayment.Reference = TempReference
        tPayment.IsDeposit = TempIsDeposit
        Payments.Add(tPayment)
        ShowPayments()
    End Sub

    Private Sub ResizePaymentControls()
        'This handles resizing of the current height in response to screen resizes
        Dim tPayment As PaymentEditItemControl
        For Each tPayment In Me.flowPayments.Controls
            tPayment.Size = New Size(flowPayments.Width - 35, tPayment.Size.Height)
        Next
    End Sub

    Private Sub RemovePayment(ByVal TempWorkUID As Long)
        'Removes the payment control and the payment with the given WorkUID
        If TempWorkUID > 0 Then
            Dim tTempControl As PaymentEditItemControl = Nothing
            Dim tControl As PaymentEditItemControl
            For Each tControl In Me.flowPayments.Controls
                If tControl.Payment.WorkUID = TempWorkUID Then
                    tTempControl = tControl
                End If
            Next
            If Not IsNothing(tTempControl) Then
                ' Control and payment are removed together so the panel and Payments stay in step.
                ' The remaining items are not rebuilt.
                Me.flowPayments.Controls.Remove(tTempControl)
                Payments.Remove(tTempControl.Payment)
                tTempControl.Dispose()
            Else
                Prg.ErrorManager.AddError("conPOSPayments->RemovePayment: Payment control not found: " & TempWorkUID.ToString)
            End If
        Else
            Prg.ErrorManager.AddError("conPOSPayments->RemovePayment: WorkUID not found: " & TempWorkUID.ToString)
        End If
    End Sub

#Region "Payment Handlers"
    Private Sub PaymentClosedClickedHandler(ByRef TempControl As PaymentEditItemControl)
        ' Detaches the handlers before the control leaves the panel, so it raises no more events
        ' here.
        RemovePaymentHandlers(TempControl)
        RemovePayment(TempControl.Payment.WorkUID)
        ShowRemaining()
    End Sub

    Private Sub flowPayments_SizeChanged(sender As Object, e As EventArgs) Handles flowPayments.SizeChanged
        ResizePaymentControls()
    End Sub

    Private Sub PaymentItemEnterPressed(ByRef TempPaymentControl As PaymentEditItemControl)
        ' PerformClick runs bOK_Click, so Enter in an item ends the edit exactly like the OK
        ' button.
        bOK.PerformClick()
    End Sub

    Private Sub PaymentItemEscapePressed(ByRef TempPaymentControl As PaymentEditItemControl)
        bCancel.PerformClick()
    End Sub

    Private Sub PaymentValuesModified(ByRef TempPaymentControl As PaymentEditItemControl)
        ShowRemaining()
    End Sub
#End Region

    Public Sub New(Optional ByRef TempItemToEdit As Object = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Set culture according to user selected in settings
        Prg.SetCulture()
        'Translates the form controls to the default language for all languages
        Prg.Language.TranslateForm(Me)

        Me.ItemToEdit = TempItemToEdit
        Payments = New List(Of InvoicePaymentClass)
        If Not IsNothing(Me.ItemToEdit) Then
            CurrentStore = ItemToEdit("CurrentStore")
            CurrentPerson = ItemToEdit("CurrentPerson")
            Amount = ItemToEdit("Amount")
            If Not IsNothing(CurrentPerson) Then
                ' The deposits grid is shown only when a customer is given, since it lists that
                ' person's unused deposits.
                Me.panelDeposits.Visible = True
                gridDeposits.SetObjectToMonitor(CurrentPerson.WorkUID, "UnusedDeposits")
            Else
                Me.panelDeposits.Visible = False
            End If
            For Each iPayment As InvoicePaymentClass In ItemToEdit("Payments")
                'Clone payments to avoid modifying the original values
                Dim tSerial As String = ""
                ' Clones each payment by serializing it and loading it back, so edits change only
                ' these copies. The caller's objects stay untouched until OK puts this list back.
                tSerial = General.SaveObjectToString(iPayment, CType(Nothing, List(Of String)), False)
                Dim tPayment As New InvoicePaymentClass
                tPayment = General.LoadObjectFromString(tSerial)
                Payments.Add(tPayment)
            Next
        End If
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not IsNothing(CurrentStore) Then
            listPaymentMethods.SetObjectToMonitor(CurrentStore.WorkUID, "PaymentMethods")
        End If

        ' Needs CurrentStore when there are no payments. No item controls exist yet, so the
        ' remaining amount is the full Amount, e.g. 250.00 for a 250 invoice.
        If Payments.Count = 0 Then
            'No payments added yet (the deposit is added automatically before the POS control loads)
            'Lets add a new payment with the default payment method and remaining to be paid amount, which is the full invoice amount
            AddPayment(CurrentStore.DefaultPaymentMethod, GetRemainingAmount, "", False)
        End If
        ' Also needed when the caller passed payments, because AddPayment above is the only other
        ' call that builds the item controls.
        ShowPayments()
    End Sub

    Private Sub listPaymentMethods_Click(sender As Object, e As EventArgs) Handles listPaymentMethods.Click
        If listPaymentMethods.SelectedIndex > -1 Then
            ' The new line is pre-filled with what is still due. With 100 due and 60 already
            ' entered it gets 40, and it gets a negative amount if the entries already exceed the
            ' total.
            AddPayment(listPaymentMethods.SelectedItem, GetRemainingAmount, "", False)
        End If
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        RemovePaymentHandlers()
        ' Collection keys must be unique, so the old "Payments" entry is removed before the edited
        ' list is added under the same key. The key must already exist in ItemToEdit.
        ItemToEdit.Remove("Payments")
        ItemToEdit.Add(Payments, "Payments")
        RaiseEvent EditOK(0, ItemToEdit)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        RemovePaymentHandlers()
        RaiseEvent EditCanceled(ItemToEdit)
    End Sub

#Region "Grid events"
    Private Sub GridDepositsButtonClicked(TempWorkUID As Long, TempColName As String) Handles gridDeposits.ButtonClicked
        Select Case TempColName
            Case "colShowInvoice"
                Dim tInvoiceNumberEmitted As String = ""
                ' Takes the invoice number from the column just right of the clicked button, so
                ' colInvoiceNumberEmitted must stay directly after the show-invoice column.
                tInvoiceNumberEmitted = gridDeposits.Item(gridDeposits.CurrentCell.ColumnIndex + 1, gridDeposits.CurrentCell.RowIndex).Value
                If tInvoiceNumberEmitted <> "" Then
                    Prg.UI.UIShowInvoice(tInvoiceNumberEmitted)
                End If
            Case "colAdd"
                'User clicked to add this invoice to the payments list
                Dim tAmount As Decimal = Nothing
                tAmount = gridDeposits.Item(gridDeposits.FindColumnByName("colAmount"), gridDeposits.CurrentCell.RowIndex).Value
                Dim tInvoiceNumberEmitted As String = ""
                tInvoiceNumberEmitted = gridDeposits.Item(gridDeposits.FindColumnByName("colInvoiceNumberEmitted"), gridDeposits.CurrentCell.RowIndex).Value
                ' A deposit is added with its full amount and its invoice number as the reference,
                ' and is flagged IsDeposit.
                AddPayment(Prg.Language.Translate("Deposit"), tAmount, tInvoiceNumberEmitted, True)
        End Select
    End Sub
#End Region

End Class
