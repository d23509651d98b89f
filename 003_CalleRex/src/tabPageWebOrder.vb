Imports DBClasses
''' <summary>
''' The page of one web order in conPOSWebOrders: the order as the database reads it from the web
''' site ([GetWebOrder]), and Add to invoice.
''' </summary>
Public Class tabPageWebOrder
    Inherits UserControl
    Private WithEvents UI As UIClass = Prg.UI
    Public CurrentOrderNumber As String = ""
    Public CurrentWebOrder As WebOrderClass = Nothing
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private gridOrder As New PropertyGrid With {.Dock = DockStyle.Fill, .ToolbarVisible = False, .Enabled = False}
    Private WithEvents bAddToInvoice As New Button With {.Dock = DockStyle.Top}
    Public Delegate Sub Delegate_GotWebOrderDelegate(ByRef TempData As Object)
    Private ObjDelegate_GotWebOrderDelegate As New Delegate_GotWebOrderDelegate(AddressOf GotWebOrderDelegate)

    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByVal TempOrderNumber As String)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentOrderNumber = TempOrderNumber
        bAddToInvoice.Text = Prg.Language.Translate("Add to invoice")
        Controls.Add(gridOrder)
        Controls.Add(bAddToInvoice)

        Dim TempSearch As New SearchClass
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        TempSearch.CustomSearch = "WebOrders"
        TempSearch.CustomSearchParameter = General.EncodeMessage(New List(Of String)(New String() {"[GetWebOrder]", TempOrderNumber}))
        Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotWebOrderDelegate)
    End Sub

    Private Sub GotWebOrderDelegate(ByRef TempData As Object)
        CurrentWebOrder = General.DeSerialize(TempData("Data"), True)
        gridOrder.SelectedObject = CurrentWebOrder
    End Sub

    Private Sub bAddToInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bAddToInvoice.Click
        If Not IsNothing(CurrentWebOrder) Then UI.UIAddWebOrderToInvoice(CurrentWebOrder)
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        If TempTabTag = TabPageParent.Tag Then Me.Dispose()
    End Sub
End Class
