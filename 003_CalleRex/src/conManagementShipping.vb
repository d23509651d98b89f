''' <summary>
''' A user control that shows a business's shipping setup: its shipping locations, the taxes of the
''' selected location, and a shipping grid whose rows are decoded from a stored string and then
''' widened with one column per zone. Initialise runs its setup once, binds the location grid and
''' tax combo to the business object, and registers a monitor on the shipping grid. Later changes to
''' that grid come back through ModifiedObjectDelegate, which replaces CurrentShippingGrid and
''' redraws it. The UI's edit mode shows or hides the add buttons and the edit and remove columns,
''' and each removal locks the item before asking for confirmation.
''' </summary>
Public Class conManagementShipping
    ''' <summary>
    ''' Guards Initialise so that a second call does not translate, bind or add monitors again.
    ''' </summary>
    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Event ObjectEditClicked(ByVal TempObject As Object)

    'ShippingLocations
    Private EditWorkUID As Long = 0 'Used for Edit Context Menu Item
    ''' <summary>
    ''' The location whose taxes are shown, marked in the location grid by the disabled bullet icon.
    ''' It is Nothing until a location's show button is clicked, and both adding and removing taxes
    ''' read its WorkUID.
    ''' </summary>
    Private CurrentShippingLocation As ShippingLocationClass = Nothing

    'ShippingGrid
    Private CurrentShippingGrid As ShippingGridClass = Nothing
    ''' <summary>
    ''' The designer's column count, taken before any zone columns exist. Both ShowShippingGrid and
    ''' AddZoneColumns reset the grid to it, so zone columns from an earlier redraw are dropped
    ''' rather than piled up.
    ''' </summary>
    Private ShippingGridOriginalColumnsCount As Integer = 0
    ''' <summary>
    ''' Rebuilt only when GridRowsData is not empty, with each item's WorkUID numbered 1, 2, 3 in
    ''' decode order.
    ''' </summary>
    Private CurrentShippingGridData As List(Of ShippingGridItemClass)

    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True
            Prg.Language.TranslateControls(Me)

            ' Must run before ShowShippingGrid adds zone columns, otherwise the baseline would
            ' include them.
            ShippingGridOriginalColumnsCount = gridShippingGrid.ColumnCount()

            gridShippingLocations.SetObjectToMonitor(Prg.DB.Business.WorkUID, "ShippingLocations")
            comboTaxes.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Taxes", "Name")

            SetAccessUI(Prg.CurrentSalesRep.Access)

            ' CurrentShippingGrid has to be set before AddMonitors, which registers only when it
            ' is not Nothing, and before ShowShippingGrid, which reads its fields.
            CurrentShippingGrid = Prg.DB.Business.ShippingGrid

            AddMonitors()

            ShowShippingGrid()
        End If
    End Sub

    Public Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        ' The remove and edit columns are visible only in edit mode.
        gridShippingLocations.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
        gridShippingLocations.SetColumnsVisibility(TempEnabled, New String() {"colEdit"})

        gridTaxes.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})

        bAddLocation.Visible = TempEnabled
        bAddTax.Visible = TempEnabled
        bShippingGridEdit.Visible = TempEnabled
    End Sub

    Private Sub ShowShippingGrid()
        Dim TempGridRows As List(Of String)
        Dim ZoneValuesAsHeaders As List(Of String)
        Dim GridCount As Long

        'Set to original values
        gridShippingGrid.ColumnCount() = ShippingGridOriginalColumnsCount
        gridShippingGrid.RowCount() = 0

        ' For example, a fee of 1234.5 shows as "$ 1,234.50" and a fee of 0 as "$ 0.00", because
        ' the last digits use 0 placeholders.
        tHandling.Text = Format(CurrentShippingGrid.HandlingFee, "$ #,###,##0.00")

        ' With an empty string the grid is only cleared, and CurrentShippingGridData keeps
        ' whatever it held before.
        If CurrentShippingGrid.GridRowsData <> "" Then
            CurrentShippingGridData = New List(Of ShippingGridItemClass)
            GridCount = 0
            ' The decode has two levels: the outer one gives one string per row, and each row is
            ' decoded again into the value list that LoadFromList consumes.
            TempGridRows = General.DecodeMessage(CurrentShippingGrid.GridRowsData)
            For Each TempGridRow As String In TempGridRows
                Dim TempShippingItem As New ShippingGridItemClass
                GridCount += 1
                TempShippingItem.WorkUID = GridCount
                ZoneValuesAsHeaders = General.DecodeMessage(TempGridRow)
                TempShippingItem.LoadFromList(ZoneValuesAsHeaders)

                CurrentShippingGridData.Add(TempShippingItem)
            Next

            ' The base columns are filled first, and AddZoneColumns then appends the zone columns
            ' after them.
            gridShippingGrid.FillGrid(CurrentShippingGridData, "", True)

            AddZoneColumns()
        Else
            gridShippingGrid.RowCount() = 0
        End If
    End Sub

    Private Sub ShowShippingLocation(ByRef TempShippingLocation As ShippingLocationClass)
        ' Rebinds the tax grid to the chosen location's Taxes list.
        gridTaxes.SetObjectToMonitor(TempShippingLocation.WorkUID, "Taxes")

        ' Restores the previous row's enabled icon before the new row gets the disabled one. On
        ' the first selection there is no previous row.
        If Not IsNothing(CurrentShippingLocation) Then
            'Remove current Bullet
            gridShippingLocations.ChangeIconTo("colShow", gridShippingLocations.FindRow("WorkUID", CurrentShippingLocation.WorkUID, True), fHolder.picZoomShadow.Image)
        End If

        'Set New Bullet
        gridShippingLocations.ChangeIconTo("colShow", gridShippingLocations.FindRow("WorkUID", TempShippingLocation.WorkUID, True), fHolder.picZoomShadowDisabled.Image)

        ' Assigned only after the icon swap, because the swap finds the previous row through this
        ' field.
        CurrentShippingLocation = TempShippingLocation
        groupTaxes.Visible = True
    End Sub

    Private Sub AddZoneColumns()
        Dim TempItemValues As List(Of String)
        Dim ZoneCount As Integer
        Dim ZoneIndex As Integer
        Dim ZoneName As String

        'Set the ZoneValues size to the amount of zones
        ZoneCount = CurrentShippingGrid.ZoneNames.Count
        For Each TempItem As ShippingGridItemClass In CurrentShippingGridData
            TempItem.SetZoneValuesCount(ZoneCount)
        Next

        'First reset to original values
        gridShippingGrid.ColumnCount() = ShippingGridOriginalColumnsCount

        'Set the values to grid
        If CurrentShippingGridData.Count > 0 Then
            For ZoneIndex = 0 To CurrentShippingGrid.ZoneNames.Count - 1 Step 1
                ZoneName = CurrentShippingGrid.ZoneNames(ZoneIndex)
                ' Each zone appends one column. With 3 base columns and zones A and B, the new
                ' columns sit at indices 3 and 4 with headers A and B.
                gridShippingGrid.ColumnCount() = gridShippingGrid.ColumnCount() + 1
                gridShippingGrid.Columns(gridShippingGrid.ColumnCount() - 1).AutoSizeMode() = DataGridViewAutoSizeColumnMode.AllCells
                gridShippingGrid.Columns(gridShippingGrid.ColumnCount() - 1).HeaderText() = ZoneName

                TempItemValues = New List(Of String)
                For Each TempItem As ShippingGridItemClass In CurrentShippingGridData
                    ' Zero shows as a blank cell, so values 0 and 12.5 become "" and "12.5".
                    If TempItem.ZoneValues(ZoneIndex) = Decimal.Zero Then
                        TempItemValues.Add("")
                    Else
                        TempItemValues.Add(TempItem.ZoneValues(ZoneIndex).ToString)
                    End If

                Next
                ' Values go in row order, which matches the order the grid was filled from
                ' CurrentShippingGridData.
                gridShippingGrid.FillColumn(gridShippingGrid.ColumnCount() - 1, TempItemValues, False)
            Next
        End If
    End Sub

    Private Sub AddMonitors()
        ' Clears this control's earlier monitors, so calling AddMonitors again does not register
        ' the callback twice.
        EventMonitorClass.RemoveMonitors(Me)

        If Not IsNothing(CurrentShippingGrid) Then
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentShippingGrid.WorkUID, Me.Name, True)
        End If
    End Sub

    ''' <summary>
    ''' Callback for the event monitor that reacts only to ShippingGridClass changes. TempData
    ''' becomes the new grid, and the zone columns are rebuilt from its zone names.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case "DBClasses.ShippingGridClass"
                CurrentShippingGrid = TempData
                ShowShippingGrid()
        End Select
    End Sub


    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' The delegate is kept in a field, so the same instance is handed to the event monitor.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Private Sub conManagementShipping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Applies the current edit mode on load, so the buttons and columns match before any
        ' EditModeChanged event arrives.
        EditModeChanged(Prg.EditMode)
    End Sub

    Private Sub mEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditItem.Click
        UI.StartFlowEdit(Me, EditWorkUID)
    End Sub

    Private Sub mEditDimensions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditDimensions.Click
        Dim TempDimensionsWorkUID As Long
        ' Looks up the Dimensions WorkUID of the Box identified by EditWorkUID and opens the
        ' editor on that object, not on the box.
        TempDimensionsWorkUID = Prg.DB.GetPropertyValue("Box", EditWorkUID, "Dimensions.WorkUID")
        UI.StartFlowEdit(Me, TempDimensionsWorkUID)
    End Sub

    Private Sub bAddLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddLocation.Click
        Dim TempShippingLocationWorkUID As Long

        ' Requests one new WorkUID, which becomes the id of the location added under the
        ' business's ShippingLocations.
        TempShippingLocationWorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempShippingLocationWorkUID) Then
            DB.AddObject(Prg.DB.Business.WorkUID, "ShippingLocation", "ShippingLocations", TempShippingLocationWorkUID, 0)
        End If
    End Sub

    Private Sub bAddTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTax.Click
        Dim TempTaxesWorkUID As Long
        ' Attaches the tax chosen in the combo to CurrentShippingLocation, so a location must
        ' already have been shown.
        TempTaxesWorkUID = comboTaxes.SelectedItemWorkUID

        Prg.DB.AddObjectToObject(CurrentShippingLocation.WorkUID, "Taxes", TempTaxesWorkUID)
    End Sub

    Private Sub bAddShippingGridItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShippingGridEdit.Click
        ' Opens the editor on the business's shipping grid. Saved changes come back through
        ' ModifiedObjectDelegate and redraw the grid.
        UI.StartFlowEdit(Me, Prg.DB.Business.ShippingGrid.WorkUID)
    End Sub

    Private Sub gridShippingLocationsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridShippingLocations.ButtonClicked
        Select Case TempColName
            Case "colShow"
                ' Resolves the clicked WorkUID to the location object in the business's list
                ' before showing it.
                ShowShippingLocation(General.FindObjectInObjectList(Prg.DB.Business.ShippingLocations, "WorkUID", TempWorkUID, True))

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                ' The item is locked before the user is asked. Declining unlocks it, a failed lock
                ' only shows a message, and the Yes path does not unlock here.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "ShippingLocations", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub


    Private Sub gridTaxesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridTaxes.ButtonClicked
        Select Case TempColName
            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Removes the tax from the current location's Taxes list, not from the
                        ' business.
                        Prg.DB.RemoveObject(CurrentShippingLocation.WorkUID, "Taxes", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    Private Sub gridShippingRatesClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)

    End Sub

    Private Sub gridShippingServicesClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)

    End Sub

    Private Sub gridBoxesClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)

    End Sub

    Private Sub gridTaxesButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String) Handles gridTaxes.ButtonClicked

    End Sub

    Private Sub gridShippingLocationsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String) Handles gridShippingLocations.ButtonClicked

    End Sub

    Private Sub gridShippingGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridShippingGrid.CellContentClick

    End Sub

    Private Sub gridLocationShippingRatesButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)

    End Sub
End Class
