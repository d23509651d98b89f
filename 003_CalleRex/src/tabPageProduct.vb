Imports DBClasses
''' <summary>
''' The page of one product in conProductsProduct, as tabPagePerson is a person's: a flow menu
''' with the product's general infos, pictures, properties, private data and history, memorize,
''' add to invoice and remove.
''' </summary>
Public Class tabPageProduct
    Inherits UserControl

    ''' <summary>
    ''' Set by the first Initialise so the menu and the monitors are created once even if Initialise
    ''' is called again.
    ''' </summary>
    Dim Initialised As Boolean = False

    ''' <summary>
    ''' Cleared in Close together with TabPageParentParent once the page is being disposed.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    ''' <summary>
    ''' Typed Object, so Images("Info") and the other image lookups are resolved late, at run time.
    ''' </summary>
    Dim MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    Dim MyPicturesHolderMini As Object = fHolder.ilButtonPictures25
    Dim TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private panelControls As New Panel With {.Dock = DockStyle.Fill}

    Public CurrentProduct As ProductClass = Nothing
    ''' <summary>
    ''' The sub-controls receive this monitor, not the product, so they and this page share one
    ''' watched object.
    ''' </summary>
    Private WithEvents CurrentProductMonitor As New ObjectMonitorClass

    ''' <summary>
    ''' Only the references are kept here; the menu and the monitors are built on Load through
    ''' Initialise.
    ''' </summary>
    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByRef TempProduct As ProductClass)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentProduct = TempProduct
        Controls.Add(panelControls)
    End Sub

    Public Sub Initialise()
        If Initialised = False Then
            Initialised = True
            CurrentProductMonitor.MonitoredObject = CurrentProduct

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Main, UIClass.eMenuButtonsStyles.SmallIcon)
            ' The product ID in the name keeps the menus of different product tabs apart.
            MyFlowMenu.Name = "FlowProduct" & CurrentProduct.ID
            ' Shows the Remove button, which reaches FlowButtonClicked as "Remove".
            MyFlowMenu.panelRemove.Visible = True
            MyFlowMenu.Initialise()
            MyFlowMenu.AddButton("Infos", "General Infos", New conProductGeneralInfos(CurrentProductMonitor, TabPageParentParent), MyPicturesHolderBig.Images("Info"), MyPicturesHolderMini.Images("Info"))
            MyFlowMenu.AddButton("Pictures", "Pictures", New conProductPictures(CurrentProductMonitor, TabPageParentParent), MyPicturesHolderBig.Images("Pictures"), MyPicturesHolderMini.Images("Pictures"))
            MyFlowMenu.AddButton("Properties", "Properties", New conProductProperties(CurrentProductMonitor, TabPageParentParent), MyPicturesHolderBig.Images("Properties"), MyPicturesHolderMini.Images("Properties"))
            MyFlowMenu.AddButton("PrivateData", "Private Data", New conProductPrivateData(CurrentProductMonitor, TabPageParentParent), MyPicturesHolderBig.Images("Suppliers"), MyPicturesHolderMini.Images("Suppliers"))
            MyFlowMenu.AddButton("History", "History", New conProductHistory(CurrentProductMonitor, TabPageParentParent), MyPicturesHolderBig.Images("History"), MyPicturesHolderMini.Images("History"))
            ' Memorize and Add to invoice have no page; FlowButtonClicked handles them instead.
            MyFlowMenu.AddButton("Memorize", "Memorize", Nothing, MyPicturesHolderBig.Images("Basket"), MyPicturesHolderMini.Images("Basket"))
            MyFlowMenu.AddButton("AddToInvoice", "Add to invoice", Nothing, MyPicturesHolderBig.Images("Invoice"), MyPicturesHolderMini.Images("Invoice"))
            MyFlowMenu.Dock = DockStyle.Fill
            MyFlowMenu.SelectButton("Infos")
            panelControls.Controls.Add(MyFlowMenu)

            ' Changes to this product reach the monitor, which raises ObjectModified and so
            ' updates the tab text.
            EventMonitorClass.AddModifiedEventMonitor(CurrentProductMonitor, CurrentProductMonitor.ObjDelegate_ModifiedObjectDelegate, CurrentProduct.WorkUID, "Products", True)
            ' Removals are watched on the whole Products list of the Business, so
            ' RemovedObjectDelegate has to filter by WorkUID.
            EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.DB.Business.WorkUID, "Products", "Products")
        End If
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' The tab is matched by the product's WorkUID as a string; both monitors are removed
        ' before Dispose so no further database events reach a disposed page.
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            EventMonitorClass.RemoveMonitors(CurrentProductMonitor)
            UI = Nothing
            TabPageParentParent = Nothing
            Dispose()
        End If
    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object) Handles CurrentProductMonitor.ObjectModified
        ' Renames the tab with the first entry of the product's Name.
        If TypeOf TempData Is ProductClass Then TabPageParent.Text = TempData.Name(0)
    End Sub

    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Dim ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' Removing this product closes its tab, which raises RemovedTab and so runs Close.
        If TempWorkUID = CurrentProduct.WorkUID Then TabPageParentParent.CloseTab(TabPageParent)
    End Sub

    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked
        Select Case TempName
            Case "Memorize"
                ' A product already in the basket is not added again, but the confirmation window
                ' shows either way.
                If Prg.DB.Basket.Contains(CurrentProduct.WorkUID.ToString) = False Then Prg.DB.AddItemToBasket(0, True, CurrentProduct.WorkUID)
                Dim TempAddedToBasket As New fAddedToBasket
                TempAddedToBasket.Show()
            Case "Remove"
                ' The product is locked before the question is asked; on No the lock is released,
                ' and when the lock fails nothing is removed.
                If Prg.DB.Lock(CurrentProduct.WorkUID) = True Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "Products", CurrentProduct.WorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(CurrentProduct.WorkUID)
                    End If
                Else
                    MsgBox("Can't remove this item. This item is currently being used by another user.")
                End If
            Case "AddToInvoice"
                UI.UIAddProductToInvoice(CurrentProduct.WorkUID)
            Case Else
                ' Any button name not handled above is recorded as an error.
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked: Add code to handle button: " & TempName)
        End Select
    End Sub

    Private Sub tabPageProduct_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Initialise()
    End Sub
End Class
