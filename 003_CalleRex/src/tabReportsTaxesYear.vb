''' <summary>
''' Shows one year's tax report for sales and purchases, by month and by quarter, with one column
''' for each tax name. On first load, Initialise adds and shows a wait panel, then sends an
''' asynchronous "Reports" search for CurrentYear. The result comes back through a delegate, which
''' fills four grids, adds total rows and hides the wait panel. CurrentYear must be set before the
''' control loads, because the request is sent only once. When the owning tab control removes the
''' tab whose tag matches this page's tag, the control detaches its monitors and split handlers,
''' saves its split positions and disposes itself.
''' </summary>
Public Class tabReportsTaxesYear
    ''' <summary>
    ''' Guard so the wait panel is created and the report is requested only once, even if Initialise
    ''' runs again after Load.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    ' Tab Page & tab container for that tab page which can store its own data
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    Private CurrentDate As String
    Public CurrentYear As String = ""
    ''' <summary>
    ''' Passed to DB.Search so that the asynchronous result is routed back to
    ''' GotSearchInvoicesYearResultDelegate.
    ''' </summary>
    Private ObjDelegate_GotSearchInvoicesYearResultDelegate As New Delegate_GotSearchInvoicesYearResultDelegate(AddressOf GotSearchInvoicesYearResultDelegate)

    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True

            ' Create wait panel
            AddWaitPanel()
            ' Show wait panel
            ShowWaitPanel()

            GetReportTaxesYear()
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' The container raises RemovedTab for every tab it holds, so the tag string comparison
        ' makes sure only this control's own tab triggers cleanup.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            ' Split positions are saved before Dispose, while the child controls still exist.
            General.SaveControlSplitPositions(Me)
            Me.Dispose()
        End If
    End Sub

    ' Used to hold all the gui - so it does not interfere with visual element design
    ' Can Show / Hide it
    Private Sub AddWaitPanel()
        Dim NewPanel As New conWaitPanel
        NewPanel.Name = "WaitPanel"
        With NewPanel
            ' Filling the whole control lets the panel cover the grids while it is in front, until
            ' HideWaitPanel hides it.
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(NewPanel)
    End Sub

    Private Sub ShowWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing
        ' Found by the name set in AddWaitPanel, so this must run after AddWaitPanel.
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.BringToFront()
    End Sub

    Protected Sub HideWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.Hide()
    End Sub

    Private Sub GetReportTaxesYear()
        Dim NewSearch As New SearchClass
        ' If no work UID is returned, no search is sent and the wait panel stays visible.
        NewSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewSearch.WorkUID) Then
            NewSearch.CustomSearch = "Reports"
            Dim TempList As New List(Of String)
            TempList.Add("[ReportTaxesYear]")
            TempList.Add(CurrentYear)
            ' The parameter list is the report tag followed by the year, encoded into one string.
            NewSearch.CustomSearchParameter = General.EncodeMessage(TempList)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", NewSearch, Me, ObjDelegate_GotSearchInvoicesYearResultDelegate)
        End If
    End Sub

    ' Results from the DB are put into a collection rather than just 1 value because
    ' of the asynchronous nature of the calls, so different results may come out of
    ' order that they were called
    Delegate Sub Delegate_GotSearchInvoicesYearResultDelegate(ByRef TempData As Collection)
    Protected Overridable Sub GotSearchInvoicesYearResultDelegate(ByRef TempData As Object)
        ' Sales grids take their tax columns from "TaxNames", and purchase grids from
        ' "PurchasesTaxNames".
        FillGrid(gridSales, TempData("Data")("SalesReport"), TempData("Data")("TaxNames"), False)
        FillGrid(gridSalesQuarters, TempData("Data")("QuarterSalesReport"), TempData("Data")("TaxNames"), True)
        FillGrid(gridPurchases, TempData("Data")("PurchasesReport"), TempData("Data")("PurchasesTaxNames"), False)
        FillGrid(gridPurchasesQuarter, TempData("Data")("QuarterPurchasesReport"), TempData("Data")("PurchasesTaxNames"), True)
        ' Total rows are added only after every grid has been filled with its data rows.
        gridSales.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")
        gridSalesQuarters.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")
        gridPurchases.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")
        gridPurchasesQuarter.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")

        gridSales.AllowSort = False
        gridSalesQuarters.AllowSort = False
        gridPurchases.AllowSort = False
        gridPurchasesQuarter.AllowSort = False

        gridSales.Refresh()
        gridPurchases.Refresh()
        ' Copies the first column width from the refreshed monthly grids, so each quarterly grid's
        ' first column matches its monthly grid.
        gridSalesQuarters.Columns(0).Width = gridSales.Columns(0).Width
        gridPurchasesQuarter.Columns(0).Width = gridPurchases.Columns(0).Width

        HideWaitPanel()
    End Sub

    Protected Sub FillGrid(ByRef TempGrid As DBGrid, ByRef TempData As Dictionary(Of Integer, Dictionary(Of String, Decimal)), ByVal TempTaxNames As List(Of String), ByVal TempQuarterReport As Boolean)
        Dim XX As Integer
        Dim TempDictionary As New Dictionary(Of Integer, Dictionary(Of String, Decimal))
        TempDictionary = TempData
        Dim MaxX As Integer
        ' Clearing the rows and the previously added columns lets a refill avoid duplicating tax
        ' columns.
        TempGrid.RowCount = 0
        TempGrid.RemoveAddedColumns()
        Dim TempTaxName As String

        Dim TempColIndex As Integer
        For Each TempTaxName In TempTaxNames
            TempColIndex = -1
            ' Each tax column is inserted at colTotal's current index, pushing colTotal right, so
            ' taxes keep list order; e.g. ["A","B"] gives A, B, then Total.
            TempColIndex = TempGrid.FindColumnByName("colTotal")
            TempGrid.InsertTextColumn(TempColIndex, TempTaxName, "", "", DataGridViewContentAlignment.MiddleRight, "Tax:" & TempTaxName)
            TempGrid.Columns(TempColIndex).DefaultCellStyle.Format = "N2"
            TempGrid.Columns(TempColIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
        ' Keys 1 to MaxX must all exist in TempData, otherwise the lookup on the next lines
        ' throws.
        If TempQuarterReport Then
            MaxX = 4
        Else
            MaxX = 12
        End If
        For XX = 1 To MaxX
            Dim TempValues As Dictionary(Of String, Decimal) = TempDictionary(XX)
            TempGrid.Rows.Add(1)
            If TempQuarterReport Then
                ' Rows are added one at a time to an emptied grid, so period XX sits at row XX-1;
                ' e.g. XX=3 is row 2 and shows "Q3".
                TempGrid(TempGrid.FindColumnByName("colQuarterName"), XX - 1).Value = "Q" & XX.ToString
            Else
                TempGrid(TempGrid.FindColumnByName("colMonthName"), XX - 1).Value = Prg.Language.Translate(MonthName(XX))
            End If
            ' "SubTotal" and "Total" must exist for every period; zero amounts leave the cell
            ' blank instead of showing 0.00.
            If TempValues("SubTotal") <> 0 Then
                TempGrid(TempGrid.FindColumnByName("colTotalBeforeTaxes"), XX - 1).Value = TempValues("SubTotal")
            End If
            If TempValues("Total") <> 0 Then
                TempGrid(TempGrid.FindColumnByName("colTotal"), XX - 1).Value = TempValues("Total")
            End If

            For Each TempTaxName In TempTaxNames
                ' A tax missing for a period leaves its cell blank rather than failing.
                If TempValues.ContainsKey("Tax:" & TempTaxName) Then
                    TempGrid(TempGrid.FindColumnByName("Tax:" & TempTaxName), XX - 1).Value = TempValues("Tax:" & TempTaxName)
                End If
            Next
        Next

    End Sub

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempYear As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent
        CurrentYear = TempYear
    End Sub

    ''' <summary>
    ''' Loading the control is what starts Initialise, and with it the report request.
    ''' </summary>
    Private Sub tabPageWebStatsAgentActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Initialise()
    End Sub
End Class
