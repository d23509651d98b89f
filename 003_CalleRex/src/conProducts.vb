' Builds the products screen on top of a conFlowMenu with an Add button and two panels, Product
' and Search, and starts on Search. ShowProduct switches the menu to the Product panel and passes
' the product to that panel. ShowSection passes its section names to the shared UI. Clicking Add
' asks for confirmation, gets a new work UID, registers a Product object and opens it. MyFlowMenu
' is Nothing until Initialise has run, so Initialise must come before ShowProduct or ShowSection.
Imports DBClasses
Public Class conProducts
    Private Initialised As Boolean = False

#Region "Public Properties"
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    Dim MyPicturesHolderBig = fHolder.ilButtonPictures50
    Dim MyPicturesHolderMini = fHolder.ilButtonPictures25
#End Region

#Region "Public Procedures"
    Public Sub Initialise()
        ' The flag makes repeated calls do nothing, so the menu and its buttons are created only
        ' once.
        If Me.Initialised = False Then
            Me.Initialised = True

            Me.MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Products, Me.UI.ProductsMenuButtonsStyle)
            Me.MyFlowMenu.FlowNoteSection = "Products"
            Me.MyFlowMenu.Initialise()
            Me.MyFlowMenu.flowNotes.Visible = True

            ' Add gets no panel control, and FlowButtonClicked handles its click.
            MyFlowMenu.AddButton("Add", "Add Product", Nothing, MyPicturesHolderBig.Images("Add"), MyPicturesHolderMini.Images("Add"))

            Me.MyFlowMenu.AddButton("Product", "Product", New conProductsProduct, MyPicturesHolderBig.Images("Product"), MyPicturesHolderMini.Images("Product"))

            Me.MyFlowMenu.AddButton("Search", "Search", New conProductsSearch, MyPicturesHolderBig.Images("Search"), MyPicturesHolderMini.Images("Search"))


            Me.MyFlowMenu.Dock = DockStyle.Fill
            Me.MyFlowMenu.SelectButton("Search")

            Dim AllOk As Boolean = False
            Do
                Try
                    ' Adding the menu is retried until it succeeds, with DoEvents processing
                    ' pending messages after each failed attempt. If the exception keeps
                    ' recurring, the loop never exits.
                    Me.Controls.Add(CType(MyFlowMenu, System.Windows.Forms.Control))
                    AllOk = True
                Catch ex As Exception
                    Application.DoEvents()
                End Try
            Loop Until AllOk = True
        End If
    End Sub

    Public Sub ShowProduct(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True)
        Me.MyFlowMenu.SelectButton("Product")
        ' The menu's indexer returns the panel registered as "Product". TempData must be a
        ' ProductClass, or the cast throws.
        CType(Me.MyFlowMenu("Product"), conProductsProduct).ShowProduct(CType(TempData, ProductClass), TempShowTab)
    End Sub

    Public Sub ShowSection(ByVal TempSectionNames As List(Of String))
        UI.UIShowSection(TempSectionNames, MyFlowMenu)
    End Sub
#End Region

#Region "Private Properties"
#End Region

#Region "Private Procedures"
    Private Sub AddProduct()
        If MsgBox(Prg.Language.Translate("Add a new product?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Asks the database for exactly one new work UID.
            Dim myUID As Long = Prg.DB.RequestNewWorkUIDs(1)
            If Not IsNothing(myUID) Then
                ' Registers the new Product under the current business's WorkUID before the UI is
                ' asked to show it.
                Prg.DB.AddObject(CType(Prg.DB.Business, StandardClassProceduresClass).WorkUID, "Product", "Products", myUID, 0)
                UI.UIShowProduct(myUID, True)
            End If
        End If
    End Sub


    'Manage flowbuttons clicked event
    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked
        Select Case TempName
            Case "Add"
                Me.AddProduct()
            Case Else
                ' Any button other than Add is logged as an error.
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked: Implement button: " & TempName)
        End Select
    End Sub

#End Region

    Private Sub conProducts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Prg.SetCulture()
    End Sub

End Class
