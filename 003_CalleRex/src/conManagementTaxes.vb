' A user control for managing the business's taxes: a grid lists every tax, and showing one fills
' a properties grid and an alias panel for that tax. Initialise binds the taxes grid and the
' definitions combo to database collections once, and the UI edit-mode event shows or hides the
' add, copy, edit and remove controls. CurrentTax is state shared across the control: ShowTax sets
' it, and the alias buttons, the alias combo handler and the property handlers all read it, so
' they rely on a tax having been shown first. Removals lock the object, ask for confirmation, and
' release the lock only if the user declines.
Imports DBClasses

Public Class conManagementTaxes

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Event ObjectEditClicked(ByVal TempObject As Object)

    ''' <summary>
    ''' Guards Initialise so that translation and monitor binding run only once per control
    ''' instance.
    ''' </summary>
    Private Initialized As Boolean = False
    Private EditWorkUID As Long = 0

#Region "  Initialisation "

    Public Sub Initialise()

        If Not Me.Initialized Then
            Initialized = True
            Prg.Language.TranslateControls(Me)
            gridTaxes.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Taxes")
            SetAccessUI(Prg.CurrentSalesRep.Access)
            comboPropertyDefinitions.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyDefinitions", "Name")
        End If

    End Sub

    Public Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

#End Region

#Region "  EditModeChanged  "

    ''' <summary>
    ''' Also called on Load with Prg.EditMode, so the starting state matches the current mode; when
    ''' editing is off, the row action columns and the add and alias buttons are hidden.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        gridTaxes.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
        gridTaxes.SetColumnsVisibility(TempEnabled, New String() {"colAddCopy"})
        gridTaxes.SetColumnsVisibility(TempEnabled, New String() {"colEdit"})
        bAddTax.Visible = TempEnabled

        gridProperties.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
        gridProperties.SetColumnsVisibility(TempEnabled, New String() {"colEdit"})
        bAddProperty.Visible = TempEnabled

        bSelectAlias.Visible = TempEnabled
        bRemoveTaxAlias.Visible = TempEnabled


    End Sub

#End Region

#Region "  Properties  "

    ''' <summary>
    ''' Creates a PropertyValue row with the caller's new WorkUID in the current tax's
    ''' ExcludedProductsByProperties collection, then attaches the chosen definition to that row as
    ''' its Definition; CurrentTax must be set.
    ''' </summary>
    Private Sub AddPropertyToObject(ByVal TempDefinitionWorkUID As Long, ByVal TempNewWorkUID As Long)

        'Add the actual link
        Prg.DB.AddObject(CurrentTax.WorkUID, "PropertyValue", "ExcludedProductsByProperties", TempNewWorkUID, TempDefinitionWorkUID)

        'Now attach the definition to the new row
        Prg.DB.AttachSingleObject(TempDefinitionWorkUID, "Definition", TempNewWorkUID)

    End Sub

#End Region

#Region "  Taxes Grid  "

    ''' <summary>
    ''' The tax whose properties and alias are on display; it is Nothing until the first colShow
    ''' click.
    ''' </summary>
    Private CurrentTax As TaxClass = Nothing

    Private Sub ShowTax(ByRef TempTax As TaxClass)

        EventMonitorClass.RemoveMonitors(Me, "Tax", False)

        ' The previously shown row gets the normal zoom icon back and the new row gets the
        ' disabled icon, so only one row is marked as shown.
        If Not IsNothing(CurrentTax) Then
            gridTaxes.ChangeIconTo("colShow", gridTaxes.FindRow("WorkUID", CurrentTax.WorkUID, True), fHolder.picZoomShadow.Image)
        End If
        gridTaxes.ChangeIconTo("colShow", gridTaxes.FindRow("WorkUID", TempTax.WorkUID, True), fHolder.picZoomShadowDisabled.Image)

        CurrentTax = TempTax
        ' The properties grid follows the newly shown tax, while the alias combo lists all of the
        ' business's taxes.
        gridProperties.SetObjectToMonitor(CurrentTax.WorkUID, "ExcludedProductsByProperties")
        comboTaxesAlias.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Taxes", "Name")

        groupProperties.Visible = True
        groupAlias.Visible = True
    End Sub

    ''' <summary>
    ''' Re-applies the disabled icon after each grid update, so the shown tax stays marked.
    ''' </summary>
    Private Sub UpdatedTaxGrid() Handles gridTaxes.UpdatedGrid
        If Not IsNothing(CurrentTax) Then
            gridTaxes.ChangeIconTo("colShow", gridTaxes.FindRow("WorkUID", CurrentTax.WorkUID, True), fHolder.picZoomShadowDisabled.Image)
        End If
    End Sub

#End Region

#Region "  Buttons  "

    Private Sub conManagementTaxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        EditModeChanged(Prg.EditMode)
    End Sub

    Private Sub bSelectAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSelectAlias.Click

        Dim TempAttachWorkUID As Integer = comboTaxesAlias.SelectedItemWorkUID

        ' Links the tax chosen in the combo to the current tax as its TaxAlias.
        Prg.DB.AttachSingleObject(TempAttachWorkUID, "TaxAlias", CurrentTax.WorkUID)

    End Sub

    Private Sub bRemoveTaxAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemoveTaxAlias.Click
        Prg.DB.DetachSingleObject(CurrentTax.WorkUID, "TaxAlias")
    End Sub

    Private Sub comboTaxesAlias_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboTaxesAlias.SelectedIndexChanged
        ' Disables selecting the shown tax as its own alias.
        If CurrentTax.WorkUID = comboTaxesAlias.SelectedItemWorkUID Then
            bSelectAlias.Enabled = False
        Else
            bSelectAlias.Enabled = True
        End If
    End Sub

    Private Sub bAddTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTax.Click
        Dim TempNewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempNewWorkUID) Then
            ' Passes 0 as the last argument, where colAddCopy passes the clicked row's WorkUID.
            DB.AddObject(Prg.DB.Business.WorkUID, "Tax", "Taxes", TempNewWorkUID, 0)
        End If
    End Sub

    Private Sub bAddCombinedTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TempNewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempNewWorkUID) Then
            DB.AddObject(Prg.DB.Business.WorkUID, "CombinedTax", "CombinedTaxes", TempNewWorkUID, 0)
        End If

    End Sub

    Private Sub bAddProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddProperty.Click

        ' The definition picked in the combo becomes the definition of the new property row.
        Dim TempDefinitionWorkUID As Long = comboPropertyDefinitions.SelectedItemWorkUID

        Dim TempNewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempNewWorkUID) Then
            AddPropertyToObject(TempDefinitionWorkUID, TempNewWorkUID)
        End If
    End Sub

#End Region

#Region "  Grids Buttons Clicked  "

    Private Sub gridTaxesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridTaxes.ButtonClicked

        ' The grid reports the clicked row's WorkUID together with the name of the button column
        ' that was clicked.
        Select Case TempColName
            Case "colShow"
                ShowTax(General.FindObjectInObjectList(Prg.DB.Business.Taxes, "WorkUID", TempWorkUID, True))
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colAddCopy"
                Dim TempNewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)
                If Not IsNothing(TempNewWorkUID) Then
                    ' Same call as bAddTax, but the last argument is the clicked tax's WorkUID
                    ' instead of 0.
                    DB.AddObject(Prg.DB.Business.WorkUID, "Tax", "Taxes", TempNewWorkUID, TempWorkUID)
                End If
            Case "colRemove"
                'Remove the selected row from gridTaxes
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "Taxes", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    Private Sub gridPropertiesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridProperties.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Same lock-and-confirm flow as tax removal, but the row is removed from
                        ' the current tax's ExcludedProductsByProperties collection.
                        Prg.DB.RemoveObject(CurrentTax.WorkUID, "ExcludedProductsByProperties", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

#End Region

End Class
