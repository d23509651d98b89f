Imports DBClasses
''' <summary>
''' The page of one invoice in conInvoicesTabs: its values, and Print, which the tabs print with
''' their template and store.
''' </summary>
Public Class tabPageInvoice
    Inherits UserControl
    Public CurrentInvoice As InvoiceClass = Nothing
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private WithEvents bPrint As New Button With {.Dock = DockStyle.Top}
    Public Event PrintInvoice(ByRef TempInvoice As InvoiceClass)
    Public Event Closed(ByRef TempTabPage As tabPageInvoice)

    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByRef TempInvoice As InvoiceClass)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentInvoice = TempInvoice
        bPrint.Text = Prg.Language.Translate("Print")
        Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = TempInvoice, .ToolbarVisible = False, .Enabled = False})
        Controls.Add(bPrint)
    End Sub

    Private Sub bPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bPrint.Click
        RaiseEvent PrintInvoice(CurrentInvoice)
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        If TempTabTag = TabPageParent.Tag Then
            RaiseEvent Closed(Me)
            Me.Dispose()
        End If
    End Sub
End Class
