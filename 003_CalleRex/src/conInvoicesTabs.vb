' Hosts one tab per invoice and prints the selected invoice with a chosen store, template and
' language. Initialise must run first to bind the store and language combos. Picking a store sets
' CurrentStore and binds the template combo. ShowInvoice opens or reuses invoice tabs, and each
' page's print and close events route back here. Printing fills the template text in three passes:
' invoice, then business, then store.
Option Explicit On

Imports DBClasses

Public Class conInvoicesTabs
    ''' <summary>
    ''' Guards Initialise so the combo bindings are set up only once, however often it is called.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True

            comboStores.SetObjectToMonitor(Prg.CurrentSalesRep.WorkUID, "Stores", "Address.Street")

            comboLanguage.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Tongues", "Name")

        End If
    End Sub

    ''' <summary>
    ''' A Nothing invoice is ignored. When TempShowTab is true the lookup uses SelectTabByTag,
    ''' otherwise FindTabByTag. Either way a tab is added only when the lookup returns Nothing, so
    ''' an invoice number never gets a second tab. The same flag tells AddInvoiceTab whether to
    ''' select the new tab.
    ''' </summary>
    Public Sub ShowInvoice(ByRef TempInvoice As InvoiceClass, Optional ByVal TempShowTab As Boolean = True)
        If Not IsNothing(TempInvoice) Then
            Dim TempTabPage As System.Windows.Forms.TabPage
            Dim TempInvoicePage As tabPageInvoice

            If TempShowTab Then
                TempTabPage = General.SelectTabByTag(tabControl, TempInvoice.InvoiceNumber)
                If IsNothing(TempTabPage) Then
                    AddInvoiceTab(TempInvoice, TempShowTab)
                    TempTabPage = General.FindTabByTag(tabControl, TempInvoice.InvoiceNumber)
                    TempInvoicePage = TempTabPage.Controls(0)
                End If
            Else
                TempTabPage = General.FindTabByTag(tabControl, TempInvoice.InvoiceNumber)
                If IsNothing(TempTabPage) Then
                    AddInvoiceTab(TempInvoice, TempShowTab)
                    TempTabPage = General.FindTabByTag(tabControl, TempInvoice.InvoiceNumber)
                    TempInvoicePage = TempTabPage.Controls(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns silently unless a store and a template are selected. The language is the language
    ''' combo's SelectedIndex, so it is -1 when nothing is chosen. Each FillData pass works on the
    ''' text produced by the previous pass.
    ''' </summary>
    Private Sub PrintInvoiceHandler(ByRef TempInvoice As InvoiceClass)
        If Not IsNothing(CurrentStore) AndAlso comboTemplates.SelectedIndex > -1 Then
            Dim TempTemplate As InvoiceTemplateClass = Nothing
            Dim TempLanguage As Integer = 0

            TempTemplate = Prg.DB.ProcessDataRequestGetInvoiceTemplate(comboTemplates.SelectedItemWorkUID)
            If Not IsNothing(TempTemplate) Then
                TempLanguage = comboLanguage.SelectedIndex

                Dim SimplePrint As New SimplePrint
                SimplePrint.LoadSettings(TempTemplate)
                Dim TempPrintText As String = ""


                TempPrintText = TempInvoice.FillData(TempLanguage, TempTemplate.MainTemplate, TempTemplate.ProductTemplate, TempTemplate.CouponTemplate, TempTemplate.ShippingTemplate, TempTemplate.TaxTemplate, TempTemplate.PaymentTemplate, TempTemplate.ProductNotesTemplate)

                TempPrintText = Prg.DB.Business.FillData(TempPrintText)
                TempPrintText = CurrentStore.FillData(TempPrintText)

                SimplePrint.GetPrintout(TempPrintText, , True)
            Else
                ' Reached when the template lookup returns Nothing. The selected item is added to
                ' the error text.
                Prg.ErrorManager.AddError("conInvoicesTabs->PrintInvoiceHandler: Could not find template: " + comboTemplates.SelectedItem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches both handlers so a closed page no longer calls back into this control.
    ''' </summary>
    Private Sub ClosedTabHandler(ByRef TempTabPage As CalleRex.tabPageInvoice)
        RemoveHandler TempTabPage.PrintInvoice, AddressOf PrintInvoiceHandler
        RemoveHandler TempTabPage.Closed, AddressOf ClosedTabHandler
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    ''' <summary>
    ''' The wait cursor covers building the page and restoring it happens before the optional
    ''' selection. The invoice number is passed twice to TabAddTabPage, and the tag lookups in
    ''' ShowInvoice depend on it to find the page again.
    ''' </summary>
    Private Sub AddInvoiceTab(ByRef TempInvoice As InvoiceClass, ByVal TempSelectTab As Boolean)
        Dim TempTabPage As New System.Windows.Forms.TabPage
        Dim OldCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim TempInvoicePage As tabPageInvoice = Nothing

        'Create a new tabPageInvoice
        TempInvoicePage = New tabPageInvoice(TempTabPage, tabControl, TempInvoice)
        UI.TabAddTabPage(TempTabPage, TempInvoice.InvoiceNumber, TempInvoice.InvoiceNumber, tabControl, TempInvoice, TempInvoicePage)

        AddHandler TempInvoicePage.PrintInvoice, AddressOf PrintInvoiceHandler
        AddHandler TempInvoicePage.Closed, AddressOf ClosedTabHandler

        Me.Cursor = OldCursor

        If TempSelectTab Then tabControl.SelectTab(TempTabPage)
    End Sub

    Private Sub conInvoicessInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Removes any design-time pages so the control holds only invoice tabs.
        tabControl.TabPages.Clear()
        tabControl.ImageList = TabImages
    End Sub

    Private CurrentStore As StoreClass = Nothing

    ''' <summary>
    ''' Only a store that loads successfully replaces CurrentStore and rebinds the template combo.
    ''' Clearing the selection or a failed lookup keeps the previous store and templates.
    ''' </summary>
    Private Sub comboStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboStores.SelectedIndexChanged
        Dim TempStore As StoreClass

        If Me.comboStores.SelectedIndex > -1 Then
            TempStore = Prg.DB.ProcessDataRequestGetStore(comboStores.SelectedItemWorkUID)
        Else
            TempStore = Nothing
        End If

        If Not IsNothing(TempStore) Then
            CurrentStore = TempStore

            Me.comboTemplates.SetObjectToMonitor(CurrentStore.WorkUID, "InvoiceTemplates", "Name")
        End If
    End Sub


    ''' <summary>
    ''' Does nothing when no tab is selected. It assumes the first control on the tab is the
    ''' tabPageInvoice that AddInvoiceTab placed there.
    ''' </summary>
    Private Sub bPrintInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrintInvoice.Click
        Dim tabPageInvoice As tabPageInvoice

        If Not IsNothing(tabControl.SelectedTab) Then
            tabPageInvoice = tabControl.SelectedTab.Controls(0)
            If Not IsNothing(tabPageInvoice.CurrentInvoice) Then
                PrintInvoiceHandler(tabPageInvoice.CurrentInvoice)
            Else
                Prg.ErrorManager.AddError("conInvoicesTabs->bPrintInvoice_Click: No current invoice")
            End If
        End If
    End Sub
End Class
