' Manages property definitions and property groups through three grids: all definitions, all
' groups, and the members of one chosen group. Initialise must run first; it binds the two top
' grids to the business object's lists and applies the current access and edit mode. Choosing a
' group with its show button sets CurrentGroupWorkUID and rebinds the member grid. Adding a
' definition to a group and removing a member both act on that shared group id. Edit-mode events
' from UI then toggle the add buttons and action columns.
Imports DBClasses

Public Class conManagementProperties

    ''' <summary>
    ''' Guards Initialise so the grid bindings are set up only once, however often it is called.
    ''' </summary>
    Private Initialized As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive UI.EditModeChanged and
    ''' DB.UpdateAccess.
    ''' </summary>
    Private WithEvents UI As UIClass = prg.UI
    Private WithEvents DB As DBClass = prg.DB

    Public Event ObjectEditClicked(ByVal TempObject As Object)
    ''' <summary>
    ''' Zero means no group has been shown yet; colAddToGroup refuses to act until a group is shown.
    ''' </summary>
    Private CurrentGroupWorkUID As Long = 0

    ''' <summary>
    ''' Applies the current access list and edit mode directly once, so the control starts in a
    ''' consistent state without waiting for the next event.
    ''' </summary>
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True

            Me.gridPropertyDefinitions.SetObjectToMonitor(prg.DB.Business.WorkUID, "PropertyDefinitions")
            Me.gridPropertyGroups.SetObjectToMonitor(prg.DB.Business.WorkUID, "PropertyGroups")

            SetAccessUI(prg.CurrentSalesRep.Access)
            EditModeChanged(prg.EditMode)
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    ''' <summary>
    ''' The same flag drives the add buttons and each grid's action columns, so outside edit mode no
    ''' add, edit or remove action is offered.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bAddPropertyGroup.Visible = TempEnabled
        bAddPropertyDefinition.Visible = TempEnabled
        gridPropertyGroups.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        gridPropertiesInGroup.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        gridPropertyDefinitions.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "ColAddCopy", "colAddToGroup", "colEdit"})
    End Sub


    ''' <summary>
    ''' Swaps the show icons so that only the displayed group looks disabled. For example, showing
    ''' group 5 and then group 8 gives row 5 the normal zoom image back and gives row 8 the disabled
    ''' image.
    ''' </summary>
    Private Sub ShowGroup(ByRef TempGroupWorkUID As Long)
        ' Skipped while no group has been shown, because there is no previous row to restore.
        If CurrentGroupWorkUID > 0 Then
            gridPropertyGroups.ChangeIconTo("colShow", gridPropertyGroups.FindRow("WorkUID", CurrentGroupWorkUID, True), fHolder.picZoomShadow.Image)
        End If
        CurrentGroupWorkUID = TempGroupWorkUID
        gridPropertyGroups.ChangeIconTo("colShow", gridPropertyGroups.FindRow("WorkUID", CurrentGroupWorkUID, True), fHolder.picZoomShadowDisabled.Image)
        gridPropertiesInGroup.SetObjectToMonitor(CurrentGroupWorkUID, "GroupObjects")
    End Sub

    Private Sub bAddPropertyGroup_Click(sender As Object, e As EventArgs) Handles bAddPropertyGroup.Click
        ' One new id is requested and used as the WorkUID of the new group in the business's
        ' PropertyGroups list; the final 0 matches the plain add of a definition below.
        Dim TempWorkUID As Long = prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempWorkUID) Then
            prg.DB.AddObject(prg.DB.Business.WorkUID, "GroupPropertyDefinitions", "PropertyGroups", TempWorkUID, 0)
        End If
    End Sub

    Private Sub bAddPropertyDefinition_Click(sender As Object, e As EventArgs) Handles bAddPropertyDefinition.Click
        Dim TempWorkUID As Long = prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempWorkUID) Then
            prg.DB.AddObject(prg.DB.Business.WorkUID, "PropertyDefinition", "PropertyDefinitions", TempWorkUID, 0)
        End If
    End Sub

    Private Sub GridPropertyDefinitionsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridPropertyDefinitions.ButtonClicked
        Select Case TempColName
            Case "colAddCopy"
                Dim TempWorkUID2 As Long = prg.DB.RequestNewWorkUIDs(1)
                If Not IsNothing(TempWorkUID2) Then
                    ' Unlike the add button, which passes 0, this passes the clicked row's WorkUID
                    ' as the last argument to AddObject.
                    prg.DB.AddObject(prg.DB.Business.WorkUID, "PropertyDefinition", "PropertyDefinitions", TempWorkUID2, TempWorkUID)
                End If
            Case "colAddToGroup"
                If CurrentGroupWorkUID > 0 Then
                    ' FindRow returns -1 when the definition is not yet a member of the shown
                    ' group, which avoids adding it twice.
                    If Me.gridPropertiesInGroup.FindRow("WorkUID", TempWorkUID, True) = -1 Then
                        If MsgBox(prg.Language.Translate("Add this property to the selected group?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            prg.DB.AddObjectToObject(CurrentGroupWorkUID, "GroupObjects", TempWorkUID)
                        End If
                    Else
                        MsgBox(prg.Language.Translate("This property is already in the selected group."))
                    End If
                Else
                    MsgBox(prg.Language.Translate("Please select a group first."))
                End If
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' The lock is taken before asking for confirmation, and it is released when the
                ' user declines.
                If prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        prg.DB.RemoveObject(prg.DB.Business.WorkUID, "PropertyDefinitions", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub
    Private Sub GridPropertyGroupsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridPropertyGroups.ButtonClicked
        Select Case TempColName
            Case "colAddCopy"
                prg.ErrorManager.AddError("Implement GridPropertyGroupsButtonClicked: ColAddCopy")
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                If prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        prg.DB.RemoveObject(prg.DB.Business.WorkUID, "PropertyGroups", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
            Case "colShow"
                Me.ShowGroup(TempWorkUID)
        End Select
    End Sub
    Private Sub GridPropertiesInGroupButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridPropertiesInGroup.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                If prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Only the link in the shown group's GroupObjects list is removed; the
                        ' definition stays in the business's PropertyDefinitions list.
                        prg.DB.RemoveObject(CurrentGroupWorkUID, "GroupObjects", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
            Case "colShow"
                Me.ShowGroup(TempWorkUID)
        End Select
    End Sub


End Class
