' A user control that lets the user pick a year and, optionally, a month, then searches invoices
' for that period and lists them in a grid with one extra column per tax. Initialise shows today's
' year and month as the current period and fills the year list. Picking a year loads its months,
' and the buttons copy the combo choices into CurrentYear and CurrentMonth. bGetAll_Click sends a
' search built from those two values to Prg.DB along with a delegate.
' GotSearchInvoicesYearResultDelegate then adds the tax columns and fills the grid.
Option Explicit On

Public Class conInvoicesSearch

    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public CurrentWebSite As DBClasses.WebSiteClass = Nothing

    ''' <summary>
    ''' These hold strings despite the Object type. An empty string is shown as asterisks, and
    ''' bAllYears sets both to empty.
    ''' </summary>
    Private CurrentYear As Object = ""
    Private CurrentMonth As Object = ""

    Public Sub Initialise()
        ' The flag makes every call after the first do nothing, so the date and year list are set
        ' only once per instance.
        If Me.Initialized = True Then Exit Sub
        Me.Initialized = True

        Me.lTotalItemsFound.Text = "0"

        SetAccessUI(Prg.CurrentSalesRep.Access)
        EditModeChanged(Prg.EditMode)

        ' The formats zero-pad the values, so month 3 becomes "03" and the year is always four
        ' digits.
        Me.SetCurrentDate(Format(Now.Year, "0000"), Format(Now.Month, "00"))
        GetYears()

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
    End Sub

    Private Sub SetCurrentDate(ByVal TempYear As String, ByVal TempMonth As String)
        Me.CurrentYear = TempYear
        Me.CurrentMonth = TempMonth
        ' The year is tested first, so an empty year shows "**** / **" even when a month is still
        ' stored.
        If Me.CurrentYear = "" Then
            Me.lCurrentDate.Text = "**** / **"
        ElseIf Me.CurrentMonth = "" Then
            Me.lCurrentDate.Text = Me.CurrentYear + " / **"
        Else
            Me.lCurrentDate.Text = Me.CurrentYear + " / " + Me.CurrentMonth
        End If
    End Sub

    Private Sub GetYears()
        Dim TempData As New List(Of String)
        TempData = CType(Prg.DB.RequestInvoicesData("[GetYears]", ""), List(Of String))
        TempData = General.InverseList(TempData)
        General.FillListBoxWithList(TempData, Me.comboYears, True)
    End Sub

    Private Sub GetMonths(ByVal TempYear As String)
        Dim TempData As New List(Of String)
        TempData = CType(Prg.DB.RequestInvoicesData("[GetMonths]", TempYear), List(Of String))
        General.FillListBoxWithList(TempData, Me.comboMonths, True)
    End Sub

    Private Sub conInvoicesSearch_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bSetYear_Click(sender As System.Object, e As System.EventArgs) Handles bSetYear.Click
        ' The stored month is kept, so picking a new year leaves any earlier month in place.
        SetCurrentDate(CType(Me.comboYears.SelectedItem, String), CType(Me.CurrentMonth, String))
    End Sub

    Private Sub bSetMonth_Click(sender As System.Object, e As System.EventArgs) Handles bSetYearAndMonth.Click
        SetCurrentDate(CType(Me.comboYears.SelectedItem, String), CType(Me.comboMonths.SelectedItem, String))
    End Sub

    Private Sub bAllYears_Click(sender As System.Object, e As System.EventArgs) Handles bAllYears.Click
        SetCurrentDate("", "")
    End Sub

    Private Sub bGetAll_Click(sender As System.Object, e As System.EventArgs) Handles bGetAll.Click

        Dim TempSearch As New DBClasses.SearchClass

        With TempSearch

            .PropertiesToGet.Add("InvoiceNumber")
            .PropertiesToGet.Add("InvoiceDateYMD")
            .PropertiesToGet.Add("TotalBeforeTaxes")
            .PropertiesToGet.Add("Total")
            .PropertiesToGet.Add("Profit")
            .PropertiesToGet.Add("ProfitPercentage")
            .PropertiesToGet.Add("CustomerName")
            .PropertiesToGet.Add("SellerName")
            .PropertiesToGet.Add("ShippingInfos.ShippingHandling")

            .WorkUID = Prg.DB.RequestNewWorkUIDs(1)
            ' If no work UID is returned, nothing is searched and the grid is left unchanged.
            If IsNothing(.WorkUID) Then Exit Sub

            .CustomSearch = "Invoices"

            ' The order of these entries (a text label, year, month, then "00") is what
            ' EncodeMessage packs into the single parameter string.
            Dim TempList As New List(Of String)
            TempList.Add("Search invoices by date")
            TempList.Add(CType(Me.CurrentYear, String))
            TempList.Add(CType(Me.CurrentMonth, String))
            TempList.Add("00")

            .CustomSearchParameter = General.EncodeMessage(TempList)

            ' The results come back through ObjDelegate_GotSearchInvoicesYearResultDelegate, which
            ' calls GotSearchInvoicesYearResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, Me.ObjDelegate_GotSearchInvoicesYearResultDelegate)

        End With

    End Sub

    Private Sub comboYears_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboYears.SelectedIndexChanged
        Dim TempYear As String = CStr(Me.comboYears.SelectedItem)
        GetMonths(TempYear)
    End Sub

    Delegate Sub Delegate_GotSearchInvoicesYearResultDelegate(ByRef TempData As Collection)

    Private ObjDelegate_GotSearchInvoicesYearResultDelegate As New Delegate_GotSearchInvoicesYearResultDelegate(AddressOf GotSearchInvoicesYearResultDelegate)

    ''' <summary>
    ''' The argument is read late-bound: it must have a "Data" entry whose items are Collections.
    ''' </summary>
    Private Sub GotSearchInvoicesYearResultDelegate(ByRef TempData As Object)

        Me.lTotalItemsFound.Text = CType(TempData("Data").Count, String)

        Dim TaxList As New List(Of String)
        ' This gathers distinct tax descriptions in first-seen order. Keys are read from 1 upward
        ' and stop at the first missing number, so an item with TaxDesc1 and TaxDesc3 but no
        ' TaxDesc2 adds only the first.
        For Each TempItem As Collection In CType(TempData("Data"), IEnumerable)
            Dim TempTaxNumber As Integer = 1
            While TempItem.Contains(">TaxDesc" + TempTaxNumber.ToString) = True
                Dim TempTax As String = CType(TempItem(">TaxDesc" + TempTaxNumber.ToString), String)
                If TaxList.Contains(TempTax) = False Then TaxList.Add(TempTax)
                TempTaxNumber += 1
            End While
        Next

        ' Tax columns from the previous search are removed first, so repeated searches do not
        ' stack duplicate columns.
        Me.gridResults.RemoveAddedColumns()

        Dim TempCount As Integer = 0
        Dim Index As Integer = Me.gridResults.FindColumnByName("colTotal2")

        For Each TempTax As String In TaxList
            Dim TempColumn As System.Windows.Forms.DataGridViewTextBoxColumn = Nothing
            ' The columns take consecutive positions starting at colTotal2's index, so with index
            ' 5 and two taxes they go to 5 and 6. Each is bound to ">TaxAmount:" plus the
            ' description.
            TempColumn = Me.gridResults.InsertTextColumn(Index + TempCount, TempTax, ">TaxAmount:" + TempTax, "Single", DataGridViewContentAlignment.MiddleRight, "")
            TempColumn.DefaultCellStyle.Format = "N2"
            TempCount += 1
        Next

        Dim TempCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        ' The grid is hidden while it fills, and DoEvents lets the hidden grid and wait cursor
        ' paint before the fill starts.
        Me.gridResults.Visible = False
        Application.DoEvents()
        Me.gridResults.FillGrid(TempData("Data"), "", True)
        Me.gridResults.Visible = True

        Me.Cursor = TempCursor

    End Sub

    Private Sub FillingGridInvoicesYear(ByVal TempPercent As Integer) Handles gridResults.FillingGrid
        ' The grid raises FillingGrid with a percentage, which is fed straight to the progress
        ' bar.
        Me.progressFillGrid.Value = TempPercent
    End Sub

    Private Sub gridResultsYearInvoicesButtonClicked(ByVal TempWorkUID As String, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowInvoice(TempWorkUID)
            Case "colClose"
                ' Close removes only the current grid row; the invoice itself is not touched.
                Me.gridResults.Rows.Remove(Me.gridResults.CurrentRow)
        End Select
    End Sub

End Class
