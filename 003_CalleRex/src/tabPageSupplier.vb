''' <summary>
''' A tab page that shows one supplier's details and tax names, keeps them current through database
''' change notifications, opens an editor for the supplier and lists its purchases in a grid. The
''' constructor stores the parent tab, the owning tab control and the supplier, then registers a
''' modified-object monitor keyed on the supplier's WorkUID; ModifiedObjectDelegate swaps in the new
''' supplier and redraws. The invoices button sends a search whose results return through
''' GotSearchResultDelegate into gridResults. Close unhooks everything when the owning tab control
''' removes the tab whose tag equals the supplier ID.
''' </summary>
Public Class tabPageSupplier

#Region "Variables"

    'UI
    Private Initialised As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on DB and UI events are wired; setting these to
    ''' Nothing in Close also detaches those handlers.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    'Tab info
    Private TabPageParent As TabPage = Nothing
    ''' <summary>
    ''' WithEvents so Close hears RemovedTab; it is only assigned when the constructor receives a
    ''' supplier.
    ''' </summary>
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    'Data
    Private CurrentSupplier As DBClasses.SupplierClass

    'Events
    Public Event ObjectEditClicked(ByVal TempObject As Object)

    'Delegates
    Public Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Collection)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

    ''' <summary>
    ''' Held in fields so the same delegate instances are handed to the event monitor and to the
    ''' search request.
    ''' </summary>
    Private ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf GotSearchResultDelegate)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

#End Region

#Region "Functions"

    Public Sub Initialise()

        ' The flag makes registration happen once; CurrentSupplier must already be set, which the
        ' constructor ensures before calling.
        If Initialised = False Then

            Initialised = True

            'Who to send updates to
            EventMonitorClass.RemoveMonitors(Me, "Supplier" & CurrentSupplier.WorkUID.ToString, False)
            ' Removing first prevents a second monitor for the same key, e.g. WorkUID 42 gives the
            ' key "Supplier42".
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentSupplier.WorkUID, "Supplier" & CurrentSupplier.WorkUID.ToString(), True)

        End If

    End Sub

    Public Sub ShowSupplier()

        ' Fills the page's text controls from the supplier, then the tax names list box from the
        ' supplier's TaxNames.
        General.FillTextControlsWithDataByTag(Me, CurrentSupplier)
        General.FillListBoxWithList(CurrentSupplier.TaxNames, listTaxNames, False)

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab

        ' RemovedTab is raised for every closed tab, so only the tab tagged with this supplier's
        ' ID triggers teardown.
        If TempTabTag = CurrentSupplier.ID Then

            ' Monitors, split handlers and split positions are handled before Dispose, while the
            ' page and its controls still exist.
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            General.SaveControlSplitPositions(Me)
            TabPageParentParent = Nothing
            DB = Nothing
            UI = Nothing
            Me.Dispose()

        End If

    End Sub

    Private Sub GotSearchResultDelegate(ByRef TempData As Object)

        ' TempData("Data") holds one Collection per result row; its count is the number of items
        ' found.
        lTotalItemsFound.Text = TempData("Data").Count

        Dim tempString As String
        Dim tempCounter As Integer
        Dim oldCursor As Cursor
        Dim InvoicesYear As Collection
        Dim TaxesList As New List(Of String)

        'Find the number of different taxes

        For Each InvoicesYear In TempData("Data")

            ' Tax descriptions are keyed ">TaxDesc1", ">TaxDesc2" and so on; the scan stops at the
            ' first missing index, so a row with TaxDesc1 and TaxDesc3 but no TaxDesc2 yields only
            ' the first.
            tempCounter = 1
            While InvoicesYear.Contains(">TaxDesc" & tempCounter.ToString)

                tempString = InvoicesYear(">TaxDesc" & tempCounter.ToString)
                If TaxesList.Contains(tempString) = False Then

                    TaxesList.Add(tempString)

                End If

                tempCounter = tempCounter + 1

            End While

        Next

        'Display data
        oldCursor = Cursor
        ' Hiding the grid and pumping messages lets the wait cursor appear before the possibly
        ' long fill.
        Cursor = Cursors.WaitCursor
        gridResults.Visible = False
        Application.DoEvents()
        gridResults.FillGrid(TempData("Data"), "", True)
        gridResults.Visible = True
        Me.Cursor = oldCursor

    End Sub

    Private Sub FillingGridInvoicesYear(ByVal TempPercent As Integer) Handles gridResults.FillingGrid

        ' Receives the fill percentage raised by the grid while FillGrid runs.
        progressFillGrid.Value = TempPercent

    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

        'Process
        Select Case TempObjectName

            ' Matched by type name, and TempData is assigned straight to CurrentSupplier, so it
            ' must be a SupplierClass.
            Case "DBClasses.SupplierClass"
                CurrentSupplier = TempData

                'Update display
                Me.ShowSupplier()

        End Select

    End Sub

    Private Sub ControlEditClickedHandler(ByVal TempObjectOrWorkUID As Object)

        ' The editor is added to this page's parent controls, beside the page rather than inside
        ' it.
        Me.ProcessEdit(TempObjectOrWorkUID, Nothing, Me, Me.Parent.Controls)

    End Sub

    Private Sub ProcessEdit(ByRef TempObjectOrWorkUID As Object, ByRef TempButton As Object, ByRef TempOldControl As Control, ByRef TempControlToAddTo As Object)

        Dim temppage As conEditorContainer = Nothing
        Dim temperror As UIClass.eEditError

        'Open page
        temppage = UI.StartEdit(TempObjectOrWorkUID, TempButton, TempOldControl, temperror)
        If Not IsNothing(temppage) Then

            'Add control
            TempControlToAddTo.Add(temppage)
            temppage.BringToFront()

        Else

            Me.ProcessEditError(temperror)

        End If

    End Sub

    Private Sub ProcessEditError(ByVal TempError As UIClass.eEditError)

        'Process error
        Select Case TempError

            Case UIClass.eEditError.CouldNotLockItem
                MsgBox(Prg.Language.Translate("Could not lock item."))

            Case UIClass.eEditError.BDRequestError
                Prg.ErrorManager.AddError("tabPageSupplier" & "->" & "ProcessEditError: DB request error")

        End Select

    End Sub

#End Region

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempSupplier As DBClasses.SupplierClass = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If IsNothing(TempSupplier) = False Then

            'Save params
            TabPageParent = TempTabPageParent
            TabPageParentParent = TempTabPageParentParent
            CurrentSupplier = TempSupplier

            'Initialises
            Me.Initialise()

        End If

    End Sub

    Private Sub tabPage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Show supplier
        Me.ShowSupplier()

    End Sub

    Private Sub bEditSupplier_Click(sender As System.Object, e As System.EventArgs) Handles bEditSupplier.Click

        'Edit
        Me.ControlEditClickedHandler(CurrentSupplier)

    End Sub

    Private Sub bShowInvoices_Click(sender As System.Object, e As System.EventArgs) Handles bShowInvoices.Click

        Dim TempSearch As New DBClasses.SearchClass

        'Store which properties to search
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("Category")
        TempSearch.PropertiesToGet.Add("InvoiceDateYMD")
        TempSearch.PropertiesToGet.Add("InvoiceNumber")
        TempSearch.PropertiesToGet.Add("Amount")
        TempSearch.PropertiesToGet.Add("ShippingHandling")
        TempSearch.PropertiesToGet.Add("OtherFees")
        TempSearch.PropertiesToGet.Add("SupplierName")
        TempSearch.PropertiesToGet.Add("SupplierID")
        TempSearch.PropertiesToGet.Add("FileNames")
        TempSearch.PropertiesToGet.Add("Notes")

        'Get ID
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        ' The search is only sent when a WorkUID could be obtained for it.
        If IsNothing(TempSearch.WorkUID) = False Then

            'Search
            TempSearch.CustomSearch = "Purchases"
            Dim tempstrings As New List(Of String)

            'Search purchases by supplier
            tempstrings.Add("Search purchases by supplier")
            tempstrings.Add("")
            tempstrings.Add("")
            tempstrings.Add("")
            tempstrings.Add(CurrentSupplier.ID)
            TempSearch.CustomSearchParameter = General.EncodeMessage(tempstrings)
            ' The search answers later through ObjDelegate_GotSearchResultDelegate, which fills
            ' gridResults.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)

        End If

    End Sub

    Private Sub gridResultsYearInvoicesButtonClicked(ByVal TempWorkUID As String, ByVal TempColName As String) Handles gridResults.ButtonClicked

        'Don't do anything if is Total row
        If TempWorkUID = "Total" Then Exit Sub

        Select Case TempColName

            'Show invoice
            Case "colShow"
                Me.UI.UIShowPurchase(TempWorkUID)

            Case "colClose"
                ' Removes only the current row from the grid display.
                gridResults.Rows.Remove(gridResults.CurrentRow)

        End Select

    End Sub

End Class
