' Hosts the invoices section as a flow menu with an "Invoices" page and a "Search" page.
' Initialise builds the menu once and opens it on Search. ShowInvoice switches to the Invoices
' page and hands the data to its conInvoicesTabs. ShowInvoice depends on Initialise having run
' first, because MyFlowMenu stays Nothing until then.
Imports DBClasses
Public Class conInvoices

#Region "Properties"

    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private MyFlowMenu As conFlowMenu = Nothing
    Private MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini As Object = fHolder.ilButtonPictures25

#End Region

#Region "User Control Code"

    Public Sub Initialise()

        ' The flag makes repeat calls do nothing, so the menu and its pages are created only once.
        If Not Initialised Then
            Initialised = True

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Invoices, UI.InvoicesMenuButtonsStyle)
            MyFlowMenu.FlowNoteSection = "Invoices"
            MyFlowMenu.Initialise()
            MyFlowMenu.flowNotes.Visible = True
            MyFlowMenu.AddButton("Invoices", "Invoices", New conInvoicesTabs, MyPicturesHolderBig.Images("Invoice"), MyPicturesHolderMini.Images("Invoice"))
            MyFlowMenu.AddButton("Search", "Search", New conInvoicesSearch, MyPicturesHolderBig.Images("Search"), MyPicturesHolderMini.Images("Search"))
            MyFlowMenu.Dock = DockStyle.Fill
            MyFlowMenu.SelectButton("Search")
            Dim TempLoad As Boolean = False
            ' Adding the menu is retried until it succeeds, with Application.DoEvents pumping
            ' pending messages after each exception; the loop has no retry limit.
            While TempLoad = False
                Try
                    Me.Controls.Add(MyFlowMenu)
                    TempLoad = True
                Catch ex As Exception
                    Application.DoEvents()
                End Try
            End While

        End If

    End Sub

#End Region

#Region "Functions"

    Public Sub ShowInvoice(ByRef TempData As Object, Optional ByVal TempShowTab As Boolean = True)
        MyFlowMenu.SelectButton("Invoices")
        ' Looked up by the same "Invoices" key that Initialise gave to AddButton.
        Dim TempTab As conInvoicesTabs = MyFlowMenu("Invoices")
        TempTab.ShowInvoice(TempData, TempShowTab)
    End Sub

#End Region

    Private Sub conInvoices_Load(sender As Object, e As EventArgs) Handles Me.Load
        Prg.SetCulture()
    End Sub


End Class
