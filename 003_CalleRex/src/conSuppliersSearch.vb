' Searches suppliers and shows the results in a grid. Clicking the get-all button builds a request
' for five supplier properties, obtains a fresh work UID, and passes the search to Prg.DB with a
' delegate that later receives the result collection. That delegate shows the result count and
' fills the grid, while the grid's progress events drive the progress bar. Buttons inside the grid
' rows either open the supplier or drop the row.
Imports StatementBuilderBP
Imports DBClasses
Public Class conSuppliersSearch
    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    Public Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' This instance is passed to Prg.DB.Search together with Me, so results come back through
    ''' GotSearchResultDelegate.
    ''' </summary>
    Dim ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf GotSearchResultDelegate)
    Private Sub GotSearchResultDelegate(ByRef TempData As Object)
        ' TempData!Data is a late-bound lookup of the "Data" key, and its Count becomes the total
        ' shown.
        lTotalItemsFound.Text = TempData!Data.Count
        ' Turn the wait Cursor on while loading
        Dim CurCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        ' Fill the grid
        gridResults.Visible = False
        Application.DoEvents()
        gridResults.FillGrid(TempData!Data, "", True)
        gridResults.Visible = True
        ' Return the cursor
        Me.Cursor = CurCursor
    End Sub
    Private Sub FillingGrid(ByVal TempPercent As Integer) Handles gridResults.FillingGrid
        progressFillGrid.Value = TempPercent
    End Sub

    Private Sub conProductsSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EditModeChanged(Prg.EditMode)
        lTotalItemsFound.Text = "0"
    End Sub
    Private Sub bGetAll_Click(sender As Object, e As EventArgs) Handles bGetAll.Click
        ' Search for all suppliers
        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("DateCreated")
        TempSearch.PropertiesToGet.Add("DateModified")
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        ' The search is only sent when a work UID was obtained; otherwise the click does nothing.
        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.SearchFilters.Add(New SearchFilterGetAllObjects)
            ' The first argument is the business's WorkUID, while the newly requested UID travels
            ' inside TempSearch.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "Suppliers", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)
        End If
    End Sub


    Private Sub GridResultsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowSupplier(TempWorkUID, True)
            Case "colClose"
                ' The row is removed only from the displayed grid.
                Me.gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select
    End Sub

End Class
