' Lets the user edit one invoice discount by writing each text box straight into the
' InvoiceDiscountClass object it was built with, as the user types. Enter and Escape in any box,
' and the remove button, become events that pass the control itself, so a parent holding several
' of these rows can tell which one acted. Only amount edits raise ValuesModified. When no discount
' is given, typing changes no object. Discount is assigned after InitializeComponent and
' translation, so text changes raised during that setup are not written anywhere.
Imports DBClasses
Public Class DiscountEditItemControl
    Public Event CloseClicked(ByRef TempControl As DiscountEditItemControl)
    Public Event EnterKeyPressed(ByRef TempControl As DiscountEditItemControl)
    Public Event EscapeKeyPressed(ByRef TempControl As DiscountEditItemControl)
    Public Event ValuesModified(ByRef TempControl As DiscountEditItemControl)
    Public Discount As InvoiceDiscountClass = Nothing

    Public Sub New(Optional ByRef TempDiscount As InvoiceDiscountClass = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Prg.Language.TranslateForm(Me)
        Discount = TempDiscount

    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        RaiseEvent CloseClicked(Me)
    End Sub

    Private Sub tDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tDescription.KeyUp
        ' Reacts on key release, and only to Enter and Escape; every other key is ignored here.
        Select Case e.KeyValue
            Case Windows.Forms.Keys.Enter
                RaiseEvent EnterKeyPressed(Me)
            Case Windows.Forms.Keys.Escape
                RaiseEvent EscapeKeyPressed(Me)
        End Select
    End Sub
    Private Sub tAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tAmount.KeyUp
        Select Case e.KeyValue
            Case Windows.Forms.Keys.Enter
                RaiseEvent EnterKeyPressed(Me)
            Case Windows.Forms.Keys.Escape
                RaiseEvent EscapeKeyPressed(Me)
        End Select
    End Sub
    Private Sub tReference_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tReference.KeyUp
        Select Case e.KeyValue
            Case Windows.Forms.Keys.Enter
                RaiseEvent EnterKeyPressed(Me)
            Case Windows.Forms.Keys.Escape
                RaiseEvent EscapeKeyPressed(Me)
        End Select
    End Sub

    Private Sub tDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tDescription.TextChanged
        If Not IsNothing(Discount) Then
            Discount.Description = tDescription.Text
        End If
    End Sub

    Private Sub tAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tAmount.TextChanged
        If Not IsNothing(Discount) Then
            Dim TempDecimal As Decimal = 0
            ' Val reads only the leading numeric part with a period as decimal point, so "12.5abc"
            ' gives 12.5, and "abc" or an empty box gives 0.
            TempDecimal = Val(tAmount.Text)
            Discount.Amount = TempDecimal
            ' Raised from the amount box alone, so listeners hear about amount edits but not
            ' description or reference edits.
            RaiseEvent ValuesModified(Me)
        End If
    End Sub

    Private Sub tReference_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tReference.TextChanged
        If Not IsNothing(Discount) Then
            Discount.ReferenceNumber = tReference.Text
        End If
    End Sub
End Class
