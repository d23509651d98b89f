' A user control that shows one product's general data: names and descriptions per language, price
' and discount, dimensions, stock, scan codes and a thumbnail. It also offers edit actions while
' edit mode is on. The constructor receives an object monitor holding the product and the tab
' panel hosting the control, and Initialise must then be called once to fill lists, translate
' controls, register change monitors and display everything. Monitor callbacks replace parts of
' CurrentProduct with the data they receive and redraw only the affected section. Edits never
' write to the fields here; they go through UI.StartFlowEdit or DB calls, and the control disposes
' itself when its tab is removed.
Imports DBClasses

Public Class conProductGeneralInfos

    ''' <summary>
    ''' Guards Initialise so list filling and monitor registration happen at most once per control.
    ''' </summary>
    Dim Initialised As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on UI.EditModeChanged and DB.UpdateAccess receive
    ''' events; Close sets both to Nothing, which detaches those handlers.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ''' <summary>
    ''' Product being displayed; ShowProductData and ModifiedObjectDelegate reassign it, so every
    ''' other method reads the latest data through this field.
    ''' </summary>
    Private CurrentProduct As ProductClass = Nothing
    ''' <summary>
    ''' Initialise dereferences this, so the control must be built with a monitor before Initialise
    ''' is called.
    ''' </summary>
    Private CurrentProductMonitor As ObjectMonitorClass = Nothing
    ''' <summary>
    ''' Its RemovedTab event drives Close.
    ''' </summary>
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing
    ''' <summary>
    ''' Bundle WorkUID stored by the colEdit grid button and read later by the three menuBundlesEdit
    ''' item handlers.
    ''' </summary>
    Private EditWorkUID As Long
    ''' <summary>
    ''' Captured in Initialise so ShowPrice can restore the normal colour after tinting an inactive
    ''' discount.
    ''' </summary>
    Private OriginalDiscountBackColor As Color
    ''' <summary>
    ''' Held in fields so every monitor registration passes the same delegate instance.
    ''' </summary>
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Public Sub Initialise()
        If Initialised = False Then
            Initialised = True

            ' Must run before ShowProduct, because ShowPrice resets the discount boxes to this
            ' colour.
            OriginalDiscountBackColor = tDiscountPrice.BackColor

            ' Re-reads the product from the monitor rather than relying on the copy taken in the
            ' constructor.
            CurrentProduct = CType(Me.CurrentProductMonitor.MonitoredObject, ProductClass)

            ' Applies the edit mode already in force; later changes arrive through
            ' UI.EditModeChanged.
            EditModeChanged(Prg.EditMode)

            UI.AddSplitContainerHandler(Me)

            SetAccessUI(Prg.CurrentSalesRep.Access)

            ' The position of the selected tongue is used as an index into the product's Name and
            ' Description lists, so the tongue order must match the order of those lists.
            General.FillListBoxWithList(General.GetPropertyValuesFromObject(Prg.DB.Business.Tongues, "Name"), comboTongues, True)

            General.FillListBoxWithList(CurrentProduct.ScanCodes, listScanCodes)

            'Translate The Form here
            Prg.Language.TranslateControls(Me)

            'Add monitors
            AddProductMonitors()

            'Show the product
            ShowProduct()

            ' Runs only here, so a picture change after initialisation does not refresh the
            ' thumbnail.
            ShowThumbnail()

            'Add combo box Context Menu Strip
            Prg.AddListBoxContextMenu(listScanCodes)
        End If
    End Sub


    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub
    ''' <summary>
    ''' The hosting tab is tagged with the product's WorkUID as text, so for product 1234 only
    ''' removal of tab "1234" closes this control. Monitors and the split container handler are
    ''' removed before Dispose so no callbacks reach a disposed control.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the edit-only buttons, grid columns and add-location panel together.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bProductEdit.Visible = TempEnabled
        gridBundles.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colAddCopy", "colEdit"})
        bAddBundle.Visible = TempEnabled
        bEditDimensions.Visible = TempEnabled
        bEditPrice.Visible = TempEnabled
        gridLocations.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
        bEditDimensions.Visible = TempEnabled
        bEditInStock.Visible = TempEnabled
        PanelAddLocation.Visible = TempEnabled
    End Sub

#Region "Add Object Monitors"

    Private Sub AddProductMonitors()
        ' Clears this control's existing monitors first so repeated calls do not register
        ' duplicates.
        EventMonitorClass.RemoveMonitors(Me)
        ' Only when the price has no discount yet, watch for one being added under the price. The
        ' "CurrentDiscount" tag lets that monitor be removed on its own.
        If IsNothing(CurrentProduct.Price.Discount) Then EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, CurrentProduct.Price.WorkUID, "Discount", "CurrentDiscount")
        ' Product, price and dimensions share the "CurrentProduct" tag; ModifiedObjectDelegate
        ' tells them apart by type name.
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentProduct.WorkUID, "CurrentProduct")
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentProduct.Price.WorkUID, "CurrentProduct")
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentProduct.Dimensions.WorkUID, "CurrentProduct")
        ' The grids and the location combo keep their own lists current from these object and
        ' property names.
        gridLocations.SetObjectToMonitor(CurrentProduct.WorkUID, "Locations")
        gridBundles.SetObjectToMonitor(CurrentProduct.WorkUID, "Bundles")
        ' The combo lists the current store's locations by Name, which feeds bAddLocation.
        comboLocations.SetObjectToMonitor(Prg.CurrentStore.WorkUID, "Locations", "Name")

    End Sub
    ''' <summary>
    ''' When a discount appears, its full object is fetched by WorkUID and attached to the price.
    ''' The one-shot "CurrentDiscount" monitor is dropped because a discount now exists, and only
    ''' the price section is redrawn.
    ''' </summary>
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case "Discount"
                CurrentProduct.Price.Discount = CType(Prg.DB.ProcessDataRequestGetDiscount(TempWorkUID), DBClasses.DiscountClass)
                EventMonitorClass.RemoveMonitors(Me, "CurrentDiscount")
                ShowPrice(CurrentProduct.Price)
        End Select
    End Sub
    ''' <summary>
    ''' TempObjectName is the fully qualified type name, and TempData holds the new object, which
    ''' replaces the matching part of CurrentProduct before that section is redrawn.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case "DBClasses.ProductClass"
                CurrentProduct = TempData
                ShowProduct()
            Case "DBClasses.PriceClass"
                CurrentProduct.Price = TempData
                ShowPrice(CurrentProduct.Price)
            Case "DBClasses.DimensionsClass"
                CurrentProduct.Dimensions = TempData
                ShowDimensions(CurrentProduct.Dimensions)
        End Select
    End Sub

#End Region

#Region "Show Product and Price"

    Private Sub ShowProduct()
        ShowProductData(CurrentProduct)
        tInStock.Text = CurrentProduct.InStock.ToString
    End Sub

    ''' <summary>
    ''' Only the first picture is used. GetThumbnail returns a collection keyed by WorkUID text; if
    ''' it returns Nothing the box turns dark red, and a product with no pictures leaves the box
    ''' untouched.
    ''' </summary>
    Private Sub ShowThumbnail()
        If CurrentProduct.Pictures.Count > 0 Then
            Dim TempPictures As Collection
            Dim FirstFile As FileClass = Nothing
            FirstFile = CurrentProduct.Pictures.Item(0)
            TempPictures = Nothing
            TempPictures = Prg.DB.GetThumbnail(FirstFile.WorkUID)
            If Not IsNothing(TempPictures) Then
                picThumbnail.Image = General.GetThumbnail(CType(TempPictures(FirstFile.WorkUID.ToString), Image), picThumbnail.Width, picThumbnail.Height)
            Else
                picThumbnail.BackColor = Color.DarkRed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also makes the given product current, so later callbacks and buttons act on it.
    ''' </summary>
    Private Sub ShowProductData(ByRef TempProduct As ProductClass, Optional ByRef TempList As Collection = Nothing)
        If Not IsNothing(TempProduct) Then
            CurrentProduct = TempProduct

            ' Name fallback: with three names, index 1 shows the second name, while index 3 or no
            ' selection shows Name(0). The code expects at least one name, since Item(0) is read
            ' without a count check.
            If comboTongues.SelectedIndex > -1 Then
                If TempProduct.Name.Count - 1 >= comboTongues.SelectedIndex Then
                    tName.Text = TempProduct.Name.Item(comboTongues.SelectedIndex)
                Else
                    tName.Text = TempProduct.Name.Item(0)
                End If
            Else
                tName.Text = TempProduct.Name.Item(0)
            End If

            tID.Text = TempProduct.ID
            tDateCreated.Text = TempProduct.DateCreated.ToShortDateString
            tNotes.Text = TempProduct.Notes
            tInvoiceNotes.Text = TempProduct.InvoiceNotes

            tSpecialOrderDelayWeeks.Text = TempProduct.SpecialOrderDelayWeeks
            ' The release date box stays empty unless UseReleaseDate is set.
            If TempProduct.UseReleaseDate Then
                tReleaseDate.Text = TempProduct.ReleaseDate.ToShortDateString
            Else
                tReleaseDate.Text = ""
            End If
            chShowOnWebSite.Checked = TempProduct.ShowOnWebSite
            chSoldOnlyInStore.Checked = TempProduct.SoldOnlyInStore
            ShowPrice(TempProduct.Price)
            ShowDimensions(TempProduct.Dimensions)
            ' Same language fallback as the name, but an empty Description list yields an empty
            ' box instead of reading Item(0).
            If comboTongues.SelectedIndex > -1 AndAlso TempProduct.Description.Count - 1 >= comboTongues.SelectedIndex Then
                tDescription.Text = TempProduct.Description.Item(comboTongues.SelectedIndex)
            ElseIf TempProduct.Description.Count > 0 Then
                tDescription.Text = TempProduct.Description.Item(0)
            Else
                tDescription.Text = ""
            End If

            'Scan Codes
            General.FillListBoxWithList(CurrentProduct.ScanCodes, listScanCodes)
        End If
    End Sub
    ''' <summary>
    ''' The format groups thousands with two decimals, so 1234.5 becomes "1,234.50 $", with
    ''' separators following the current culture.
    ''' </summary>
    Private Sub ShowPrice(ByRef TempPrice As PriceClass)
        tPrice.Text = Format(TempPrice.Price, "###,##0.00 $")

        ' An MSRP of zero hides both the value and its label.
        If TempPrice.MSRP <> Decimal.Zero Then
            tMSRP.Text = Format(TempPrice.MSRP, "###,##0.00 $")
            tMSRP.Visible = True
            lMSRP.Visible = True
        Else
            tMSRP.Visible = False
            lMSRP.Visible = False
        End If

        tMemberPrice.Text = Format(TempPrice.MemberPrice, "###,##0.00 $")
        tMemberPrice.Visible = TempPrice.MemberPriceActive
        lMemberPrice.Visible = TempPrice.MemberPriceActive

        chPriceWeightBased.Checked = TempPrice.UseWeightBasedPrice
        tPricePercentageToAdd.Text = TempPrice.WeightPercentageToAdd.ToString & "%"
        If Not IsNothing(TempPrice.WeightUnit) Then TPriceUnit.Text = TempPrice.WeightUnit.Name Else TPriceUnit.Text = ""
        tPriceWeight.Text = CStr(TempPrice.Weight)
        ' Every weight-based control, including the checkbox itself, is visible only when the
        ' price uses weight-based pricing.
        bPriceRefresh.Visible = TempPrice.UseWeightBasedPrice
        lPriceAddPercentage.Visible = TempPrice.UseWeightBasedPrice
        lPriceUnit.Visible = TempPrice.UseWeightBasedPrice
        lPriceWeight.Visible = TempPrice.UseWeightBasedPrice
        tPriceWeight.Visible = TempPrice.UseWeightBasedPrice
        TPriceUnit.Visible = TempPrice.UseWeightBasedPrice
        tPricePercentageToAdd.Visible = TempPrice.UseWeightBasedPrice
        chPriceWeightBased.Visible = TempPrice.UseWeightBasedPrice

        ' Colours are reset first so a discount that became active loses its earlier pink tint.
        tDiscountFixedAmount.BackColor = OriginalDiscountBackColor
        tDiscountPrice.BackColor = OriginalDiscountBackColor
        If Not IsNothing(TempPrice.Discount) Then
            Select Case TempPrice.Discount.DiscountType
                Case DBClasses.DiscountClass.eDiscountType.FixedAmount
                    tDiscountFixedAmount.Text = Format(TempPrice.Discount.Value, "###,##0.00 $")
                    ' Shown price after a fixed discount: a price of 20.00 with a 5.00 discount
                    ' gives "15.00 $".
                    tDiscountPrice.Text = Format(TempPrice.Price - TempPrice.Discount.Value, "###,##0.00 $")
                Case DBClasses.DiscountClass.eDiscountType.Percentage
                    Prg.ErrorManager.AddError("conProductGeneralInfos->ShowProductData: Implement percentage discount")
            End Select

            ' An inactive discount is still shown, but both discount boxes are tinted pink.
            If TempPrice.Discount.Active = False Then
                tDiscountFixedAmount.BackColor = Color.FromArgb(255, 200, 200)
                tDiscountPrice.BackColor = Color.FromArgb(255, 200, 200)
            End If
        Else
            ' No discount: the added-discount monitor is re-armed, removing the old one first so
            ' only one exists.
            EventMonitorClass.RemoveMonitors(Me, "CurrentDiscount")
            EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, CurrentProduct.Price.WorkUID, "Discount", "CurrentDiscount")
            tDiscountFixedAmount.Text = ""
            tDiscountPrice.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Metric dimensions use " cm" and " Kg"; otherwise lengths get a double-quote inch mark and
    ''' weight " lbs".
    ''' </summary>
    Private Sub ShowDimensions(ByRef TempDimensions As DimensionsClass)
        Dim DimUnit As String = " cm"
        Dim WeightUnit As String = " Kg"
        If Not TempDimensions.IsMetric Then
            DimUnit = Chr(34)
            WeightUnit = " lbs"
        End If
        ' One format string is computed from length, height and width together so the three share
        ' the same decimals; weight gets its own.
        Dim TempFormatString As String = General.GetDecimalFormatString(New Decimal() {TempDimensions.Length, TempDimensions.Height, TempDimensions.Width}, "###,##0")
        tLength.Text = Format(TempDimensions.Length, TempFormatString) & DimUnit
        tHeight.Text = Format(TempDimensions.Height, TempFormatString) & DimUnit
        tWidth.Text = Format(TempDimensions.Width, TempFormatString) & DimUnit
        TempFormatString = General.GetDecimalFormatString(New Decimal() {TempDimensions.Weight}, "###,##0")
        tWeight.Text = Format(TempDimensions.Weight, TempFormatString) & WeightUnit
    End Sub

#End Region

    ''' <summary>
    ''' Re-applies the name and description fallback to the current product after a language change
    ''' without redrawing the other fields.
    ''' </summary>
    Public Sub ShowProductByLanguage()
        If CurrentProduct.Name.Count - 1 >= comboTongues.SelectedIndex Then
            tName.Text = CurrentProduct.Name.Item(comboTongues.SelectedIndex)
        Else
            tName.Text = CurrentProduct.Name.Item(0)
        End If
        If CurrentProduct.Description.Count - 1 >= comboTongues.SelectedIndex Then
            tDescription.Text = CurrentProduct.Description.Item(comboTongues.SelectedIndex)
        ElseIf CurrentProduct.Description.Count > 0 Then
            tDescription.Text = CurrentProduct.Description.Item(0)
        Else
            tDescription.Text = ""
        End If
    End Sub

#Region "Initialisation"
    ''' <summary>
    ''' Both arguments are optional; without a monitor, CurrentProduct and TabPanel stay Nothing.
    ''' </summary>
    Public Sub New(Optional ByRef TempProductMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.Language.TranslateMenu(menuBundlesEdit)

        If Not IsNothing(TempProductMonitor) Then
            Me.CurrentProductMonitor = TempProductMonitor
            Me.CurrentProduct = CType(Me.CurrentProductMonitor.MonitoredObject, ProductClass)
            Me.TabPanel = TempTabPanel
        End If
    End Sub

#End Region


#Region "Control Events"
    Private Sub comboTongues_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTongues.SelectedIndexChanged
        'Show Product In Selected Language
        If Not IsNothing(CurrentProduct) Then ShowProductByLanguage()
    End Sub
    ''' <summary>
    ''' Each checkbox mirrors the stored product value, so a user click is immediately undone and
    ''' changes only happen through the edit flow.
    ''' </summary>
    Private Sub chShowOnWebSite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chShowOnWebSite.CheckedChanged
        chShowOnWebSite.Checked = CurrentProduct.ShowOnWebSite
    End Sub

    Private Sub chSoldOnlyInStore_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chSoldOnlyInStore.CheckedChanged
        chSoldOnlyInStore.Checked = CurrentProduct.SoldOnlyInStore
    End Sub

    Private Sub chPriceWeightBased_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chPriceWeightBased.CheckedChanged
        chPriceWeightBased.Checked = CurrentProduct.Price.UseWeightBasedPrice
    End Sub

    Private Sub bPriceRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPriceRefresh.Click
        ' Reloads the price from the database by its WorkUID and redraws it, which shows any
        ' recomputed weight-based price.
        CurrentProduct.Price = CType(Prg.DB.ProcessDataRequestGetPrice(CurrentProduct.Price.WorkUID), DBClasses.PriceClass)
        ShowPrice(CurrentProduct.Price)
    End Sub

    Private Sub mEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditItem.Click
        UI.StartFlowEdit(Me, EditWorkUID)
    End Sub

    Private Sub mEditPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditPrice.Click
        ' Reads the price WorkUID of the bundle chosen in the grid through a property path, then
        ' edits that price.
        Dim TempWorkUIDPrice As Long = CType(Prg.DB.GetPropertyValue("Bundle", CInt(EditWorkUID), "Price.WorkUID"), Long)
        UI.StartFlowEdit(Me, TempWorkUIDPrice)
    End Sub

    Private Sub mEditDimensions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mEditDimensions.Click
        Dim TempWorkUIDDimensions As Long = CType(Prg.DB.GetPropertyValue("Bundle", CInt(EditWorkUID), "Dimensions.WorkUID"), Long)
        UI.StartFlowEdit(Me, TempWorkUIDDimensions)
    End Sub


    Private Sub bAddBundle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddBundle.Click
        ' One new WorkUID is requested, and a Bundle is created under the product's Bundles; the
        ' grid shows it through its own monitor.
        Dim NewWorkUID As Long = CType(Prg.DB.RequestNewWorkUIDs(1), Long)
        If Not IsNothing(NewWorkUID) Then Prg.DB.AddObject(CurrentProduct.WorkUID, "Bundle", "Bundles", CStr(NewWorkUID))
    End Sub

    Private Sub bAddLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddLocation.Click
        Dim TempWorkUID As Long = -1
        ' Links the location picked in the combo to the product's Locations list.
        TempWorkUID = CType(comboLocations.SelectedItemWorkUID, Long)
        If Not IsNothing(TempWorkUID) Then Prg.DB.AddObjectToObject(CurrentProduct.WorkUID, "Locations", CInt(TempWorkUID))
    End Sub

    Private Sub bProductEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bProductEdit.Click
        UI.StartFlowEdit(Me, CurrentProduct)
    End Sub

    Private Sub bEditInStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditInStock.Click
        ' The "Object" and "SubObject" keys make the edit flow edit only the product's InStock
        ' property.
        Dim TempCol As New Collection
        TempCol.Add(CurrentProduct, "Object")
        TempCol.Add("InStock", "SubObject")
        UI.StartFlowEdit(Me, TempCol)
    End Sub
    Private Sub bEditPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditPrice.Click
        UI.StartFlowEdit(Me, CurrentProduct.Price)
    End Sub

    Private Sub bEditDimensions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditDimensions.Click
        UI.StartFlowEdit(Me, CurrentProduct.Dimensions)
    End Sub

    ''' <summary>
    ''' colAddCopy passes the clicked bundle's WorkUID so the new bundle is made from it. colEdit
    ''' remembers the bundle and opens the edit menu at the cursor. colRemove locks the bundle
    ''' first, unlocks it if the user declines, and removes it on confirmation.
    ''' </summary>
    Private Sub GridBundlesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridBundles.ButtonClicked
        Select Case TempColName
            Case "colAddCopy"
                Dim NewWorkUID As Long = CType(Prg.DB.RequestNewWorkUIDs(1), Long)
                If Not IsNothing(NewWorkUID) Then Prg.DB.AddObject(CurrentProduct.WorkUID, "Bundle", "Bundles", CStr(NewWorkUID), CInt(TempWorkUID))
            Case "colEdit"
                EditWorkUID = TempWorkUID
                gridBundles.ContextMenuStrip = Me.menuBundlesEdit
                Me.menuBundlesEdit.Show(Cursor.Position)
            Case "colRemove"
                If Prg.DB.Lock(CInt(TempWorkUID)) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentProduct.WorkUID, "Bundles", TempWorkUID)
                    Else
                        Prg.DB.UnLock(CInt(TempWorkUID))
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same lock, confirm and remove sequence as the bundle grid, applied to the product's
    ''' Locations.
    ''' </summary>
    Private Sub GridLocationsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridLocations.ButtonClicked
        Select Case TempColName
            Case "colRemove"
                If Prg.DB.Lock(CInt(TempWorkUID)) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentProduct.WorkUID, "Locations", TempWorkUID)
                    Else
                        Prg.DB.UnLock(CInt(TempWorkUID))
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Callback shapes expected by EventMonitorClass; the added and modified delegates share one
    ''' signature.
    ''' </summary>
    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

End Class
