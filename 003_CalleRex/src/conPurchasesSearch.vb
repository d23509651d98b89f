' Lets the user choose a year, and optionally a month, for purchase invoices, then asks the
' database layer for a purchases search and shows the results in a grid. Initialise runs once: it
' sets the chosen date to the current year and month and loads the year list, and picking a year
' then loads that year's months. The chosen year and month live in CurrentYear and CurrentMonth,
' which the set buttons change and bGetAll_Click sends as search parameters. Results return
' through a delegate that fills the grid, and grid events report fill progress and handle row
' buttons.
Option Explicit On

Imports DBClasses

Public Class conPurchasesSearch


#Region "Initialisation"
    ''' <summary>
    ''' Guards Initialise so that calls after the first do nothing.
    ''' </summary>
    Private Initialized As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public CurrentWebSite As WebSiteClass = Nothing
#End Region

    ''' <summary>
    ''' An empty string means nothing is chosen for this part; the label shows stars for it and the
    ''' empty value is still sent as a search parameter.
    ''' </summary>
    Private CurrentYear = ""
    Private CurrentMonth = ""

    Public Sub Initialise()
        If Not Initialized = True Then
            Initialized = True

            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)

            ' Format pads the parts, so month 3 becomes "03", matching the two-digit month shown
            ' in the label.
            SetCurrentDate(Format(Now.Year, "0000"), Format(Now.Month, "00"))

            GetYears()


        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    ''' <summary>
    ''' An empty year shows "**** / **" even when a month is stored, and an empty month with a year
    ''' shows the year followed by " / **".
    ''' </summary>
    Private Sub SetCurrentDate(ByVal TempYear As String, ByVal TempMonth As String)
        CurrentYear = TempYear
        CurrentMonth = TempMonth

        If CurrentYear = "" Then
            lCurrentDate.Text = "**** / **"
        ElseIf CurrentMonth = "" Then
            lCurrentDate.Text = CurrentYear + " / **"
        Else
            lCurrentDate.Text = CurrentYear + " / " + CurrentMonth
        End If

    End Sub

    Private Sub GetYears()
        Dim TempList As New List(Of String)
        TempList = DirectCast(Prg.DB.RequestPurchasesData("[GetYears]", ""), List(Of String))
        ' The years go through General.InverseList before filling comboYears, so they appear in
        ' the order that call returns.
        TempList = General.InverseList(TempList)
        General.FillListBoxWithList(TempList, comboYears, True)
    End Sub

    Private Sub GetMonths(ByVal TempYear As String)
        Dim TempList As New List(Of String)
        TempList = DirectCast(Prg.DB.RequestPurchasesData("[GetMonths]", TempYear), List(Of String))
        General.FillListBoxWithList(TempList, comboMonths, True)
    End Sub

#Region "Data"

#Region "Purchases search"

    Public Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' Reached through ObjDelegate_GotSearchResultDelegate, which bGetAll_Click hands to
    ''' Prg.DB.Search. TempData must hold a "Data" entry of invoice collections, and its count
    ''' becomes the items-found label.
    ''' </summary>
    Private Sub GotSearchResultDelegate(ByRef TempData As Object)

        lTotalItemsFound.Text = TempData("Data").Count

        'Get all the different tax descriptions
        Dim TempList As New List(Of String)
        For Each TempInvoice As Collection In TempData("Data")
            Dim x As Integer = 1
            While TempInvoice.Contains(">TaxDesc" & x.ToString)
                Dim TempDesc As String = CStr(TempInvoice(">TaxDesc" & x.ToString))
                If TempList.Contains(TempDesc) = False Then
                    TempList.Add(TempDesc)
                End If
                x += 1
            End While
        Next

        ' The cursor is saved first so it can be restored after the fill. Hiding the grid and
        ' calling DoEvents lets the hide take effect before FillGrid runs.
        Dim TempCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        gridResults.Visible = False
        Application.DoEvents()

        gridResults.FillGrid(TempData("Data"))

        gridResults.Visible = True
        Me.Cursor = TempCursor

    End Sub


#Region "Data | grid"

    ''' <summary>
    ''' gridResults raises this with a percentage while FillGrid runs, and the value drives
    ''' progressFillGrid.
    ''' </summary>
    Private Sub FillingGridInvoicesYear(ByVal TempPercent As Integer) Handles gridResults.FillingGrid
        progressFillGrid.Value = TempPercent
    End Sub

#End Region

#End Region

#End Region

#Region "Filter Controls"

    Private Sub conPurchasesSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bSetYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetYear.Click

        ' Replaces only the year and keeps the stored month.
        SetCurrentDate(CStr(comboYears.SelectedItem), CStr(CurrentMonth))

    End Sub

    Private Sub bSetMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetYearAndMonth.Click

        ' Keeps the stored year and replaces only the month.
        SetCurrentDate(CStr(CurrentYear), CStr(comboMonths.SelectedItem))

    End Sub

    Private Sub bAllYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAllYears.Click

        ' Clears both parts, so the next search sends empty year and month.
        SetCurrentDate("", "")

    End Sub

    ''' <summary>
    ''' Kept in a field so every search passes the same delegate instance.
    ''' </summary>
    Private ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf GotSearchResultDelegate)
    Private Sub bGetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetAll.Click
        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("Category")
        TempSearch.PropertiesToGet.Add("InvoiceDateYMD")
        TempSearch.PropertiesToGet.Add("InvoiceNumber")
        TempSearch.PropertiesToGet.Add("Amount")
        TempSearch.PropertiesToGet.Add("ShippingHandling")
        TempSearch.PropertiesToGet.Add("OtherFees")
        TempSearch.PropertiesToGet.Add("SupplierName")
        TempSearch.PropertiesToGet.Add("FileNames")
        TempSearch.PropertiesToGet.Add("Notes")
        ' Requests one new work ID and converts it to Long for this search.
        TempSearch.WorkUID = CLng(Prg.DB.RequestNewWorkUIDs(1))
        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.CustomSearch = "Purchases"
            Dim TempParameters As New List(Of String)
            ' Parameter order is the search name, then the year, the month and a fixed "00".
            ' General.EncodeMessage packs them into one string.
            TempParameters.Add("Search purchases by date")
            TempParameters.Add(CStr(CurrentYear))
            TempParameters.Add(CStr(CurrentMonth))
            TempParameters.Add("00")
            TempSearch.CustomSearchParameter = CStr(General.EncodeMessage(TempParameters))
            ' Passing the form and the delegate lets the search hand its result back to
            ' GotSearchResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)
        End If
    End Sub


#Region " Controls "

    Private Sub comboYears_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboYears.SelectedIndexChanged
        Dim TempYear As String = CStr(comboYears.SelectedItem)
        ' Selecting a year only reloads comboMonths; CurrentYear stays unchanged until bSetYear is
        ' clicked.
        GetMonths(TempYear)
    End Sub

#End Region

#End Region

#Region "Grid"

    Private Sub gridResultsYearInvoicesButtonClicked(ByVal TempWorkUID As String, ByVal TempColName As String) Handles gridResults.ButtonClicked
        ' Rows whose ID is "Total" ignore button clicks. colShow opens the purchase, and colClose
        ' removes the current row from the grid only.
        If Not TempWorkUID = "Total" Then
            Select Case TempColName
                Case "colShow"
                    UI.UIShowPurchase(TempWorkUID)
                Case "colClose"
                    gridResults.Rows.Remove(gridResults.CurrentRow)
            End Select
        End If
    End Sub

#End Region

End Class
