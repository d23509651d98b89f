' Loads an inventory report for one year in the background and shows it in a grid with formatted
' totals. On the first Load, Initialise adds a full-size wait panel, hides every other control,
' and sends a "Reports" search; the result handler fills the grid and totals and then hides the
' wait panel again. Buttons in the grid open a product, add it to the basket or invoice, or drop
' its row, and a save button writes selected columns to a tab-separated file. When the owning tab
' is removed, the control unhooks its handlers, saves its split positions and disposes itself.
Imports DBClasses

Public Class tabReportsInventoryYear
    ''' <summary>
    ''' Guards Initialise so the wait panel is added and the report requested only once, even if
    ''' Initialise is called directly and Load fires later.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    'Different places this control may be called from:
    Private TabPageParent As TabPage = Nothing
    ''' <summary>
    ''' Declared WithEvents so Close can handle RemovedTab; when left Nothing, the control never
    ''' receives the event and never closes itself.
    ''' </summary>
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    'Variables
    Private CurrentDate As String
    ''' <summary>
    ''' Sent unchanged as the second element of the encoded search parameter.
    ''' </summary>
    Public CurrentYear As String = ""

#Region "Initialise"
    ''' <summary>
    ''' TempYear is ByRef, but its value is only copied into CurrentYear.
    ''' </summary>
    Public Sub New(Optional TempTabPageParent As TabPage = Nothing, Optional TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempYear As String = "")
        ' This call is required by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent
        CurrentYear = TempYear
    End Sub

    Private Sub tabReportsInventoryYear_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Initialise()
    End Sub
    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            ' AddWaitPanel must run first, because ShowWaitPanel and HideWaitPanel look the panel
            ' up by the name "WaitPanel".
            AddWaitPanel()
            ShowWaitPanel()
            GetReportInventoryYear()
        End If
    End Sub
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub
    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' RemovedTab fires for every tab removed from the shared tab control, so the tag
        ' comparison makes only the control whose own tab was closed tear itself down. Handlers
        ' are removed and split positions saved before Dispose, while the child controls still
        ' exist.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then
            'Remove monitors
            EventMonitorClass.RemoveMonitors(Me)

            'Handles
            UI.RemoveSplitContainerHandler(Me)

            'Save splitcontainers
            General.SaveControlSplitPositions(Me)

            'Dispose
            Me.Dispose()
        End If
    End Sub
#End Region

#Region "WaitPanel"
    Private Sub AddWaitPanel()
        Dim TempWaitPanel As New conWaitPanel
        TempWaitPanel.Name = "WaitPanel"
        With TempWaitPanel
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(TempWaitPanel)
    End Sub
    Private Sub ShowWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        ' HideControls acts on the whole Controls collection, the wait panel included, so the
        ' panel is made visible again afterwards.
        General.HideControls(Me.Controls)
        WaitPanel.Visible = True
        WaitPanel.BringToFront()
    End Sub
    Private Sub HideWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.Hide()
        ' ShowControls also covers the wait panel, which is why it is hidden once more after this
        ' call.
        General.ShowControls(Me.Controls)
        WaitPanel.Hide()
    End Sub
#End Region

#Region "Load Report"
    ''' <summary>
    ''' A single delegate instance is kept as a field and handed to each search as its result
    ''' callback.
    ''' </summary>
    Private ObjDelegate_GotSearchInventoryYearResultDelegate As New Delegate_GotSearchInventoryYearResultDelegate(AddressOf GotSearchInventoryYearResultDelegate)

    Private Sub GetReportInventoryYear()
        Dim TempSearch As New SearchClass
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        ' If no WorkUID is returned, no search is sent and the wait panel stays in front.
        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.CustomSearch = "Reports"
            Dim TempList As New List(Of String)
            TempList.Add("[ReportInventoryYear]")
            TempList.Add(CurrentYear)
            TempSearch.CustomSearchParameter = General.EncodeMessage(TempList)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotSearchInventoryYearResultDelegate)
        End If
    End Sub
    Public Delegate Sub Delegate_GotSearchInventoryYearResultDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' TempData must hold "Data", which contains an "InStockProducts" dictionary of row
    ''' dictionaries plus the total values read below.
    ''' </summary>
    Private Sub GotSearchInventoryYearResultDelegate(ByRef TempData As Object)
        'Reference
        Dim InStockProducts As Dictionary(Of String, Dictionary(Of String, Object)) = TempData("Data")("InStockProducts")

        'Create the collection to put values into
        Dim RowsData As New List(Of Collection)
        ' Each row dictionary is copied into a Collection keyed by column name for FillGrid; if a
        ' row lacks any of these keys, the lookup throws.
        For Each kvpRow As KeyValuePair(Of String, Dictionary(Of String, Object)) In InStockProducts
            Dim dciRow As Dictionary(Of String, Object) = kvpRow.Value
            Dim TempCollection As New Collection
            With TempCollection
                .Add(dciRow("WorkUID"), "WorkUID")
                .Add(dciRow("Name"), "Name")
                .Add(dciRow("Cost"), "Cost")
                .Add(dciRow("TotalInStock"), "TotalInStock")
                .Add(dciRow("SellValue"), "SellValue")
                .Add(dciRow("Price.Price"), "Price.Price")
                .Add(dciRow("Profit"), "Profit")
                .Add(dciRow("ID"), "ID")
            End With
            RowsData.Add(TempCollection)
        Next

        'Show totals
        tTotalItems.Text = Format(TempData("Data")("TotalInStock"), "#,###,##0")
        tTotalDamagedItems.Text = Format(TempData("Data")("TotalItemsDamaged"), "#,###,##0")
        ' Money totals always show two decimals, so 1234.5 shows as "$ 1,234.50".
        tTotalCost.Text = Format(TempData("Data")("TotalCost"), "$ #,###,##0.00")
        tTotalSellValue.Text = Format(TempData("Data")("TotalSellValue"), "$ #,###,##0.00")

        'Sort Data
        gridResults.FillGrid(RowsData, "", True)

        'Finshed. Hide wait panel
        HideWaitPanel()
    End Sub
#End Region

#Region "Save"
    Private Sub bSaveResultsAsDelimited_Click(sender As System.Object, e As System.EventArgs) Handles bSaveResultsAsDelimited.Click
        Dim FileBrowserDialog As New SaveFileDialog
        With FileBrowserDialog
            .AddExtension = True
            .CheckFileExists = False
            .CheckPathExists = True
            .DefaultExt = "csv"
            .Filter = "(*.csv)|*.csv"
            .OverwritePrompt = True
            .Title = Prg.Language.Translate("Export to Tab delimited file")
            .ShowDialog()
        End With

        ' Cancelling the dialog leaves FileName empty, so nothing is written.
        If Not FileBrowserDialog.FileName = "" Then
            'Save the results are a delimited file
            Dim TempAllRows As List(Of List(Of String)) = gridResults.GetData({"Name", "colCost", "colSellValue"})
            Dim TempValue As New List(Of String)

            'Set value to the explanation and category gumf for the headers
            TempValue = General.ConvertToDelimited(TempAllRows, vbTab)
            General.SaveListToANSIFile(FileBrowserDialog.FileName, TempValue, "")
        End If
    End Sub
#End Region

#Region "GridResults"
    ''' <summary>
    ''' TempWorkUID identifies the product in the clicked row; "colClose" removes only the grid's
    ''' current row and does not change the stored data.
    ''' </summary>
    Private Sub GridResultsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowProduct(TempWorkUID, True)
            Case "colAddToBasket"
                ' Basket entries are checked by the WorkUID as a string, so a product already in
                ' the basket is not added a second time, but the confirmation form is shown either
                ' way.
                If Not Prg.DB.Basket.Contains(TempWorkUID.ToString) Then
                    Prg.DB.AddItemToBasket(0, True, TempWorkUID)
                    Dim TempAddedToBasket As New fAddedToBasket
                    TempAddedToBasket.Show()
                Else
                    Dim TempBasket As New fAddedToBasket
                    TempBasket.Show()
                End If
            Case "colAddToInvoice"
                UI.UIAddProductToInvoice(TempWorkUID)
            Case "colClose"
                gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select
    End Sub
    Private Sub GridResultsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String) Handles gridResults.ButtonClicked
    End Sub
#End Region
End Class
