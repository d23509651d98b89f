''' <summary>
''' Builds the purchases screen as a flow menu with Add, Purchases and Search buttons, each hosting
''' its own page control, docked to fill this control. Initialise must run before ShowPurchase or
''' ShowSection, since both use the menu it creates. Clicks on Add come back through
''' FlowButtonClicked, which resets the shared add-purchase page.
''' </summary>
Public Class conPurchases
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    Private MyPicturesHolderBig = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini = fHolder.ilButtonPictures25
    ''' <summary>
    ''' Held as a field, unlike the other two pages, because FlowButtonClicked clears and reshows
    ''' this same instance.
    ''' </summary>
    Private AddPurchaseControl As New conAddPurchase

    Public Sub Initialise()
        ' Repeat calls return here, so the menu is built and added to Controls only once.
        If Initialised Then Exit Sub
        Initialised = True

        'menu buttons and flows
        MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Purchases, UI.PurchasesMenuButtonsStyle)
        MyFlowMenu.FlowNoteSection = "Purchases"
        MyFlowMenu.Initialise()
        MyFlowMenu.flowNotes.Visible = True
        MyFlowMenu.AddButton("Add", "Add Purchase", AddPurchaseControl, MyPicturesHolderBig.Images("Add"), MyPicturesHolderMini.Images("Add"))
        MyFlowMenu.AddButton("Purchases", "Purchases", New conPurchasesTabs, MyPicturesHolderBig.Images("Purchases"), MyPicturesHolderMini.Images("Purchases"))
        MyFlowMenu.AddButton("Search", "Search", New conPurchasesSearch, MyPicturesHolderBig.Images("Search"), MyPicturesHolderMini.Images("Search"))
        MyFlowMenu.Dock = DockStyle.Fill
        MyFlowMenu.SelectButton("Search")
        ' Add is the only button registered here to raise FlowButtonClicked; any other name
        ' reaching the handler is logged as an error.
        MyFlowMenu.AddButtonToRaiseEvent("Add")

        Dim ControlAdded As Boolean = False
        ' Retries the add, pumping pending window messages with DoEvents after each exception,
        ' until it succeeds.
        While Not ControlAdded
            Try
                Me.Controls.Add(MyFlowMenu)
                ControlAdded = True
            Catch ex As Exception
                Application.DoEvents()
            End Try
        End While
    End Sub

    Public Sub ShowPurchase(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True)
        MyFlowMenu.SelectButton("Purchases")
        ' The cast assumes the page registered as "Purchases" is the conPurchasesTabs added in
        ' Initialise.
        DirectCast(MyFlowMenu("Purchases"), conPurchasesTabs).ShowPurchase(TempData, TempShowTab)
    End Sub

    Public Sub ShowSection(ByVal TempSectionNames As List(Of String))
        UI.UIShowSection(TempSectionNames, MyFlowMenu)
    End Sub

    Private Sub AddPurchase()
        If MsgBox(Prg.Language.Translate("Add a new purchase?"),MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim TempUID As Long = Prg.DB.RequestNewWorkUIDs(1)
            If IsNothing(TempUID) Then
            End If
        End If
    End Sub

    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked
        Select Case TempName
            Case "Add"
                ' Hiding, clearing and showing again leaves the add form empty on every Add click.
                AddPurchaseControl.Visible = False
                AddPurchaseControl.ClearData()
                AddPurchaseControl.Visible = True
            Case Else
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked: Add code to handle button: " & TempName)
        End Select
    End Sub

    Private Sub conInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Prg.SetCulture()
    End Sub
End Class
