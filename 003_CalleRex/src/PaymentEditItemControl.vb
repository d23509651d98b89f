Imports DBClasses
''' <summary>
''' One payment line of conPOSPaymentsEditor (mode, amount, reference), as DiscountEditItemControl
''' is one discount line.
''' </summary>
Public Class PaymentEditItemControl
    Inherits UserControl
    ''' <summary>
    ''' Each event passes the line itself, so one handler in the editor can serve every line.
    ''' CloseClicked comes from the X button.
    ''' </summary>
    Public Event CloseClicked(ByRef TempControl As PaymentEditItemControl)
    Public Event EnterKeyPressed(ByRef TempControl As PaymentEditItemControl)
    Public Event EscapeKeyPressed(ByRef TempControl As PaymentEditItemControl)
    Public Event ValuesModified(ByRef TempControl As PaymentEditItemControl)
    ''' <summary>
    ''' Stays Nothing until the end of New. While it is Nothing, the TextChanged handlers change no
    ''' payment and raise nothing.
    ''' </summary>
    Public Payment As InvoicePaymentClass = Nothing
    Public WithEvents tDescription As New TextBox With {.Dock = DockStyle.Fill}
    Public WithEvents tAmount As New TextBox With {.Dock = DockStyle.Right, .Width = 80, .TextAlign = HorizontalAlignment.Right}
    Public WithEvents tReference As New TextBox With {.Dock = DockStyle.Right, .Width = 100}
    Private WithEvents bRemove As New Button With {.Dock = DockStyle.Right, .Width = 24, .Text = "X"}

    ''' <summary>
    ''' Docked controls are laid out from the last one added. bRemove takes the right edge, then
    ''' tAmount, then tReference, and tDescription fills the rest, one text box high.
    ''' </summary>
    Public Sub New(Optional ByRef TempPayment As InvoicePaymentClass = Nothing)
        Height = tDescription.Height
        Controls.Add(tDescription)
        Controls.Add(tReference)
        Controls.Add(tAmount)
        Controls.Add(bRemove)
        ' Set last, so the boxes filled by the editor change the payment, not the setup.
        Payment = TempPayment
    End Sub

    Private Sub bRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bRemove.Click
        RaiseEvent CloseClicked(Me)
    End Sub

    ''' <summary>
    ''' Enter and Escape are passed up with this line; other keys do nothing here.
    ''' </summary>
    Private Sub Text_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tDescription.KeyUp, tAmount.KeyUp, tReference.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                RaiseEvent EnterKeyPressed(Me)
            Case Keys.Escape
                RaiseEvent EscapeKeyPressed(Me)
        End Select
    End Sub

    Private Sub tDescription_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tDescription.TextChanged
        If Not IsNothing(Payment) Then Payment.PaymentMode = tDescription.Text
    End Sub

    ''' <summary>
    ''' Val reads the leading number and stops at the first character it cannot use, so "12.50 EUR"
    ''' gives 12.5, "1,5" gives 1 and "abc" gives 0. Description and reference changes raise no
    ''' event.
    ''' </summary>
    Private Sub tAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tAmount.TextChanged
        If Not IsNothing(Payment) Then
            Payment.Amount = Val(tAmount.Text)
            RaiseEvent ValuesModified(Me)
        End If
    End Sub

    Private Sub tReference_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tReference.TextChanged
        If Not IsNothing(Payment) Then Payment.Reference = tReference.Text
    End Sub
End Class
