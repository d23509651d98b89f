Imports DBClasses
''' <summary>
''' The page of one invoice in conInvoicesTabs, laid out as tabPagePurchase: the invoice's values in
''' read-only boxes whose Tag names the property, its items, taxes, discounts and payments in grids,
''' and Print, which the tabs print with their template and store.
''' </summary>
Public Class tabPageInvoice
    Inherits UserControl
    Public CurrentInvoice As InvoiceClass = Nothing
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private panelValues As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
    Private panelGrids As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 140}
    Friend gridItems As DBGrid = NewGrid("ProductID", "Description", "Quantity", "Price", "Total")
    Private gridTaxes As DBGrid = NewGrid("Description", "Percentage", "Amount")
    Private gridDiscounts As DBGrid = NewGrid("Description", "ReferenceNumber", "Amount")
    Private gridPayments As DBGrid = NewGrid("PaymentMode", "Reference", "Amount")
    Friend WithEvents bPrint As New Button With {.Dock = DockStyle.Top}
    Public Event PrintInvoice(ByRef TempInvoice As InvoiceClass)
    Public Event Closed(ByRef TempTabPage As tabPageInvoice)

    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByRef TempInvoice As InvoiceClass)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentInvoice = TempInvoice
        bPrint.Text = Prg.Language.Translate("Print")

        For Each TempProperty As String In {"InvoiceNumber", "InvoiceDateYMD", "InvoiceDateHMS", "CustomerName", "SellerName", "TaxRegion", "DiscountsTotal", "TotalBeforeTaxes", "Total", "PaidAmount", "Change"}
            AddValueBox(panelValues, TempProperty)
        Next
        For Each TempGrid As DBGrid In {gridTaxes, gridDiscounts, gridPayments}
            TempGrid.Dock = DockStyle.None
            TempGrid.Size = New Size(300, 130)
            panelGrids.Controls.Add(TempGrid)
        Next
        ' The controls docked first are added last: the Print button on top, then the values, the
        ' small grids at the bottom and the items in the rest.
        Controls.AddRange(New Control() {gridItems, panelGrids, panelValues, bPrint})

        General.FillTextControlsWithDataByTag(panelValues, CurrentInvoice)
        gridItems.FillGrid(CurrentInvoice.InvoiceItems, "", True)
        gridTaxes.FillGrid(CurrentInvoice.Taxes, "", True)
        gridDiscounts.FillGrid(CurrentInvoice.Discounts, "", True)
        gridPayments.FillGrid(CurrentInvoice.Payments, "", True)
    End Sub

    ''' <summary>
    ''' A read-only grid whose columns show the properties named, as the designer grids'
    ''' ColDataProperty does.
    ''' </summary>
    Friend Shared Function NewGrid(ByVal ParamArray TempProperties() As String) As DBGrid
        Dim TempGrid As New DBGrid With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .ReadOnly = True}
        For Each TempProperty As String In TempProperties
            TempGrid.InsertTextColumn(TempGrid.ColumnCount, Prg.Language.Translate(TempProperty), TempProperty, "-", , TempProperty)
        Next
        Return TempGrid
    End Function

    ''' <summary>
    ''' A label and a read-only box whose Tag is the property that FillTextControlsWithDataByTag
    ''' shows in it.
    ''' </summary>
    Friend Shared Sub AddValueBox(ByRef TempPanel As Control, ByVal TempProperty As String)
        TempPanel.Controls.Add(New Label With {.Text = Prg.Language.Translate(TempProperty), .AutoSize = True, .Margin = New Padding(6, 6, 0, 0)})
        TempPanel.Controls.Add(New TextBox With {.Tag = TempProperty, .ReadOnly = True, .Width = 130})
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
