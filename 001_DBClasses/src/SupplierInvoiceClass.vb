''' <summary>
''' Has no members beyond an empty constructor, and no base class.
''' </summary>
Public Class SupplierInvoiceClass

    Public Sub New()

    End Sub
End Class
