''' <summary>
''' The POS section of the main menu: the invoice and the web orders, each under its own button.
''' </summary>
Public Class conPOS
    Inherits UserControl
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Public WithEvents MyFlowMenu As conFlowMenu = Nothing
    Private MyPicturesHolderBig = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini = fHolder.ilButtonPictures25

    Public Sub Initialise()
        ' Later calls do nothing, so the menu is built and added only once.
        If Initialised Then Exit Sub
        Initialised = True

        MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.POS, UI.POSMenuButtonsStyle)
        MyFlowMenu.FlowNoteSection = "POS"
        MyFlowMenu.Initialise()
        MyFlowMenu.flowNotes.Visible = True
        MyFlowMenu.AddButton("Invoice", "Invoice", New conPOSInvoice, MyPicturesHolderBig.Images("Invoice"), MyPicturesHolderMini.Images("Invoice"))
        MyFlowMenu.AddButton("WebOrders", "Web Orders", New conPOSWebOrders, MyPicturesHolderBig.Images("Orders"), MyPicturesHolderMini.Images("Orders"))
        MyFlowMenu.Dock = DockStyle.Fill
        MyFlowMenu.SelectButton("Invoice")
        Me.Controls.Add(MyFlowMenu)
    End Sub

    Public Sub ShowWebOrder(ByVal TempWebOrderNumber As String, Optional ByVal TempShowTab As Boolean = True)
        MyFlowMenu.SelectButton("WebOrders")
        DirectCast(MyFlowMenu("WebOrders"), conPOSWebOrders).ShowWebOrder(TempWebOrderNumber, TempShowTab)
    End Sub

    Public Sub ShowSection(ByVal TempSectionNames As List(Of String))
        UI.UIShowSection(TempSectionNames, MyFlowMenu)
    End Sub
End Class
