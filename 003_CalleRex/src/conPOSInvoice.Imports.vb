Imports CalleRex.DBClass
Imports CalleRex.StyleClass
Imports StatementBuilderBP
Imports StatementBuilderBP.StatementBuilder
Imports CalleRex.PeltavoUIClass

Partial Public Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

End Class
