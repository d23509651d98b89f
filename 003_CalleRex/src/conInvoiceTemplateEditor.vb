' A user control that edits one invoice template: its name, default printer, page margins,
' printer-specific page format, resolution and paper source indices, and seven per-language
' template texts. Load copies the item into the controls, builds one language tab per template and
' starts a worker thread that lists printers; the printer-dependent settings stay empty until
' those names come back on the UI thread and a printer is selected. OK compares every field with
' the item and raises EditOK with only the changed ones, while Preview renders the current,
' unsaved values with demo data into the print preview control.
Imports DBClasses
Imports DBClasses.ClientServerCommunicationsClass

Public Class conInvoiceTemplateEditor

    ''' <summary>
    ''' The template passed to the constructor; Load and the printer handler read it, OK compares
    ''' against it, and the control never assigns its properties directly.
    ''' </summary>
    Private ItemToEdit As InvoiceTemplateClass
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    ''' <summary>
    ''' TempList is a List(Of String) of alternating entries, a property key followed by its new
    ''' value; it is empty when nothing changed.
    ''' </summary>
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    ''' <summary>
    ''' Tells the LanguageTab to create one conWebSiteTemplateShowLanguage control per language and
    ''' to bind its tTemplate control's Text to the item property named after the template, e.g.
    ''' "Product" gives the value "Text;ProductTemplate", and then fills the tabs from ItemToEdit.
    ''' </summary>
    Private Sub FillLanguageTemplate(ByVal TempTemplateName As String, ByRef TempTab As LanguageTab)

        Dim BaseList As New Collection
        Dim ControlPropValueList As New Collection

        ' Collection.Add takes the item first and the key second, so "tTemplate" is stored under
        ' the key "Control.Name".
        ControlPropValueList.Add("tTemplate", "Control.Name")
        ControlPropValueList.Add("Tag", "PropertyName")
        ControlPropValueList.Add("Text;" + TempTemplateName + "Template", "Value")
        BaseList.Add(ControlPropValueList)
        TempTab.Initialise(New conWebSiteTemplateShowLanguage().GetType(), False, BaseList)

        TempTab.FillTabs(ItemToEdit)
    End Sub

    ''' <summary>
    ''' Printer enumeration runs on its own thread so that Load can return and the form can show
    ''' while the names are being collected.
    ''' </summary>
    Private Sub GetPrinters()
        Dim NewThread As System.Threading.Thread

        NewThread = New Threading.Thread(AddressOf GetPrintersThread)

        NewThread.Start()
    End Sub
    ''' <summary>
    ''' Set only after comboPrinters has been filled, so the SelectedIndexChanged handler ignores
    ''' any events raised while the list is being built.
    ''' </summary>
    Private GotPrinters As Boolean = False
    Private Sub GetPrintersThread()
        Dim ResPrinters As List(Of String) = General.GetPrinterNames
        ' Runs on the worker thread, so the result has to be marshalled back to the UI thread
        ' before any control is touched.
        ' The editor may already be closed, and then there is nothing left to fill.
        Try
            Invoke(ObjDelegate_GotPrinterNamesDelegate, New Object() {ResPrinters})
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
        End Try
    End Sub
    Public Delegate Sub Delegate_GotPrinterNamesDelegate(ByVal TempPrinterNames As List(Of String))
    ''' <summary>
    ''' Created once with the control and used by GetPrintersThread as the target of Invoke.
    ''' </summary>
    Private ObjDelegate_GotPrinterNamesDelegate As New Delegate_GotPrinterNamesDelegate(AddressOf GotPrinterNamesDelegate)
    Private Sub GotPrinterNamesDelegate(ByVal TempPrinterNames As List(Of String))
        General.FillListBoxWithList(TempPrinterNames, comboPrinters, False)

        ' The flag must be set after the fill and before SelectedItem is assigned below, because
        ' that assignment is what runs comboPrinters_SelectedIndexChanged and fills the page
        ' format, resolution and source lists.
        GotPrinters = True

        ' When the stored printer is not installed, nothing is selected, so the page format,
        ' resolution and source combos stay empty.
        If comboPrinters.Items.Contains(ItemToEdit.DefaultPrinter) Then
            comboPrinters.SelectedItem = ItemToEdit.DefaultPrinter
        End If
        groupSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' The parameter is only stored, so the control works on the caller's object.
    ''' </summary>
    Public Sub New(ByRef TempItemToEdit As InvoiceTemplateClass)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit


    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Prg.UI.AddSplitContainerHandler(Me)

        ' The language combo is filled in tongue order, and its SelectedIndex is passed as the
        ' language index when the preview is built.
        General.FillListBoxWithList(General.GetPropertyValuesFromObject(Prg.DB.Business.Tongues, "Name"), comboLanguage, True)

        tName.Text = ItemToEdit.Name
        tMarginTop.Text = ItemToEdit.PageSetup.MarginTop.ToString
        tMarginBottom.Text = ItemToEdit.PageSetup.MarginBottom.ToString
        tMarginLeft.Text = ItemToEdit.PageSetup.MarginLeft.ToString
        tMarginRight.Text = ItemToEdit.PageSetup.MarginRight.ToString

        ' Each per-language template goes through MakeCount with the number of tongues and an
        ' empty filler before FillLanguageTemplate, because FillTabs reads these lists.
        General.MakeCount(ItemToEdit.MainTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.ProductTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.CouponTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.ShippingTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.TaxTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.PaymentTemplate, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.ProductNotesTemplate, Prg.DB.Business.Tongues.Count, "")

        FillLanguageTemplate("Main", tabMainTemplate)
        FillLanguageTemplate("Product", tabProductTemplate)
        FillLanguageTemplate("Coupon", tabCouponTemplate)
        FillLanguageTemplate("Shipping", tabShippingTemplate)
        FillLanguageTemplate("Tax", tabTaxTemplate)
        FillLanguageTemplate("Payment", tabPaymentTemplate)
        FillLanguageTemplate("ProductNotes", tabProductNotesTemplate)

        ' Started last, so every other field is already filled when the printer names arrive.
        GetPrinters()
    End Sub


    ''' <summary>
    ''' Builds the change list that EditOK carries: top-level properties are keyed "=" plus their
    ''' short code from GetShortProperties, page setup values by a dotted path such as
    ''' "PageSetup.MarginTop". If only the name changes to "Invoice A", the list holds exactly two
    ''' entries, the Name key and "Invoice A".
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim TempItemValueList As New List(Of String)
        Dim TempShortPropList As Collection = Nothing
        Dim ObjValue As Object

        TempShortPropList = GetShortProperties(ItemToEdit)

        If ItemToEdit.Name <> tName.Text Then
            TempItemValueList.Add("=" + TempShortPropList("Name").ToString)
            TempItemValueList.Add(tName.Text)
        End If

        If ItemToEdit.DefaultPrinter <> comboPrinters.SelectedItem Then
            TempItemValueList.Add("=" + TempShortPropList("DefaultPrinter").ToString)
            TempItemValueList.Add(CStr(comboPrinters.SelectedItem))
        End If

        ' Val reads only the leading number and always uses a period as the decimal separator, so
        ' "2.5cm" gives 2.5 and "abc" gives 0; the parsed number, not the raw text, is sent.
        If ItemToEdit.PageSetup.MarginTop <> Val(tMarginTop.Text) Then
            TempItemValueList.Add("PageSetup.MarginTop")
            TempItemValueList.Add(CStr(Val(tMarginTop.Text)))
        End If
        If ItemToEdit.PageSetup.MarginBottom <> Val(tMarginBottom.Text) Then
            TempItemValueList.Add("PageSetup.MarginBottom")
            TempItemValueList.Add(CStr(Val(tMarginBottom.Text)))
        End If
        If ItemToEdit.PageSetup.MarginLeft <> Val(tMarginLeft.Text) Then
            TempItemValueList.Add("PageSetup.MarginLeft")
            TempItemValueList.Add(CStr(Val(tMarginLeft.Text)))
        End If
        If ItemToEdit.PageSetup.MarginRight <> Val(tMarginRight.Text) Then
            TempItemValueList.Add("PageSetup.MarginRight")
            TempItemValueList.Add(CStr(Val(tMarginRight.Text)))
        End If

        ' Page format, resolution and source are saved as list indices, not names; SelectedIndex
        ' is -1 when the combo is empty or has no selection, and that -1 is sent if it differs.
        If ItemToEdit.PageSetup.PageFormat <> comboPageFormats.SelectedIndex Then
            TempItemValueList.Add("PageSetup.PageFormat")
            TempItemValueList.Add(CStr(comboPageFormats.SelectedIndex))
        End If
        If ItemToEdit.PageSetup.ResolutionIDX <> comboResolutions.SelectedIndex Then
            TempItemValueList.Add("PageSetup.ResolutionIDX")
            TempItemValueList.Add(CStr(comboResolutions.SelectedIndex))
        End If
        If ItemToEdit.PageSetup.Source <> comboSources.SelectedIndex Then
            TempItemValueList.Add("PageSetup.Source")
            TempItemValueList.Add(CStr(comboSources.SelectedIndex))
        End If

        ' Both the tab values and the stored list go through EncodeMessage so they are compared in
        ' the same form, and the encoded form is what gets sent as the new value.
        ObjValue = tabMainTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.MainTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("MainTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabProductTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.ProductTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("ProductTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabCouponTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.CouponTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("CouponTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabShippingTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.ShippingTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("ShippingTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabTaxTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.TaxTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("TaxTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabPaymentTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.PaymentTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("PaymentTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ObjValue = tabProductNotesTemplate.GetValues("tTemplate", "Text")
        ObjValue = General.EncodeMessage(ObjValue)
        If CStr(ObjValue) <> General.EncodeMessage(ItemToEdit.ProductNotesTemplate) Then
            TempItemValueList.Add("=" + TempShortPropList("ProductNotesTemplate").ToString)
            TempItemValueList.Add(CStr(ObjValue))
        End If

        ' ItemToEdit is left unchanged; applying the list is up to the event's handler.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempItemValueList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    ''' <summary>
    ''' Repopulates the three printer-dependent combos for the chosen printer. Each one first tries
    ''' the printer's own default from a fresh PageSettings, then General's default, then the first
    ''' entry, and the index stored in the template replaces that choice when it lies within the
    ''' list.
    ''' </summary>
    Private Sub comboPrinters_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboPrinters.SelectedIndexChanged
        Dim TempMsg As String
        Dim ls As List(Of String)
        Dim TempPrinterInfo As ClientServerGeneralClass.PRINTER_INFO_2
        Dim TempPrinterSettings As Printing.PrinterSettings
        Dim TempPageSettings As System.Drawing.Printing.PageSettings

        ' Ignores the events raised while the printer list is still being filled.
        If Not GotPrinters Then Exit Sub

        Me.Cursor = Cursors.AppStarting
        groupSettings.Enabled = False
        comboPageFormats.Items.Clear()
        comboResolutions.Items.Clear()
        comboSources.Items.Clear()
        ' Lets the cleared combos and the disabled group repaint before the printer queries below,
        ' which can take a while.
        Application.DoEvents()

        TempPrinterSettings = New Printing.PrinterSettings
        TempPrinterSettings.PrinterName = CStr(comboPrinters.SelectedItem)
        TempPageSettings = New Printing.PageSettings
        TempPageSettings.PrinterSettings = TempPrinterSettings

        ls = General.GetPrinterPageFormats(CStr(comboPrinters.SelectedItem), "[name] ([x]"" x [y]"")")
        General.FillListBoxWithList(ls, comboPageFormats, False)
        ' PaperSize measures in hundredths of an inch, and the text must match the list's "[name]
        ' ([x]" x [y]")" pattern, e.g. a paper named Letter at 850 x 1100 becomes Letter (8.5" x
        ' 11") where the culture uses a period as the decimal separator.
        comboPageFormats.SelectedItem = TempPageSettings.PaperSize.PaperName + " (" + Format(TempPageSettings.PaperSize.Width / 100, "") + """ x " + Format(TempPageSettings.PaperSize.Height / 100, "") + """)"

        If comboPageFormats.SelectedIndex = -1 Then
            comboPageFormats.SelectedItem = General.GetDefaultPrinterPageFormat(comboPrinters.SelectedItem, "[name] ([x]"" x [y]"")")
        End If

        If comboPageFormats.SelectedIndex = -1 And comboPageFormats.Items.Count > 0 Then comboPageFormats.SelectedIndex = 0

        ' A stored index of -1, or one past the end of the list (e.g. 3 when only 2 formats
        ' exist), keeps the printer-derived choice.
        If ItemToEdit.PageSetup.PageFormat >= 0 AndAlso comboPageFormats.Items.Count - 1 >= ItemToEdit.PageSetup.PageFormat Then
            comboPageFormats.SelectedIndex = ItemToEdit.PageSetup.PageFormat
        End If


        ls = General.GetPrinterResolutions(comboPrinters.SelectedItem, "[x] x [y]")
        General.FillListBoxWithList(ls, comboResolutions, False)
        comboResolutions.SelectedItem = TempPageSettings.PrinterResolution.X.ToString + " x " + TempPageSettings.PrinterResolution.Y.ToString

        If comboResolutions.SelectedIndex = -1 Then
            comboResolutions.SelectedItem = General.GetDefaultPrinterResolution(comboPrinters.SelectedItem, "[x] x [y]")
        End If
        If comboResolutions.SelectedIndex = -1 And comboResolutions.Items.Count > 0 Then comboResolutions.SelectedIndex = 0

        If ItemToEdit.PageSetup.ResolutionIDX >= 0 AndAlso comboResolutions.Items.Count - 1 >= ItemToEdit.PageSetup.ResolutionIDX Then
            comboResolutions.SelectedIndex = ItemToEdit.PageSetup.ResolutionIDX
        End If

        ls = General.GetPrinterSources(CStr(comboPrinters.SelectedItem))
        General.FillListBoxWithList(ls, comboSources, False)
        comboSources.SelectedItem = TempPageSettings.PaperSource.SourceName

        ' Here the stored index is applied before the fallbacks, and a stored -1 also passes this
        ' test, which clears the selection so the fallbacks below choose the source.
        If comboSources.Items.Count - 1 >= ItemToEdit.PageSetup.Source Then
            comboSources.SelectedIndex = ItemToEdit.PageSetup.Source
        End If

        If comboSources.SelectedIndex = -1 Then
            comboSources.SelectedItem = General.GetDefaultPrinterSource(comboPrinters.SelectedItem)
        End If
        If comboSources.SelectedIndex = -1 And comboSources.Items.Count > 0 Then comboSources.SelectedIndex = 0


        ' Orientation follows the printer's default page settings only.
        If TempPageSettings.Landscape = False Then
            radioVertical.Checked = True
        Else
            radioHorizontal.Checked = True
        End If

        TempMsg = ""
        TempPrinterInfo = General.GetPrinterInfo(CStr(comboPrinters.SelectedItem))
        TempMsg = TempMsg + "Port: " + TempPrinterInfo.pPortName + vbCrLf
        TempMsg = TempMsg + "Status: " + Format(TempPrinterInfo.Status, "") + vbCrLf
        If TempPrinterInfo.DefaultPriority = 0 Then
            TempMsg = TempMsg + "Default: Yes" + vbCrLf
        Else
            TempMsg = TempMsg + "Default: No" + vbCrLf
        End If
        TempMsg = TempMsg + "Location: " + TempPrinterInfo.pLocation + vbCrLf
        TempMsg = TempMsg + "Print Processor: " + TempPrinterInfo.pPrintProcessor + vbCrLf
        TempMsg = TempMsg + "Server Name: " + TempPrinterInfo.pServerName + vbCrLf

        Me.Cursor = Cursors.Default
        groupSettings.Enabled = True


    End Sub

    ''' <summary>
    ''' On Enter the typed percentage is clamped to 15..200 and the clamped text is written back,
    ''' e.g. "250" shows as 200 and sets Zoom to 2.0, and "10" becomes 15, which gives 0.15.
    ''' </summary>
    Private Sub comboZoom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles comboZoom.KeyUp

        Dim TempSingle As Decimal

        If e.KeyCode = Keys.Enter Then

            TempSingle = CDec(Val(comboZoom.Text))
            If TempSingle < 15 Then
                TempSingle = 15
                comboZoom.Text = "15"
            End If

            If TempSingle > 200 Then
                TempSingle = 200
                comboZoom.Text = "200"
            End If

            printPreviewControl1.Zoom = CDbl(TempSingle / 100)
        End If

    End Sub

    ''' <summary>
    ''' List entries are percentages, so "50" sets Zoom to 0.5; no clamping is applied here.
    ''' </summary>
    Private Sub comboZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboZoom.SelectedIndexChanged

        Dim TempSingle As Decimal

        TempSingle = CDec(Val(comboZoom.SelectedItem) / 100)

        printPreviewControl1.Zoom = CDbl(TempSingle)
    End Sub

    ''' <summary>
    ''' Zoom is read back after turning AutoZoom on, and Int cuts it to a whole percentage, so 0.678
    ''' is shown as 67.
    ''' </summary>
    Private Sub bAutoFit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAutoFit.Click
        printPreviewControl1.AutoZoom = True
        comboZoom.Text = CStr(Int(printPreviewControl1.Zoom * 100))
    End Sub

    ''' <summary>
    ''' Builds a separate template from the controls so the preview never touches ItemToEdit. Unlike
    ''' OK, the template texts are used as plain values, without EncodeMessage. Index settings are
    ''' copied only from combos that have entries, so empty lists leave the new template's defaults.
    ''' </summary>
    Private Sub bPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPreview.Click
        Dim TempPrintInvoice As SimplePrint
        Dim TempInvoiceTemplate As InvoiceTemplateClass
        Dim TempText As String = ""
        Dim TempStore As StoreClass
        Dim TempInvoice As InvoiceClass

        TempPrintInvoice = New SimplePrint()

        TempInvoiceTemplate = New InvoiceTemplateClass()

        TempInvoiceTemplate.Name = tName.Text
        TempInvoiceTemplate.DefaultPrinter = CStr(comboPrinters.SelectedItem)

        TempInvoiceTemplate.PageSetup.MarginTop = CSng(Val(tMarginTop.Text))
        TempInvoiceTemplate.PageSetup.MarginBottom = CSng(Val(tMarginBottom.Text))
        TempInvoiceTemplate.PageSetup.MarginLeft = CSng(Val(tMarginLeft.Text))
        TempInvoiceTemplate.PageSetup.MarginRight = CSng(Val(tMarginRight.Text))

        If comboPageFormats.Items.Count > 0 Then TempInvoiceTemplate.PageSetup.PageFormat = comboPageFormats.SelectedIndex
        If comboResolutions.Items.Count > 0 Then TempInvoiceTemplate.PageSetup.ResolutionIDX = comboResolutions.SelectedIndex
        If comboSources.Items.Count > 0 Then TempInvoiceTemplate.PageSetup.Source = comboSources.SelectedIndex

        TempInvoiceTemplate.MainTemplate = tabMainTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.ProductTemplate = tabProductTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.CouponTemplate = tabCouponTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.ShippingTemplate = tabShippingTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.TaxTemplate = tabTaxTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.PaymentTemplate = tabPaymentTemplate.GetValues("tTemplate", "Text")
        TempInvoiceTemplate.ProductNotesTemplate = tabProductNotesTemplate.GetValues("tTemplate", "Text")

        ' With no printer selected, CStr gives Nothing, which VB string comparison also treats as
        ' equal to "", so the preview quietly does nothing.
        If TempInvoiceTemplate.DefaultPrinter = "" Then
            Exit Sub
        End If

        TempPrintInvoice.LoadSettings(TempInvoiceTemplate)
        TempStore = New StoreClass
        TempStore.GetDemoData()
        TempInvoice = New InvoiceClass
        TempInvoice.GetDemoData()
        If Not IsNothing(TempInvoice.ShippingInfos) Then
            ' The demo addresses get <br> in place of CRLF so their line breaks carry into the
            ' template text they are filled into.
            TempInvoice.ShippingInfos.BillingDestination = TempInvoice.ShippingInfos.BillingDestination.Replace(vbCrLf, "<br>")
            TempInvoice.ShippingInfos.ShippingDestination = TempInvoice.ShippingInfos.ShippingDestination.Replace(vbCrLf, "<br>")
        End If
        ' Order matters: the invoice first turns the template into text for the chosen language,
        ' then the store and the business each fill their own placeholders in that text, and only
        ' the result is printed into the preview.
        TempText = TempInvoice.FillData(comboLanguage.SelectedIndex, TempInvoiceTemplate)
        TempText = TempStore.FillData(TempText)
        TempText = Prg.DB.Business.FillData(TempText)
        TempPrintInvoice.GetPrintout(TempText, printPreviewControl1, True)

    End Sub
End Class
