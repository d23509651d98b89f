' A user control that edits a ShippingGridClass, which holds a handling fee, a list of zone names
' and a grid of shipping options. Each option has size and weight limits, metric and tracking
' flags, and one cost per zone. On load, the stored row string is decoded into
' ShippingGridItemClass objects in ShippingGridData and shown in the grid's fixed columns, and
' AddZoneColumns appends one column per zone after them. Cell edits write back to the matching
' object, found through the WorkUID in column 0; WorkUID N is the object at list index N-1. OK
' rebuilds the row data from the grid cells and raises EditOK with pairs for only the changed
' values, and Cancel raises EditCanceled.
Option Explicit On
Option Strict Off

Imports DBClasses

Public Class conShippingGridEditor
    ''' <summary>
    ''' The item under edit. It is read on load and by OK, Cancel and Copy, but never changed here;
    ''' edits leave only through the EditOK list.
    ''' </summary>
    Private ItemToEdit As ShippingGridClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    ''' <summary>
    ''' TempList is a flat list where each changed property takes two entries: "=" plus its
    ''' NewValues entry, then the new value as text.
    ''' </summary>
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    ''' <summary>
    ''' Backing objects for the grid rows. The object with WorkUID N sits at index N-1, which is how
    ''' cell edits find their object.
    ''' </summary>
    Private ShippingGridData As New List(Of ShippingGridItemClass)
    ''' <summary>
    ''' Count of fixed, non-zone columns, taken in Load before any zone column exists; zone i lives
    ''' at column (this + i).
    ''' </summary>
    Private ShippingGridOriginalColumnsCount As Integer = 0
    Private WorkUIDCount As Long = 0 ' used to create WorkUIDs

    ''' <summary>
    ''' Rebuilds every zone column from scratch. It resizes each object's zone values, cuts the grid
    ''' back to the fixed columns, then appends one filled column per zone, so it must run after any
    ''' change to the zone list's length.
    ''' </summary>
    Private Sub AddZoneColumns()
        Dim ZoneCount As Integer = listZoneNames.Items.Count
        Dim ItemIndex As Integer = 0

        For Each SGID As ShippingGridItemClass In ShippingGridData
            ' Keeps each object's ZoneValues exactly as long as the zone list before it is indexed
            ' below.
            SGID.SetZoneValuesCount(ZoneCount)
        Next

        ' Drops existing zone columns so repeated calls do not leave duplicates behind.
        gridShippingGrid.ColumnCount = ShippingGridOriginalColumnsCount

        If listZoneNames.Items.Count > 0 Then ' adding zone names to the grid's columns
            Dim ZoneName As String
            For ItemIndex = 0 To listZoneNames.Items.Count - 1
                ZoneName = listZoneNames.Items(ItemIndex)
                gridShippingGrid.ColumnCount += 1

                gridShippingGrid.Columns(gridShippingGrid.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                gridShippingGrid.Columns(gridShippingGrid.ColumnCount - 1).HeaderText = ZoneName
                Dim ColumnData As New List(Of String)
                For r As Integer = 0 To gridShippingGrid.RowCount - 1
                    ' Column 0 holds the row's WorkUID, so a row showing 3 reads
                    ' ShippingGridData(2).
                    Dim SGID As ShippingGridItemClass = ShippingGridData(CLng(gridShippingGrid.Item(0, r).Value) - 1)
                    ' A zero cost is shown as an empty cell rather than "0".
                    If SGID.ZoneValues(ItemIndex) <> 0 Then ColumnData.Add(CStr(SGID.ZoneValues(ItemIndex))) Else ColumnData.Add("")
                Next
                gridShippingGrid.FillColumn(gridShippingGrid.ColumnCount - 1, ColumnData, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Load reads fields from the stored item, so an item must be supplied before the control
    ''' loads.
    ''' </summary>
    Public Sub New(Optional ByRef TempItemToEdit As ShippingGridClass = Nothing, Optional ByVal TempGroupType As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must come before AddZoneColumns, which truncates the grid to this count.
        ShippingGridOriginalColumnsCount = gridShippingGrid.ColumnCount
        tHandling.Text = ItemToEdit.HandlingFee
        General.FillListBoxWithList(ItemToEdit.ZoneNames, listZoneNames, True)

        ' With no stored rows, the grid is not filled; zone columns are still added below.
        If ItemToEdit.GridRowsData <> "" Then
            ' GridRowsData is an encoded list of rows, and each row is itself an encoded list that
            ' LoadFromList consumes.
            Dim GridData As List(Of String) = General.DecodeMessage(ItemToEdit.GridRowsData)
            Dim SerializedShippingGridItem As String = ""
            For Each SerializedShippingGridItem In GridData
                Dim SGI As New ShippingGridItemClass
                ' WorkUIDs are handed out 1, 2, 3… in load order, so each one equals its list
                ' index + 1.
                WorkUIDCount += 1
                SGI.WorkUID = WorkUIDCount
                Dim SGIDecodedList As List(Of String) = General.DecodeMessage(SerializedShippingGridItem)
                SGI.LoadFromList(SGIDecodedList)
                ShippingGridData.Add(SGI)
            Next
            gridShippingGrid.FillGrid(ShippingGridData, "", False)
        End If
        ' Runs even with no rows so the zone headers still appear.
        AddZoneColumns()
    End Sub

    ''' <summary>
    ''' New rows start with tracking on, the unit system from business preferences, limits of 1 for
    ''' each dimension and weight, a cubic size of 0, and a zero cost for each existing zone.
    ''' </summary>
    Private Sub bAddShippingGridItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddShippingGridItem.Click
        WorkUIDCount += 1
        Dim SGI As New ShippingGridItemClass
        With SGI
            .HasTracking = True
            .IsMetric = Prg.DB.Business.Preferences.UseMetric
            .MaxWidth = 1
            .MaxLength = 1
            .MaxHeight = 1
            .MaxWeight = 1
            .MaxCubicSize = 0
            .Name = "Shipping"
            .WorkUID = WorkUIDCount
            .SetZoneValuesCount(listZoneNames.Items.Count)
        End With
        ShippingGridData.Add(SGI)

        ' The new row is the last one; FillRow writes the object's values into it.
        gridShippingGrid.RowCount += 1
        gridShippingGrid.FillRow(gridShippingGrid.RowCount - 1, SGI, "", False, "", False)
    End Sub

    ''' <summary>
    ''' Copies an edited cell into its backing object. Fixed columns map to a property through
    ''' ColDataProperty, and zone columns map to ZoneValues by their offset past the fixed columns.
    ''' </summary>
    Private Sub gridShippingGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridShippingGrid.CellEndEdit
        Dim ColumnIndex As Integer = -1
        Dim RowIndex As Integer = -1
        ColumnIndex = e.ColumnIndex
        RowIndex = e.RowIndex

        If ColumnIndex <= ShippingGridOriginalColumnsCount - 1 Then
            Dim PropertyName As String = ""
            PropertyName = gridShippingGrid.ColDataProperty(ColumnIndex)
            Dim WorkUID As Long = -1
            ' The WorkUID from column 0 picks the object at WorkUID - 1.
            WorkUID = gridShippingGrid.Item(0, RowIndex).Value

            Select Case PropertyName
                Case "IsMetricChoiceList"
                    Dim NewInput As String = ""
                    NewInput = gridShippingGrid.Item(ColumnIndex, RowIndex).Value
                    ' Only the exact text "Yes" sets True; any other value, including an empty
                    ' one, sets False.
                    If NewInput = "Yes" Then
                        ShippingGridData(WorkUID - 1).IsMetric = True
                    Else
                        ShippingGridData(WorkUID - 1).IsMetric = False
                    End If
                Case "HasTrackingChoiceList"
                    Dim NewInput As String = ""
                    NewInput = gridShippingGrid.Item(ColumnIndex, RowIndex).Value
                    If NewInput = "Yes" Then
                        ShippingGridData(WorkUID - 1).HasTracking = True
                    Else
                        ShippingGridData(WorkUID - 1).HasTracking = False
                    End If
                Case "Name"
                    Dim NewInput As String = ""
                    NewInput = gridShippingGrid.Item(ColumnIndex, RowIndex).Value
                    ShippingGridData(WorkUID - 1).Name = NewInput
                Case Else
                    Dim NewInput As Decimal = 0
                    ' Val reads the leading number, so "12.5kg" gives 12.5 and "abc" gives 0; the
                    ' cell is then rewritten with that number so grid and object agree.
                    NewInput = Val(gridShippingGrid.Item(ColumnIndex, RowIndex).Value)
                    General.SetPropertyValue(ShippingGridData(WorkUID - 1), PropertyName, NewInput)
                    gridShippingGrid.Item(ColumnIndex, RowIndex).Value = Val(gridShippingGrid.Item(ColumnIndex, RowIndex).Value).ToString
            End Select
        Else ' zone costs
            Dim WorkUID As Long = -1
            WorkUID = gridShippingGrid.Item(0, RowIndex).Value
            Dim ColumnValue As Decimal = 0
            ColumnValue = Val(gridShippingGrid.Item(ColumnIndex, RowIndex).Value)
            Dim ZoneNameIndex As Integer = -1
            ' For example, with 9 fixed columns, column 10 is zone index 1.
            ZoneNameIndex = ColumnIndex - ShippingGridOriginalColumnsCount

            ' Resizing first keeps ZoneNameIndex within range of ZoneValues.
            ShippingGridData(WorkUID - 1).SetZoneValuesCount(listZoneNames.Items.Count)
            ShippingGridData(WorkUID - 1).ZoneValues(ZoneNameIndex) = ColumnValue
            ' A zero cost is blanked, matching how AddZoneColumns displays zero.
            If ColumnValue <> 0 Then
                gridShippingGrid.Item(ColumnIndex, RowIndex).Value = ColumnValue.ToString
            Else
                gridShippingGrid.Item(ColumnIndex, RowIndex).Value = ""
            End If
        End If
    End Sub

    Private Sub bAddZoneName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddZoneName.Click
        Dim NewZoneName As String = ""
        ' An empty result, including a canceled InputBox, is ignored below.
        NewZoneName = InputBox(Prg.Language.Translate("Enter zone name to add"))
        If NewZoneName <> "" Then
            ' Duplicate names are rejected so each zone column header stays distinct.
            If General.FindItemInList(listZoneNames, NewZoneName, False) = -1 Then
                listZoneNames.Items.Add(NewZoneName)
                ' The new zone becomes the last column; all zone cells are refilled from the
                ' objects.
                AddZoneColumns()
            Else
                MsgBox(Prg.Language.Translate("This zone name is already in the list."))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the zone at the same index from the grid columns, the list and each object's
    ''' ZoneValues, keeping all three aligned.
    ''' </summary>
    Private Sub bRemoveZoneName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveZoneName.Click
        If listZoneNames.SelectedIndex > -1 Then
            If MsgBox(Prg.Language.Translate("Remove this zone?:") + " " + listZoneNames.SelectedItem, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The index is captured before the list entry is removed, because SelectedIndex
                ' changes after RemoveAt.
                Dim ZoneNameIndex As Integer = listZoneNames.SelectedIndex
                gridShippingGrid.Columns.RemoveAt(ShippingGridOriginalColumnsCount + ZoneNameIndex)
                listZoneNames.Items.RemoveAt(listZoneNames.SelectedIndex)

                For Each SGID As ShippingGridItemClass In ShippingGridData
                    SGID.ZoneValues.RemoveAt(ZoneNameIndex)
                Next
            End If
        Else
            MsgBox(Prg.Language.Translate("Please select a zone name first."))
        End If
    End Sub

    ''' <summary>
    ''' Only the list entry and column header change; each object's cost stays at the same index, so
    ''' the costs follow the renamed zone.
    ''' </summary>
    Private Sub bRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRename.Click
        If listZoneNames.SelectedIndex > -1 Then
            Dim NewZoneName As String = ""
            NewZoneName = InputBox(Prg.Language.Translate("Enter new zone name for ") + listZoneNames.SelectedItem, , listZoneNames.SelectedItem)
            ' An empty result, including a canceled InputBox, keeps the old name.
            If NewZoneName <> "" Then
                If General.FindItemInList(listZoneNames, NewZoneName, False) = -1 Then
                    listZoneNames.Items(listZoneNames.SelectedIndex) = NewZoneName
                    gridShippingGrid.Columns(listZoneNames.SelectedIndex + ShippingGridOriginalColumnsCount).HeaderText = NewZoneName
                Else
                    MsgBox(Prg.Language.Translate("This zone name is already in the list."))
                End If
            End If
        Else
            MsgBox(Prg.Language.Translate("Please select a zone name first."))
        End If
    End Sub

    ''' <summary>
    ''' Compares the handling fee, grid rows and zone names with the stored item and adds a pair for
    ''' each that differs. Rows are read from the grid cells, not from ShippingGridData.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' setting the outgoing list containing IDs that require change in the origin table of the edited item; IDs are pairs of "property" - "data"
        Dim ModifiedItemsIDs As New List(Of String) ' containing the IDs; using String instead of Object to make value copying possible
        ' NewValues is looked up by property name; each entry, prefixed with "=", forms the first
        ' half of a pair.
        Dim NewValues As Collection = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' Compared as numbers, so "5.00" against a stored 5 counts as unchanged, but a changed fee
        ' is sent as its raw text.
        If ItemToEdit.HandlingFee <> Val(tHandling.Text) Then
            ModifiedItemsIDs.Add("=" & NewValues("HandlingFee").ToString)
            ModifiedItemsIDs.Add(tHandling.Text)
        End If

        Dim SerializedGrid As New List(Of String)
        For r As Integer = 0 To gridShippingGrid.RowCount - 1
            Dim SerializedGridItem As New List(Of String)
            ' Each row holds the marker "v1" followed by name, length, width, height, weight,
            ' cubic size, metric flag, tracking flag, then one cost per zone column.
            SerializedGridItem.Add("v1")
            SerializedGridItem.Add(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colName"), r).Value)
            ' CDec(Val(...)) turns a blank or non-numeric cell into 0.
            SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colLength"), r).Value)).ToString)
            SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colWidth"), r).Value)).ToString)
            SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colHeight"), r).Value)).ToString)
            SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colWeight"), r).Value)).ToString)
            SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colCubicSize"), r).Value)).ToString)
            If gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colIsMetric"), r).Value = "Yes" Then SerializedGridItem.Add("True") Else SerializedGridItem.Add("False")
            If gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colHasTracking"), r).Value = "Yes" Then SerializedGridItem.Add("True") Else SerializedGridItem.Add("False")

            ' Zone costs follow column order, which matches the zone list order because the
            ' columns are built from it.
            For c As Integer = ShippingGridOriginalColumnsCount To gridShippingGrid.ColumnCount - 1
                SerializedGridItem.Add(CDec(Val(gridShippingGrid.Item(c, r).Value)).ToString)
            Next
            SerializedGrid.Add(General.EncodeMessage(SerializedGridItem))
        Next

        ' Rows are encoded one by one and then as a list, the same two-level nesting that Load
        ' decodes.
        Dim GridString As String = General.EncodeMessage(SerializedGrid)
        If ItemToEdit.GridRowsData <> GridString Then
            ModifiedItemsIDs.Add("=" & NewValues("GridRowsData").ToString)
            ModifiedItemsIDs.Add(GridString)
        End If

        ' Zone lists are compared in encoded form, so a rename, add or removal counts as a change.
        Dim ZoneArray As String = General.EncodeMessage(listZoneNames.Items)
        Dim OldZoneArray As String = General.EncodeMessage(ItemToEdit.ZoneNames)
        If OldZoneArray <> ZoneArray Then
            ModifiedItemsIDs.Add("=" & NewValues("ZoneNames").ToString)
            ModifiedItemsIDs.Add(ZoneArray)
        End If
        ' Raised even when nothing changed, in which case the list is empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, ModifiedItemsIDs)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    ''' <summary>
    ''' Handles the grid's row buttons. TempColName tells which button column was clicked, and the
    ''' row is taken from the current cell.
    ''' </summary>
    Private Sub GridPropertyDefinitionsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridShippingGrid.ButtonClicked
        Select Case TempColName
            Case "colAddCopy" ' duplicate this grid row
                ' The copy is built from the source row's displayed cells, not from its backing
                ' object.
                Dim RowIndex As Integer = gridShippingGrid.CurrentCell.RowIndex
                WorkUIDCount += 1
                Dim SGI As New ShippingGridItemClass
                With SGI
                    If gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colHasTracking"), RowIndex).Value = "Yes" Then .HasTracking = True Else .HasTracking = False
                    If gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colIsMetric"), RowIndex).Value = "Yes" Then .IsMetric = True Else .IsMetric = False
                    .MaxWidth = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colWidth"), RowIndex).Value
                    .MaxLength = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colLength"), RowIndex).Value
                    .MaxHeight = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colHeight"), RowIndex).Value
                    .MaxWeight = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colWeight"), RowIndex).Value
                    .MaxCubicSize = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colCubicSize"), RowIndex).Value
                    .Name = gridShippingGrid.Item(gridShippingGrid.FindColumnByName("colName"), RowIndex).Value
                    .WorkUID = WorkUIDCount
                    .SetZoneValuesCount(listZoneNames.Items.Count)
                    For z As Integer = 0 To listZoneNames.Items.Count - 1
                        ' Blank zone cells become 0 in the copy's object.
                        .ZoneValues(z) = CDec(Val(gridShippingGrid.Item(ShippingGridOriginalColumnsCount + z, RowIndex).Value))
                    Next
                End With
                ShippingGridData.Add(SGI)

                gridShippingGrid.RowCount += 1
                gridShippingGrid.FillRow(gridShippingGrid.RowCount - 1, SGI, "", False, "", False)
                For z As Integer = 0 To listZoneNames.Items.Count - 1
                    ' The new row's zone cells take the source row's displayed text, so blanks
                    ' stay blank.
                    gridShippingGrid.Item(ShippingGridOriginalColumnsCount + z, gridShippingGrid.RowCount - 1).Value = gridShippingGrid.Item(ShippingGridOriginalColumnsCount + z, RowIndex).Value
                Next
            Case "colRemove"
                ' Only the grid row is removed; because OK serializes from grid rows, the removed
                ' row is left out of the saved data.
                If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then gridShippingGrid.Rows.Remove(gridShippingGrid.CurrentRow)
        End Select
    End Sub

    ' copy the current item to the clipboard as text (serialized)
    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        ' Serializes the stored item, not the grid, so edits not yet sent with OK are not copied.
        ' The result is hex-encoded to give plain clipboard text.
        Dim idText As String = General.Serialize(ItemToEdit, True)
        idText = General.StringToHex(idText)
        Clipboard.Clear()
        Clipboard.SetText(idText)
    End Sub

    ' paste an item from the clipboard (deserialization)
    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim UsedText As String = Clipboard.GetText
        If UsedText <> "" Then
            ' Expects the hex form that Copy writes.
            UsedText = General.HexToString(UsedText)
            Dim NewSGC As New ShippingGridClass
            If UsedText <> "" Then
                ' Resetting the list and the counter makes WorkUIDs run from 1 again, keeping each
                ' equal to its list index + 1.
                ShippingGridData.Clear()
                WorkUIDCount = 0
                NewSGC = General.DeSerialize(UsedText, True)

                tHandling.Text = NewSGC.HandlingFee
                General.FillListBoxWithList(NewSGC.ZoneNames, listZoneNames, True)

                If NewSGC.GridRowsData <> "" Then
                    Dim GridData As List(Of String) = General.DecodeMessage(NewSGC.GridRowsData)
                    Dim SerializedShippingGridItem As String = ""
                    For Each SerializedShippingGridItem In GridData
                        Dim SGI As New ShippingGridItemClass
                        WorkUIDCount += 1
                        SGI.WorkUID = WorkUIDCount
                        Dim SGIDecodedList As List(Of String) = General.DecodeMessage(SerializedShippingGridItem)
                        SGI.LoadFromList(SGIDecodedList)
                        ShippingGridData.Add(SGI)
                    Next
                    ' Old rows are cleared before refilling, since FillGrid is given only the
                    ' pasted rows.
                    gridShippingGrid.RowCount = 0
                    gridShippingGrid.FillGrid(ShippingGridData, "", False)
                Else
                    gridShippingGrid.RowCount = 0
                End If
                ' Rebuilds the zone columns for the pasted zone list and resizes every object's
                ' zone values.
                AddZoneColumns()
                ' Confirms at once: OK compares the pasted grid, fee and zones with the stored
                ' item and raises EditOK with the differences.
                bOK_Click(Nothing, Nothing)
            Else
                MsgBox(Prg.Language.Translate("No data on clipboard."), MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
End Class
