' Shows the current sales rep's basket as a panel of selectable item buttons, plus a second panel
' of action buttons that work on the selection. Initialise must run before use. Its first call
' requests the BasketItems object and registers monitors for added and removed items. Every call
' rebuilds the action panel and applies type filters and WorkUID exclusions to the item buttons. A
' full BasketItems result arrives through UI.GotObject, is marshalled onto the control's thread
' and rebuilds the item panel in sorted order, while monitor callbacks add or remove single
' buttons. Each item click toggles selection and re-runs FilterActions to enable or disable the
' actions.
Partial Class conBasket

    ''' <summary>
    ''' Bound at construction to the shared program objects, so the Handles clauses below
    ''' (GotObject, SetAccessUI) receive their events.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ''' <summary>
    ''' Per instance: set on the first Initialise so the object request and the monitors are
    ''' registered once per control.
    ''' </summary>
    Private Initialised As Boolean = False
    ''' <summary>
    ''' Item button clicked most recently, whether that click selected or deselected it; the
    ''' same-type select and deselect buttons read its Type.
    ''' </summary>
    Private LastClickedButton As DataButton = Nothing
    ''' <summary>
    ''' Holds only the buttons made by ShowStandardButtons, so the next Initialise can dispose them.
    ''' Caller-supplied action buttons are never put here.
    ''' </summary>
    Private StandardButtons As New List(Of DataButton)

    ''' <summary>
    ''' The delegates are kept in fields so the same instances go to Me.Invoke and to
    ''' EventMonitorClass.
    ''' </summary>
    Private ObjDelegate_GotObjectDelegate As New Delegate_GotObjectDelegate(AddressOf GotObjectDelegate)
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)

    ''' <summary>
    ''' Shared, so Initialise calls on different conBasket instances are serialised against each
    ''' other, not just per instance.
    ''' </summary>
    Private Shared Initialising As New LockObjectClass

    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Collection)
    Public Delegate Sub Delegate_GotObjectDelegate(ByRef TempList As Collection)
    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Collection)

    ''' <summary>
    ''' Empty; it takes no action on the panels.
    ''' </summary>
    Public Sub ShowFlowButtons()
    End Sub

    ''' <summary>
    ''' Every argument is optional. With no action buttons the standard Remove and Show buttons are
    ''' shown; with no type filter every item is visible; with no exclusions every item is enabled.
    ''' Filtering and exclusion act only on the item buttons already in flowBasketItems when the
    ''' call runs.
    ''' </summary>
    Public Sub Initialise(Optional ByRef TempActionButtons As List(Of DataButton) = Nothing, Optional ByRef TempFilterBasketItemTypes As List(Of String) = Nothing, Optional ByRef TempExcludeWorkUIDs As List(Of Long) = Nothing)
        SyncLock Initialising
            If Not Initialised Then
                Initialised = True
                Prg.DB.GetObjectGlobal("BasketItems", 0)
                AddBasketMonitors()
            End If

            For Each TempButton As DataButton In StandardButtons
                TempButton.Dispose()
            Next
            StandardButtons.Clear()
            ' Caller-supplied buttons from an earlier call are removed from the panel here but are
            ' not disposed.
            flowActions.Controls.Clear()

            If Not IsNothing(TempActionButtons) Then
                For Each TempButton As DataButton In TempActionButtons
                    flowActions.Controls.Add(TempButton)
                    ' Caller buttons route through GenericAction_Click, which reads their Data for
                    ' FilterTypes, ReturnForm and ReturnRoutine.
                    AddHandler TempButton.Click, AddressOf GenericAction_Click
                Next
            Else
                ShowStandardButtons()
            End If

            If Not IsNothing(TempFilterBasketItemTypes) Then
                ' Hiding a button does not clear its Selected flag, so a hidden item that was
                ' selected earlier still counts in GetSelectedItems.
                For Each TempButton As DataButton In flowBasketItems.Controls
                    If TempFilterBasketItemTypes.Contains(CStr(TempButton.Data("Type"))) Then
                        TempButton.Visible = True
                    Else
                        TempButton.Visible = False
                    End If
                Next
            Else
                For Each TempButton As DataButton In flowBasketItems.Controls
                    TempButton.Visible = True
                Next
            End If

            If Not IsNothing(TempExcludeWorkUIDs) Then
                For Each TempButton As DataButton In flowBasketItems.Controls
                    ' Val followed by CLng turns the stored WorkUID into a Long, so it can be
                    ' compared with the List(Of Long). Excluded items are also deselected, so they
                    ' drop out of every selection-based action.
                    If TempExcludeWorkUIDs.Contains(CLng(Val(TempButton.Data("WorkUID")))) Then
                        TempButton.Enabled = False
                        TempButton.Selected = False
                    Else
                        TempButton.Enabled = True
                    End If
                Next
            Else
                For Each TempButton As DataButton In flowBasketItems.Controls
                    TempButton.Enabled = True
                Next
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Empty handler, so access updates from DB leave the control unchanged.
    ''' </summary>
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    ''' <summary>
    ''' Counts Selected across every item button, including hidden or disabled ones that are still
    ''' selected.
    ''' </summary>
    Private Function CountSelectedItems() As Integer
        Dim TempButton As DataButton
        Dim TempCount As Integer = 0

        For Each TempButton In flowBasketItems.Controls
            If TempButton.Selected Then
                TempCount += 1
            End If
        Next

        Return TempCount
    End Function

    Private Function GetSelectedItems() As List(Of DataButton)
        Dim TempButton As DataButton
        Dim TempList As New List(Of DataButton)

        For Each TempButton In flowBasketItems.Controls
            If TempButton.Selected Then
                TempList.Add(TempButton)
            End If
        Next

        Return TempList
    End Function

    ''' <summary>
    ''' TempTypes must not be Nothing. A button is kept only when it is selected and its
    ''' Data("Type") is in the list.
    ''' </summary>
    Private Function GetSelectedItemsOfTypes(ByVal TempTypes As List(Of String)) As List(Of DataButton)
        Dim TempButton As DataButton
        Dim TempList As New List(Of DataButton)

        For Each TempButton In flowBasketItems.Controls
            If TempButton.Selected AndAlso TempTypes.Contains(CStr(TempButton.Data("Type"))) Then
                TempList.Add(TempButton)
            End If
        Next

        Return TempList
    End Function

    ''' <summary>
    ''' Compares with the late-bound = on Data values. With TempIgnoreCase both sides are lowered
    ''' first, so TempValue must then be a string. The result is empty when nothing matches.
    ''' </summary>
    Private Function GetItemsByData(ByVal TempDataIndex As String, ByVal TempValue As Object, Optional ByVal TempIgnoreCase As Boolean = False) As List(Of DataButton)
        Dim TempButton As DataButton
        Dim TempList As New List(Of DataButton)

        If TempIgnoreCase Then
            TempValue = TempValue.ToLower()
            For Each TempButton In flowBasketItems.Controls
                If TempButton.Data(TempDataIndex).ToLower() = TempValue Then
                    TempList.Add(TempButton)
                End If
            Next
        Else
            For Each TempButton In flowBasketItems.Controls
                If TempButton.Data(TempDataIndex) = TempValue Then
                    TempList.Add(TempButton)
                End If
            Next
        End If

        Return TempList
    End Function

    ''' <summary>
    ''' Builds the list of basket entries ordered by a composite key, holding the DB.Basket lock
    ''' while it reads. Returns an empty list when DB.Basket is Nothing.
    ''' </summary>
    Private Function SortBasketItems() As List(Of Object)
        Dim TempItem As Object
        Dim TempKeys As List(Of String)
        Dim TempItems As Collection
        Dim TempResult As New List(Of Object)

        TempItems = New Collection
        TempKeys = New List(Of String)

        If Not IsNothing(Prg.DB.Basket) Then
            SyncLock Prg.DB.Basket
                Dim TempKey, TempWorkUID As String

                For Each TempItem In Prg.DB.Basket
                    ' The Collection is keyed by WorkUID text, so the basket must not hold two
                    ' items with the same WorkUID, because Add with an existing key throws.
                    TempItems.Add(TempItem, TempItem("WorkUID").ToString)
                    ' The key is Type.Text.WorkUID, so after sorting the order follows type first
                    ' and then text. Example: type DBClasses.FileClass, text Invoice and WorkUID
                    ' 42 give DBClasses.FileClass.Invoice.42.
                    TempKeys.Add(CStr(TempItem("Type") + "." + TempItem("Text") + "." + TempItem("WorkUID").ToString))
                Next

                General.SortListOfString(TempKeys)

                TempKey = ""
                For Each TempKey In TempKeys
                    ' The WorkUID is the text after the last dot. This holds even when Text
                    ' contains dots, because WorkUID is appended last; in the example above, 42 is
                    ' recovered.
                    TempWorkUID = TempKey.Substring(TempKey.LastIndexOf(".") + 1)
                    TempResult.Add(TempItems(TempWorkUID))
                Next
            End SyncLock
        End If

        Return TempResult
    End Function

    ''' <summary>
    ''' Creates the two default actions, Remove from basket and Show, each cloned from the fHolder
    ''' template. They are recorded in StandardButtons so Initialise can dispose them later.
    ''' </summary>
    Private Sub ShowStandardButtons()
        Dim TempButton As DataButton = Nothing

        TempButton = New DataButton
        TempButton = General.GetClone(My.Forms.fHolder.bActionButton)
        TempButton.Image = My.Forms.fHolder.picActionRemoveItemFromBasket.Image
        TempButton.Text = Prg.Language.Translate("Remove from basket")
        TempButton.Visible = True
        AddHandler TempButton.Click, AddressOf bActionRemoveFromBasket_Click
        flowActions.Controls.Add(TempButton)
        StandardButtons.Add(TempButton)

        TempButton = New DataButton
        TempButton = General.GetClone(My.Forms.fHolder.bActionButton)
        TempButton.Image = My.Forms.fHolder.picActionShow.Image
        TempButton.Text = Prg.Language.Translate("Show")
        TempButton.Visible = True
        AddHandler TempButton.Click, AddressOf bActionShow_Click
        flowActions.Controls.Add(TempButton)
        StandardButtons.Add(TempButton)
    End Sub

    ''' <summary>
    ''' Distinct Type values of the selected items, in panel order of first appearance. The list is
    ''' empty when nothing is selected.
    ''' </summary>
    Private Function GetSelectedTypes() As List(Of String)
        Dim TempButton As DataButton
        Dim TempTypes As New List(Of String)
        Dim TempSelected As List(Of DataButton) = GetSelectedItems()

        TempButton = Nothing
        For Each TempButton In TempSelected
            If Not TempTypes.Contains(CStr(TempButton.Data("Type"))) Then
                TempTypes.Add(CStr(TempButton.Data("Type")))
            End If
        Next

        Return TempTypes
    End Function

    ''' <summary>
    ''' Only action buttons with a FilterTypes entry are changed. Such a button is enabled when
    ''' every selected type is in its FilterTypes, so an empty selection enables it. Example:
    ''' FilterTypes {File, Product} with File and Person selected turns it off, because Person is
    ''' missing.
    ''' </summary>
    Private Sub FilterActions()
        Dim TempButton As DataButton
        Dim TempTypes As New List(Of String)

        TempTypes = GetSelectedTypes()
        TempButton = Nothing

        Dim TempEnabled As Boolean
        Dim TempType As String

        For Each TempButton In flowActions.Controls
            If TempButton.Data.Contains("FilterTypes") Then
                TempEnabled = True
                For Each TempType In TempTypes
                    If Not TempButton.Data("FilterTypes").Contains(TempType) Then
                        TempEnabled = False
                    End If
                Next
                TempButton.Enabled = TempEnabled
            End If
        Next
    End Sub

    ''' <summary>
    ''' The event can be raised off the UI thread, so the call is marshalled with Me.Invoke before
    ''' any control is touched.
    ''' </summary>
    Private Sub GotObject(ByRef TempList As Collection) Handles UI.GotObject
        Me.Invoke(ObjDelegate_GotObjectDelegate, New Object() {TempList})
    End Sub

    ''' <summary>
    ''' Only the BasketItems object type is handled; other object types are ignored.
    ''' </summary>
    Private Sub GotObjectDelegate(ByRef TempData As Collection)
        Select Case TempData("Object Type")
            Case "BasketItems"
                Me.ProcessGotObjectBasketItems(TempData("BasketItems"))
        End Select
    End Sub

    ''' <summary>
    ''' The received data is not read. The panel is cleared and rebuilt from Prg.DB.Basket through
    ''' SortBasketItems, so the display reflects the basket's state at this moment.
    ''' </summary>
    Private Sub ProcessGotObjectBasketItems(ByRef TempData As Object)
        flowBasketItems.Controls.Clear()

        Dim TempItem As Collection = Nothing
        For Each TempItem In SortBasketItems()
            Me.AddBasketItemButton(TempItem)
        Next
    End Sub

    ''' <summary>
    ''' WorkUID and Type are copied into the button's Data under those keys, which every lookup and
    ''' action above relies on. An unknown type is logged, and the button is still added, without an
    ''' image or tooltip.
    ''' </summary>
    Private Sub AddBasketItemButton(ByRef TempItem As Object)
        Dim TempButton As New DataButton

        TempButton = General.GetClone(BasketItemButtonTemplate)
        TempButton.Visible = True
        TempButton.AutoSize = True
        TempButton.Text = CStr(TempItem("Text"))
        TempButton.Data.Add(TempItem("WorkUID"), "WorkUID")
        TempButton.Data.Add(TempItem("Type"), "Type")

        Select Case TempItem("Type")
            Case "DBClasses.FileClass"
                TempButton.Image = My.Forms.fHolder.picFile.Image
                ToolTip1.SetToolTip(TempButton, Prg.Language.Translate("File"))
            Case "DBClasses.PersonClass"
                TempButton.Image = My.Forms.fHolder.picPerson.Image
                ToolTip1.SetToolTip(TempButton, Prg.Language.Translate("Person"))
            Case "DBClasses.SalesRepClass"
                TempButton.Image = My.Forms.fHolder.picPerson.Image
                ToolTip1.SetToolTip(TempButton, Prg.Language.Translate("Sales Rep."))
            Case "DBClasses.StoreClass"
                TempButton.Image = My.Forms.fHolder.picStore.Image
                ToolTip1.SetToolTip(TempButton, Prg.Language.Translate("Store"))
            Case "DBClasses.ProductClass"
                TempButton.Image = My.Forms.fHolder.picProduct.Image
                ToolTip1.SetToolTip(TempButton, Prg.Language.Translate("Product"))
            Case Else
                Prg.ErrorManager.AddError(CStr("conBasket->ProcessGotObjectBasketItems: Unknown item type: " + TempItem("Type")))
        End Select

        AddHandler TempButton.Click, AddressOf BasketButton_Click
        flowBasketItems.Controls.Add(TempButton)
    End Sub

    Private Sub AddBasketMonitors()
        ' Both monitors are scoped to the current sales rep's WorkUID and the BasketItems
        ' property, so only that rep's basket changes reach the delegates.
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "BasketItems", "conBasket.BasketItems", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "BasketItems", "conBasket.BasketItems")
    End Sub

    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Collection)
        Select Case TempPropertyName
            Case "BasketItems"
                ProcessAddedBasketItem(TempWorkUID, TempParentWorkUID, TempData)
        End Select
    End Sub

    ''' <summary>
    ''' Appends the new button at the end of the panel, not at its sorted position. Sorting only
    ''' happens on a full GotObject rebuild.
    ''' </summary>
    Private Sub ProcessAddedBasketItem(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempData As Collection)
        Me.AddBasketItemButton(TempData("BasketItem"))
    End Sub

    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Collection)
        Select Case TempPropertyName
            Case "BasketItems"
                ProcessRemovedObjectBasketItem(TempWorkUID, TempParentWorkUID)
        End Select
    End Sub

    ''' <summary>
    ''' Acts only when the item was taken from the current sales rep's basket. It expects a button
    ''' with that WorkUID to exist, and removes the first match found by exact WorkUID comparison.
    ''' </summary>
    Private Sub ProcessRemovedObjectBasketItem(ByVal TempWorkUID As Long, ByVal TempObjectRemovedFromWorkUID As Integer)
        If TempObjectRemovedFromWorkUID = Prg.CurrentSalesRep.WorkUID Then
            Dim TempButtons As List(Of DataButton) = Nothing
            TempButtons = GetItemsByData("WorkUID", TempWorkUID, False)
            flowBasketItems.Controls.Remove(TempButtons(0))
        End If
    End Sub

    Private Sub bSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bSelectAll.Click
        Dim TempButton As DataButton

        For Each TempButton In flowBasketItems.Controls
            ' Hidden or disabled items, such as those filtered out or excluded by Initialise, are
            ' skipped.
            If TempButton.Enabled And TempButton.Visible Then
                TempButton.Selected = True
            End If
        Next

        FilterActions()
    End Sub

    Private Sub bSelectSameType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bSelectSameType.Click
        Dim TempButton As DataButton
        Dim TempType As String

        If Not IsNothing(LastClickedButton) Then
            TempType = ""
            TempType = CStr(LastClickedButton.Data("Type"))
            For Each TempButton In GetItemsByData("Type", TempType, False)
                If TempButton.Enabled And TempButton.Visible Then
                    TempButton.Selected = True
                End If
            Next
            FilterActions()
        Else
            MsgBox("Select an item first.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub bDeselectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bDeselectAll.Click
        Dim TempButton As DataButton

        ' Unlike select-all, this clears every item, hidden and disabled ones included.
        For Each TempButton In flowBasketItems.Controls
            TempButton.Selected = False
        Next

        FilterActions()
    End Sub

    Private Sub bDeselectSameType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bDeselectSameType.Click
        Dim TempButton As DataButton
        Dim TempType As String

        If Not IsNothing(LastClickedButton) Then
            TempType = ""
            TempType = CStr(LastClickedButton.Data("Type"))
            For Each TempButton In GetItemsByData("Type", TempType, False)
                TempButton.Selected = False
            Next
            FilterActions()
        Else
            MsgBox("Select an item first.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Passes the selection to the caller's return routine. If the button has FilterTypes, only
    ''' selected items of those types are sent under SelectedItems. Afterwards the action panel is
    ''' emptied, so Initialise must run again before any further action is offered.
    ''' </summary>
    Private Sub GenericAction_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempButton As DataButton = Nothing
        TempButton = CType(sender, DataButton)

        Dim TempData As New Collection
        If TempButton.Data.Contains("FilterTypes") Then
            TempData.Add(GetSelectedItemsOfTypes(CType(TempButton.Data("FilterTypes"), List(Of String))), "SelectedItems")
        Else
            TempData.Add(GetSelectedItems(), "SelectedItems")
        End If

        If TempButton.Data.Contains("ReturnForm") Then
            Dim TempForm As Object = Nothing
            TempForm = TempButton.Data("ReturnForm")
            ' Late-bound call on the stored form object. The routine stored under ReturnRoutine is
            ' invoked with the collection as its argument.
            TempForm.Invoke(TempButton.Data("ReturnRoutine"), TempData)
        End If

        flowActions.Controls.Clear()
    End Sub

    Private Sub bActionRemoveFromBasket_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempButton As DataButton
        Dim TempRemoved, TempSelected As List(Of DataButton)
        Dim TempWorkUIDs As List(Of Long)

        ' Does nothing unless at least one item is selected and the user answers Yes.
        If CountSelectedItems() > 0 AndAlso MsgBox(Prg.Language.Translate("Remove the selected items from the basket?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            TempSelected = GetSelectedItems()
            TempWorkUIDs = New List(Of Long)
            TempRemoved = New List(Of DataButton)

            For Each TempButton In TempSelected
                TempWorkUIDs.Add(CLng(Val(TempButton.Data("WorkUID"))))
                TempRemoved.Add(TempButton)
            Next

            ' Only the WorkUIDs go to the database here. This control takes basket buttons out
            ' only in ProcessRemovedObjectBasketItem, reached from the removed monitor, or in a
            ' full GotObject rebuild.
            Prg.DB.RemoveItemsFromBasket(TempWorkUIDs)
        End If
    End Sub

    Private Sub bActionShow_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempButton As DataButton
        Dim TempSelected As List(Of DataButton) = GetSelectedItems()
        Dim TempSingle As Boolean = False

        ' UIShowPerson receives this flag, so it is True only when exactly one item is selected.
        If TempSelected.Count = 1 Then
            TempSingle = True
        End If

        Dim TempImage As Image

        For Each TempButton In TempSelected
            Select Case TempButton.Data("Type")
                Case "DBClasses.FileClass"
                    TempImage = Nothing
                    ' For files nothing is opened: the basket button's own image is replaced with
                    ' a 100 by 100 thumbnail built from element 1 of GetThumbnail's result.
                    TempImage = Prg.DB.GetThumbnail(TempButton.Data("WorkUID"))(1)
                    TempButton.Image = General.GetThumbnail(TempImage, 100, 100)
                Case "DBClasses.PersonClass"
                    UI.UIShowPerson(TempButton.Data("WorkUID"), TempSingle)
                Case "DBClasses.SalesRepClass"
                    UI.UIShowSalesRep(CLng(TempButton.Data("WorkUID")))
                Case "DBClasses.StoreClass"
                    UI.UIShowStore(CLng(TempButton.Data("WorkUID")))
                Case "DBClasses.ProductClass"
                    UI.UIShowProduct(TempButton.Data("WorkUID"))
                Case Else
                    Prg.ErrorManager.AddError(CStr("conBasket->bActionShow: Unknown type: " + TempButton.Data("Type")))
            End Select
        Next
    End Sub

    Private Sub BasketButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempButton As DataButton = CType(sender, DataButton)
        ' Selection is a toggle, so a second click deselects. The button is then recorded for the
        ' same-type actions, and the action availability is recomputed.
        TempButton.Selected = Not TempButton.Selected
        LastClickedButton = CType(sender, DataButton)
        FilterActions()
    End Sub

End Class
