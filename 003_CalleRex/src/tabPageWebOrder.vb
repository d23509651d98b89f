Imports DBClasses
''' <summary>
''' The page of one web order in conPOSWebOrders: the order as the database reads it from the web
''' site ([GetWebOrder] of the WebOrders search), its products, and what can be done with it: add it
''' to the invoice, book its sold quantities in the stock, mark it processed or unprocessed on the
''' site, remove it from the site.
''' </summary>
Public Class tabPageWebOrder
    Inherits UserControl
    Private WithEvents UI As UIClass = Prg.UI
    Public CurrentOrderNumber As String = ""
    Public CurrentWebOrder As WebOrderClass = Nothing
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private panelValues As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
    Private panelButtons As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
    Private gridProducts As DBGrid = tabPageInvoice.NewGrid("ID", "Name", "QuantitiesPricesStrings")
    Friend WithEvents bAddToInvoice As New Button With {.AutoSize = True}
    Friend WithEvents bProcessQuantities As New Button With {.AutoSize = True}
    Friend WithEvents bMarkProcessed As New Button With {.AutoSize = True}
    Friend WithEvents bMarkUnProcessed As New Button With {.AutoSize = True}
    Friend WithEvents bRemoveOrder As New Button With {.AutoSize = True}
    Public Delegate Sub Delegate_GotWebOrderDelegate(ByRef TempData As Object)
    Private ObjDelegate_GotWebOrderDelegate As New Delegate_GotWebOrderDelegate(AddressOf GotWebOrderDelegate)
    Private ObjDelegate_GotCommandResultDelegate As New Delegate_GotWebOrderDelegate(AddressOf GotCommandResultDelegate)
    Private ObjDelegate_GotRemoveResultDelegate As New Delegate_GotWebOrderDelegate(AddressOf GotRemoveResultDelegate)

    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByVal TempOrderNumber As String)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentOrderNumber = TempOrderNumber
        bAddToInvoice.Text = Prg.Language.Translate("Add to invoice")
        bProcessQuantities.Text = Prg.Language.Translate("Process sold quantities")
        bMarkProcessed.Text = Prg.Language.Translate("Mark as processed")
        bMarkUnProcessed.Text = Prg.Language.Translate("Mark as unprocessed")
        bRemoveOrder.Text = Prg.Language.Translate("Remove order")
        panelButtons.Controls.AddRange(New Control() {bAddToInvoice, bProcessQuantities, bMarkProcessed, bMarkUnProcessed, bRemoveOrder})
        For Each TempProperty As String In {"OrderNumber", "OrderDate", "Name", "Email", "Phone", "MemberID", "ShippingDestination", "ShippingAmount", "CouponCode", "QuantitiesHaveBeenProcessed", "Notes"}
            tabPageInvoice.AddValueBox(panelValues, TempProperty)
        Next
        Controls.AddRange(New Control() {gridProducts, panelValues, panelButtons})
    End Sub

    ''' <summary>
    ''' The order is asked for once the page is loaded, so the answer is invoked on its thread.
    ''' </summary>
    Private Sub tabPage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SendCommand("[GetWebOrder]", ObjDelegate_GotWebOrderDelegate)
    End Sub

    ''' <summary>
    ''' Each command goes to the database as a WebOrders search on this order's number.
    ''' </summary>
    Private Sub SendCommand(ByVal TempCommand As String, ByRef TempDelegate As Delegate_GotWebOrderDelegate)
        Dim TempSearch As New SearchClass
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        TempSearch.CustomSearch = "WebOrders"
        TempSearch.CustomSearchParameter = General.EncodeMessage(New List(Of String)(New String() {TempCommand, CurrentOrderNumber}))
        Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, TempDelegate)
    End Sub

    ''' <summary>
    ''' No data: the site no longer holds the order (removed meanwhile); the page keeps what it shows.
    ''' </summary>
    Private Sub GotWebOrderDelegate(ByRef TempData As Object)
        If IsNothing(TempData("Data")) Then Exit Sub
        CurrentWebOrder = General.DeSerialize(TempData("Data"), True)
        General.FillTextControlsWithDataByTag(panelValues, CurrentWebOrder)
        gridProducts.FillGrid(CurrentWebOrder.Products, "", True)
        bProcessQuantities.Visible = Not CurrentWebOrder.QuantitiesHaveBeenProcessed
    End Sub

    ''' <summary>
    ''' The database answers "" (quantities booked) or "OK" (the site's answer); any other text is
    ''' the error. The order is read again so the page shows its processed state.
    ''' </summary>
    Private Sub GotCommandResultDelegate(ByRef TempData As Object)
        Dim TempResult As String = General.DeSerialize(TempData("Data"), True)
        If TempResult <> "" And TempResult <> "OK" Then Prg.ErrorManager.AddError("tabPageWebOrder: " & CurrentOrderNumber & ": " & TempResult)
        SendCommand("[GetWebOrder]", ObjDelegate_GotWebOrderDelegate)
    End Sub

    Private Sub GotRemoveResultDelegate(ByRef TempData As Object)
        Dim TempResult As String = General.DeSerialize(TempData("Data"), True)
        If TempResult = "OK" Then
            UI.ProcessRemovedWebOrder(CurrentOrderNumber)
        Else
            Prg.ErrorManager.AddError("tabPageWebOrder->Remove: " & CurrentOrderNumber & ": " & TempResult)
        End If
    End Sub

    Private Sub bAddToInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bAddToInvoice.Click
        If Not IsNothing(CurrentWebOrder) Then UI.UIAddWebOrderToInvoice(CurrentWebOrder)
    End Sub

    Private Sub bProcessQuantities_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bProcessQuantities.Click
        SendCommand("[OrderProcessSoldQuantities]", ObjDelegate_GotCommandResultDelegate)
    End Sub

    Private Sub bMarkProcessed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bMarkProcessed.Click
        SendCommand("[MarkWebOrderAsProcessed]", ObjDelegate_GotCommandResultDelegate)
    End Sub

    Private Sub bMarkUnProcessed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bMarkUnProcessed.Click
        SendCommand("[MarkWebOrderAsUnProcessed]", ObjDelegate_GotCommandResultDelegate)
    End Sub

    Private Sub bRemoveOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bRemoveOrder.Click
        SendCommand("[RemoveOrder]", ObjDelegate_GotRemoveResultDelegate)
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        If TempTabTag = TabPageParent.Tag Then Me.Dispose()
    End Sub
End Class
