''' <summary>
''' Collects a coupon's value, percentage flag, minimum order, expiry date and quantity, passes them
''' to Prg.DB.CreateCoupons on OK and then disposes itself; Cancel disposes without creating
''' anything.
''' </summary>
Public Class conManagementAddCoupons

    Private Sub conManagementAddCoupons_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Dim ParentControl As Control = Nothing

    Sub New(Optional ByRef TempParentControl As Control = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Dispose()
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        Dim tmpValue As Decimal = Nothing
        Dim tmpMinorder As Decimal = Nothing
        Dim tmpQuantity As Integer = Nothing
        ' Val reads only the leading number, so blank or non-numeric text becomes 0 and "12abc"
        ' becomes 12.
        tmpValue = Val(tValue.Text)
        tmpMinorder = Val(tMinOrder.Text)
        tmpQuantity = Val(tQuantity.Text)
        Prg.DB.CreateCoupons(tmpValue, chIsPercentage.Checked, tmpMinorder, datepickerExpirationDate.Value, tmpQuantity)
        Me.Dispose()
    End Sub
End Class
