''' <summary>
''' Extends DataGridView into a grid that fills rows from objects by reading, for each column, the
''' property path stored at the same index in ColDataProperty, with ColDataType as a parallel list
''' of column data types. SetObjectToMonitor binds the grid to one property of a parent WorkUID. It
''' resets the grid, registers added and removed monitors with EventMonitorClass, and fills one row
''' per existing child through FillNewRow, which also registers modified monitors for each row and
''' its child objects. Later monitor callbacks add, refresh or remove rows, or edit combo cell
''' items; rows are located by the WorkUID column and child items through WorkUIDLocations,
''' SimpleWorkUIDLocations and ComboCellWorkUIDs. Values holding more than one element become combo
''' cells, all others text cells. Mouse and edit handlers raise ButtonClicked, track the pressed
''' state of button cells and record the combo selection per row.
''' </summary>
Public Class DBGrid
    Inherits DataGridView

#Region "Dim Variables"
    ''' <summary>
    ''' Raised with the column-0 value of the pressed row and the button column's name after
    ''' General.RemoveNumbers, or with "RowChanged" when a non-button cell is pressed.
    ''' </summary>
    Public Event ButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    ''' <summary>
    ''' Raised after a fill, and after a monitor callback has added, refreshed or removed a row.
    ''' </summary>
    Public Event UpdatedGrid()
    ''' <summary>
    ''' Carries FillGrid's progress as a whole percentage; FillGrid always ends by raising it with
    ''' 100.
    ''' </summary>
    Public Event FillingGrid(ByVal TempPercent As Integer)
    ''' <summary>
    ''' Names of button columns whose ButtonClicked fires on mouse down instead of on click; the
    ''' click handler skips these columns, so one press raises the event once.
    ''' </summary>
    Public RaiseEventsOnMouseDown As New List(Of String)
    ''' <summary>
    ''' The combo editing control currently subscribed to ComboIndexChanged, kept so CellEndEdit can
    ''' unsubscribe that same control.
    ''' </summary>
    Private ComboEditingControl As ComboBox = Nothing
    ''' <summary>
    ''' Selected combo index per row index, grown by ComboIndexChanged to cover the row count; it
    ''' starts with a single element.
    ''' </summary>
    Private _ComboSelectedIndex(0) As Integer
    Private _ComboSelectedValue(0) As String
    ''' <summary>
    ''' One data property path per column, by column index; an underscore in a path is read as a
    ''' dot, and "" or "-" marks a column that takes no data.
    ''' </summary>
    Private _ColDataProperty As New System.Collections.Specialized.StringCollection
    ''' <summary>
    ''' Data type per column, by the same index as ColDataProperty; "List" marks a column whose
    ''' child items are monitored for adds and removes, and "Single" makes FillRow take the first
    ''' element of a list value.
    ''' </summary>
    Private _ColDataType As New System.Collections.Specialized.StringCollection
    ''' <summary>
    ''' WorkUID of the parent bound by SetObjectToMonitor; while it is 0, FillRow and
    ''' RemoveRowByItem add or remove no per-row modified monitors.
    ''' </summary>
    Private MonitorWorkUID As Long = 0
    Private MonitorPropertyName As String = ""
    ''' <summary>
    ''' WorkUIDs of row objects that already have a modified monitor, so refilling a row does not
    ''' register a second one.
    ''' </summary>
    Private CurrentMonitors As New List(Of Long)
    ''' <summary>
    ''' Keyed "column.row", for example "3.5". Each entry lists child WorkUIDs in the same order as
    ''' the items of that combo cell, so a position in the list is also a combo item index. This and
    ''' the next two collections are created only by SetObjectToMonitor.
    ''' </summary>
    Private ComboCellWorkUIDs As Collection = Nothing
    ''' <summary>
    ''' Keyed by the WorkUID of a child held in a list column; each entry lists the grid locations
    ''' (column index and row index) where that child appears.
    ''' </summary>
    Private WorkUIDLocations As Collection = Nothing
    ''' <summary>
    ''' Keyed by the WorkUID of a single child object; each entry holds locations with Column -1 and
    ''' Row set to the owning row object's WorkUID, not a grid row index.
    ''' </summary>
    Private SimpleWorkUIDLocations As Collection = Nothing
    ''' <summary>
    ''' Column AutoSizeMode values saved by DisableAutoSize, keyed by the column index as text.
    ''' </summary>
    Private AutoSizeMemory As New Collection
    ''' <summary>
    ''' Columns created by InsertTextColumn, so RemoveAddedTextColumns can remove exactly those.
    ''' </summary>
    Private AddedTextColumns As New List(Of DataGridViewTextBoxColumn)
    Private _AllowSort As Boolean = True
    ''' <summary>
    ''' Each callback is wrapped once per grid, so every registration with EventMonitorClass passes
    ''' the same delegate instance.
    ''' </summary>
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    Private ObjDelegate_AddedChildObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedChildObjectDelegate)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    Private ObjDelegate_ModifiedChildObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedChildObjectDelegate)
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)
    Private ObjDelegate_RemovedChildObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedChildObjectDelegate)
#End Region

    ''' <summary>
    ''' Mono's cell collection inserts a cell set here without removing the one it replaces, so
    ''' that one is removed and the row keeps one cell per column. Nor does Mono repaint the cell
    ''' as .NET does for a replaced cell, so it is invalidated here. Mono's grid holds its current
    ''' cell as the cell itself: when the replaced cell is current, the new one is made current
    ''' before the old one is removed, whose column index would otherwise point past the row.
    ''' </summary>
    Default Public Overloads Property Item(ByVal TempColIndex As Integer, ByVal TempRowIndex As Integer) As DataGridViewCell
        Get
            Return MyBase.Item(TempColIndex, TempRowIndex)
        End Get
        Set(ByVal value As DataGridViewCell)
            MyBase.Item(TempColIndex, TempRowIndex) = value
            If Rows(TempRowIndex).Cells.Count > ColumnCount AndAlso CurrentCell Is Rows(TempRowIndex).Cells(TempColIndex + 1) Then SetCurrentCellAddressCore(TempColIndex, TempRowIndex, False, False, False)
            If Rows(TempRowIndex).Cells.Count > ColumnCount Then Rows(TempRowIndex).Cells.RemoveAt(TempColIndex + 1)
            InvalidateCell(TempColIndex, TempRowIndex)
        End Set
    End Property
    Public Property ComboSelectedIndex(ByVal TempIndex As Integer)
        Get
            ' An index past the array returns -1 instead of throwing; with the initial one-element
            ' array, every row above 0 reads -1 until ComboIndexChanged grows it.
            If TempIndex > _ComboSelectedIndex.GetUpperBound(0) Then Return -1
            Return _ComboSelectedIndex(TempIndex)
        End Get
        Set(ByVal value)

        End Set
    End Property
    Public Property ComboSelectedValue(ByVal TempIndex As Integer)
        Get
            ' Same bound check as ComboSelectedIndex, returning "" for rows not yet recorded.
            If TempIndex > _ComboSelectedValue.GetUpperBound(0) Then Return ""
            Return _ComboSelectedValue(TempIndex)
        End Get
        Set(ByVal value)

        End Set
    End Property

    ''' <summary>
    ''' The attribute lets the designer edit the paths as a list of strings. Entry n belongs to
    ''' column n, so entries must be inserted and removed together with their columns.
    ''' </summary>
    <System.ComponentModel.Editor("System.Windows.Forms.Design.StringCollectionEditor, System.Design, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property ColDataProperty() As System.Collections.Specialized.StringCollection
        Get
            Return _ColDataProperty
        End Get
        Set(ByVal value As System.Collections.Specialized.StringCollection)
            _ColDataProperty = value
        End Set
    End Property
    <System.ComponentModel.Editor("System.Windows.Forms.Design.StringCollectionEditor, System.Design, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property ColDataType() As System.Collections.Specialized.StringCollection
        Get
            Return _ColDataType
        End Get
        Set(ByVal value As System.Collections.Specialized.StringCollection)
            _ColDataType = value
        End Set
    End Property

    ''' <summary>
    ''' Applies only to the columns present when the value is set; a column added later keeps its
    ''' own SortMode.
    ''' </summary>
    Public Property AllowSort As Boolean
        Get
            Return _AllowSort
        End Get
        Set(value As Boolean)
            _AllowSort = value
            For Each TempColumn As DataGridViewColumn In Columns
                If _AllowSort = True Then
                    TempColumn.SortMode = DataGridViewColumnSortMode.Automatic
                Else
                    TempColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                End If
            Next
        End Set
    End Property

#Region "Data Binding Functions"
#Region "Functions for the event monitors"
    ''' <summary>
    ''' Called by EventMonitorClass when an object is added under the monitored parent property; the
    ''' new object becomes the new last row.
    ''' </summary>
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ProcessAddedObject(TempWorkUID, TempParentWorkUID, TempData)
    End Sub
    Private Sub ProcessAddedObject(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempObject As Object)
        FillNewRow(TempObject)
        RaiseEvent UpdatedGrid()
    End Sub
    ''' <summary>
    ''' Handles a child added to a list held by some row. For each column whose object part equals
    ''' the changed property name, the child's value for the column's last path segment is appended
    ''' to the combo cell of the parent's row. The child's WorkUID is appended at the same position
    ''' in ComboCellWorkUIDs, so later modify and remove calls can find the item by index.
    ''' </summary>
    Private Sub AddedChildObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        For TempColIndex As Integer = 0 To ColumnCount - 1
            If GetColumnObjectName(TempColIndex) = TempPropertyName Then
                Dim TempProperty As String = ""
                TempProperty = GetColumnPropertyName(TempColIndex)
                Dim Temp As Object = Nothing
                Temp = General.GetPropertyValue(TempData, TempProperty, False, False)
                Dim TempRow As Integer = -1
                ' The parent row is found by matching the WorkUID column; -1 means the parent is
                ' not shown, and only an error is logged.
                TempRow = FindRow("WorkUID", TempParentWorkUID)
                If TempRow > -1 Then
                    General.GridComboCellAddItem(Me, TempColIndex, TempRow, Temp)
                    ' The "column.row" list is created on the first child, because FillNewRow
                    ' stores one only when the row already had children.
                    If Not ComboCellWorkUIDs.Contains(TempColIndex.ToString & "." & TempRow.ToString) Then ComboCellWorkUIDs.Add(New List(Of Long), TempColIndex.ToString & "." & TempRow.ToString)
                    ' The child gets its own modified monitor, so later edits to it reach
                    ' ModifiedChildObjectDelegate.
                    EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedChildObjectDelegate, TempWorkUID, Name & "." & TempWorkUID.ToString, True)
                    If WorkUIDLocations.Contains(TempWorkUID.ToString) Then
                        WorkUIDLocations(TempWorkUID.ToString).add(New GridLocationClass With {.Column = TempColIndex, .Row = TempRow})
                    Else
                        Dim TempGridLocation As New List(Of GridLocationClass)
                        TempGridLocation.Add(New GridLocationClass With {.Column = TempColIndex, .Row = TempRow})
                        WorkUIDLocations.Add(TempGridLocation, TempWorkUID.ToString)
                    End If
                    ComboCellWorkUIDs(TempColIndex.ToString & "." & TempRow.ToString).Add(TempWorkUID)
                Else
                    Prg.ErrorManager.AddError("DBGrid->AddedChildObjectDelegate: Could not find row for WorkUID: " & TempParentWorkUID.ToString)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called when a row object changes; the whole row is refilled from the object.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        ProcessModifiedObject(TempWorkUID, TempParentWorkUID, TempObject)
    End Sub
    Private Sub ProcessModifiedObject(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempObject As Object)
        ' FillRow with an empty start filter resets the row first, so no cell from the earlier
        ' fill remains.
        Dim TempRow As Integer = FindRow("WorkUID", TempWorkUID)
        FillRow(TempRow, TempObject, , , "", True)
        RaiseEvent UpdatedGrid()
    End Sub
    ''' <summary>
    ''' Takes one of two paths for a changed child. A child listed in WorkUIDLocations is an item of
    ''' combo cells, and its item text is replaced in place. Any other child is a single object,
    ''' found through SimpleWorkUIDLocations, and the columns it feeds are refilled.
    ''' </summary>
    Private Sub ModifiedChildObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        If WorkUIDLocations.Contains(TempWorkUID.ToString) Then
            For Each TempLocation As GridLocationClass In WorkUIDLocations(TempWorkUID.ToString)
                Dim TempItemIndex As Integer = -1
                Dim TempColIndex As Integer = TempLocation.Column
                ' The row is the one FindRow returns for the first positive parent WorkUID that
                ' matches; later parents are skipped once TempItemIndex is set.
                For TempIndex As Integer = 0 To TempObject.ParentWorkUIDs.Count - 1
                    If TempObject.ParentWorkUIDs(TempIndex) > 0 And TempItemIndex < 0 Then
                        TempItemIndex = FindRow("WorkUID", TempObject.ParentWorkUIDs(TempIndex))
                    End If
                Next
                ' The position of the child's WorkUID in that cell's list is the index of the
                ' combo item to replace.
                Dim TempList As List(Of Long) = ComboCellWorkUIDs(TempColIndex.ToString & "." & TempItemIndex.ToString)
                Dim TempIndex2 As Integer = General.FindItemInList(TempList, TempWorkUID)
                Dim TempColName As String = ""
                TempColName = GetColumnPropertyName(TempColIndex)
                Dim TempData As Object = Nothing
                TempData = General.GetPropertyValue(TempObject, TempColName, False, False)
                ' A list-valued property contributes only its first element to the combo item.
                If TempData.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
                    General.GridComboModifyItem(Me, TempColIndex, TempItemIndex, TempIndex2, TempData(0), "")
                Else
                    General.GridComboModifyItem(Me, TempColIndex, TempItemIndex, TempIndex2, TempData, "")
                End If
            Next
        Else
            ' Each location here stores the owning row object's WorkUID rather than a grid index,
            ' so the row is found again from the child's ParentWorkUIDs.
            For Each TempLocation As GridLocationClass In SimpleWorkUIDLocations(TempWorkUID.ToString)
                Dim TempObjectType As String = ""
                ' The type name is reduced to a column prefix: a type named X.AddressClass becomes
                ' "Address" after the namespace and the trailing "Class" are dropped.
                TempObjectType = TempObject.GetType.ToString
                If TempObjectType.Contains(".") Then TempObjectType = TempObjectType.Substring(TempObjectType.LastIndexOf(".") + 1)
                If TempObjectType.EndsWith("Class") Then TempObjectType = TempObjectType.Substring(0, TempObjectType.Length - "Class".Length)
                Dim TempRow As Integer = -1
                For TempIndex As Integer = 0 To TempObject.ParentWorkUIDs.Count - 1
                    If TempObject.ParentWorkUIDs(TempIndex) > 0 And TempRow < 0 Then
                        TempRow = FindRow("WorkUID", TempObject.ParentWorkUIDs(TempIndex))
                    End If
                Next
                If TempRow > -1 Then
                    ' With that prefix used both as the filter and as the part to strip, only
                    ' columns whose path starts with it are refilled, and they are read from the
                    ' child. A column path "Address_City" becomes "Address.City" and then "City".
                    FillRow(TempRow, TempObject, TempObjectType, True, TempObjectType)
                Else
                    If Not IsNothing(TempObject) Then
                        Prg.ErrorManager.AddError("DBGrid->ModifiedChildObjectDelegate row not found with object:" & vbNewLine & TempObject.GetType.ToString)
                    Else
                        Prg.ErrorManager.AddError("DBGrid->ModifiedChildObjectDelegate row not found with object: nothing.")
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Called when an object is removed from the monitored parent property.
    ''' </summary>
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ProcessRemovedObject(TempWorkUID, TempParentWorkUID)
    End Sub
    ''' <summary>
    ''' The object's monitors are dropped before its row is removed; listeners are told afterwards.
    ''' </summary>
    Private Sub ProcessRemovedObject(ByVal TempWorkUID As Long, ByVal TempObjectRemovedFromWorkUID As Integer)
        EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
        RemoveRowByItem("WorkUID", TempWorkUID)
        RaiseEvent UpdatedGrid()
    End Sub

    ''' <summary>
    ''' Removes a child from the combo cells of rows whose column-0 value equals the parent WorkUID;
    ''' other rows that hold the same child keep it.
    ''' </summary>
    Private Sub RemovedChildObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        Try
            Dim TempLocations As New List(Of GridLocationClass)
            If WorkUIDLocations.Contains(TempWorkUID.ToString) Then
                For Each TempLocation As GridLocationClass In WorkUIDLocations(TempWorkUID.ToString)
                    Dim TempColIndex As Integer = TempLocation.Column
                    Dim TempRowIndex As Integer = TempLocation.Row
                    ' Column 0 is read as the row's WorkUID; Val turns its text into a number for
                    ' the comparison.
                    If Val(Me.Item(0, TempRowIndex).Value) = TempParentWorkUID Then
                        Dim TempItemIndex As Integer = -1
                        Dim TempList As List(Of Long) = ComboCellWorkUIDs(TempColIndex.ToString & "." & TempRowIndex.ToString)
                        TempItemIndex = General.FindItemInList(TempList, TempWorkUID)
                        General.GridComboRemoveItem(Me, TempColIndex, TempRowIndex, TempItemIndex)
                        ' The WorkUID list shrinks at the same index as the combo items, keeping
                        ' both in the same order.
                        TempList.RemoveAt(TempItemIndex)
                        ' Matching locations are collected and removed after the loop, because a
                        ' list cannot change while For Each walks over it.
                        TempLocations.Add(TempLocation)
                    End If
                Next
                For Each TempItem In TempLocations
                    WorkUIDLocations(TempWorkUID.ToString).Remove(TempItem)
                Next
                ' Once no location of the child remains, its monitors are removed as well.
                If WorkUIDLocations(TempWorkUID.ToString).Count = 0 Then EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
            End If
        Catch ex As Exception
            ' A failure, such as a missing "column.row" key, is logged with the grid name instead
            ' of propagating back to EventMonitorClass.
            Prg.ErrorManager.AddError("DBGrid->RemovedChildObjectDelegate: " & ex.Message & vbNewLine & "Name: " & Name)
        End Try
    End Sub
    ''' <summary>
    ''' Stops monitoring a child and removes the row whose WorkUID column holds that child's
    ''' WorkUID.
    ''' </summary>
    Private Sub ProcessRemovedChildObject(ByVal TempWorkUID As Long, ByVal TempObjectRemovedFromWorkUID As Integer)
        EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
        RemoveRowByItem("WorkUID", TempWorkUID)
    End Sub
#End Region
#Region "Grid Public Functions"
    ''' <summary>
    ''' Compares case-insensitively against every row of the column found by name prefix; an unknown
    ''' column logs an error and returns False.
    ''' </summary>
    Public Function DoesColumnContain(ByVal TempColName As String, ByVal TempItemToFind As String) As Boolean
        Dim TempReturn As Boolean = False
        Dim TempColIndex As Integer = -1
        TempColIndex = FindColumnByName(TempColName)
        If TempColIndex > -1 Then
            TempItemToFind = TempItemToFind.ToLower
            For TempRowIndex As Integer = 0 To RowCount - 1
                If Me.Item(TempColIndex, TempRowIndex).Value.ToLower = TempItemToFind Then
                    TempReturn = True
                End If
            Next
        Else
            Prg.ErrorManager.AddError("DBGrid->DoesColumnContain: Could not find column name: " & vbNewLine & TempColName & vbNewLine & "Grid name: " & vbNewLine & Name)
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Sums every column from the start column through the end column inclusive, by position, so
    ''' hidden columns between the two are summed as well.
    ''' </summary>
    Public Sub AddTotalRow(ByVal TempRowText As String, ByVal TempStartColName As String, ByVal TempEndColName As String)
        Dim TempStartCol As Integer = FindColumnByName(TempStartColName)
        Dim TempEndCol As Integer = FindColumnByName(TempEndColName)
        Dim TempColList As New List(Of String)
        For TempColIndex As Integer = TempStartCol To TempEndCol
            TempColList.Add(Columns(TempColIndex).Name)
        Next
        AddTotalRow(TempRowText, General.ListToStringArray(TempColList))
    End Sub
    ''' <summary>
    ''' Each listed column is summed with Val over all current rows before the total row is
    ''' appended. Cells "12.5" and "3" give 15.5, and text that Val cannot read adds 0.
    ''' </summary>
    Public Sub AddTotalRow(ByVal TempRowText As String, ByVal TempColNames() As String)
        Dim TempColIndexes As New List(Of Integer)
        Dim TempValues As New List(Of Decimal)
        For Each TempColName As String In TempColNames
            Dim TempColIndex As Integer = FindColumnByName(TempColName)
            TempColIndexes.Add(TempColIndex)
            Dim TempValue As Decimal = 0
            For TempRowIndex As Integer = 0 To RowCount - 1
                Dim TempDecimal As Decimal = 0
                TempDecimal = Val(Me.Item(TempColIndex, TempRowIndex).Value)
                TempValue = TempValue + TempDecimal
            Next
            TempValues.Add(TempValue)
        Next
        ' The total row becomes the last row and is labelled in column 0; RemoveTotalRow relies on
        ' it staying last.
        RowCount = RowCount + 1
        PrepareGrid(RowCount - 1, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
        Item(0, RowCount - 1).Value = TempRowText
        For TempIndex = 0 To TempColIndexes.Count - 1
            Item(TempColIndexes(TempIndex), RowCount - 1).Value = TempValues(TempIndex)
        Next
    End Sub
    Public Sub RemoveTotalRow()
        ' Drops the last row, which is the total row only if no row was added after AddTotalRow.
        RowCount = RowCount - 1
    End Sub
    Public Sub RemoveAddedColumns() 'Legacy. This would not clear out all columns.
        RemoveAddedTextColumns()
    End Sub
    ''' <summary>
    ''' Each column's metadata entries are removed at its current index before the column itself, so
    ''' ColDataProperty and ColDataType stay aligned with the remaining columns.
    ''' </summary>
    Public Sub RemoveAddedTextColumns()
        For Each TempColumn As DataGridViewTextBoxColumn In AddedTextColumns
            Dim TempColIndex As Integer = -1
            TempColIndex = FindColumn(TempColumn)
            ColDataProperty.RemoveAt(TempColIndex)
            ColDataType.RemoveAt(TempColIndex)
            Columns.Remove(TempColumn)
        Next
        AddedTextColumns.Clear()
    End Sub
    ''' <summary>
    ''' Inserts the column, its data path and its data type at the same index, keeping the three
    ''' lists aligned. Without a given name the column is called "NewColumn" plus the number of
    ''' columns added so far, for example "NewColumn2" for the third.
    ''' </summary>
    Public Function InsertTextColumn(ByVal TempIndex As Integer, ByVal TempHeaderText As String, ByVal TempDataProperty As String, ByVal TempDataType As String, Optional ByVal TempAlignment As System.Windows.Forms.DataGridViewContentAlignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft, Optional ByVal TempColName As String = "") As Object
        Dim Temp As New DataGridViewTextBoxColumn
        With Temp
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Name = "NewColumn" & AddedTextColumns.Count.ToString
            .HeaderText = TempHeaderText
            .DefaultCellStyle.Alignment = TempAlignment
            If TempColName <> "" Then .Name = TempColName
        End With
        ColDataProperty.Insert(TempIndex, TempDataProperty)
        ColDataType.Insert(TempIndex, TempDataType)
        Columns.Insert(TempIndex, Temp)
        AddedTextColumns.Add(Temp)
        Return Temp
    End Function

    ''' <summary>
    ''' Turns the array into a list and reads the columns through the list overload.
    ''' </summary>
    Public Function GetData(ByRef TempColNames() As String) As List(Of List(Of String))
        Return GetData(General.ArrayStringToList(TempColNames))
    End Function
    ''' <summary>
    ''' Returns one list of strings per row, holding only the named columns in the order given; each
    ''' unknown name is logged once and left out.
    ''' </summary>
    Public Function GetData(ByRef TempColNames As List(Of String)) As List(Of List(Of String))
        Dim TempData As New List(Of List(Of String))
        Dim TempColIndexes As New List(Of Integer) 'figure out what columns the user really wants.
        Dim TempInvalidColumns As New List(Of String)
        For Each TempColName As String In TempColNames
            Dim TempColIndex As Integer = FindColumnByName(TempColName)
            If TempColIndex > -1 Then
                TempColIndexes.Add(TempColIndex)
            Else
                If Not TempInvalidColumns.Contains(TempColName) Then
                    TempInvalidColumns.Add(TempColName)
                    Prg.ErrorManager.AddError(Prg.Language.Translate("Column name not found: " & TempColName))
                End If
            End If
        Next
        For TempRow = 0 To RowCount - 1
            Dim TempList As New List(Of String)
            For Each TempColIndex In TempColIndexes
                Dim TempData2 As Object = Me.Item(TempColIndex, TempRow).Value
                Select Case TempData2.GetType.ToString
                    Case "System.String"
                        ' In a column formatted as currency ("C") or number ("N"), the shown text
                        ' is turned back into a decimal by General.GetDecimalFromCurrencyString
                        ' before it is returned as text.
                        If Columns(TempColIndex).DefaultCellStyle.Format.StartsWith("C") _
                        Or Columns(TempColIndex).DefaultCellStyle.Format.StartsWith("N") Then
                            Dim TempDecimal As Decimal = General.GetDecimalFromCurrencyString(TempData2)
                            TempList.Add(TempDecimal.ToString)
                        Else
                            TempList.Add(TempData2)
                        End If
                    Case Else
                        Prg.ErrorManager.AddError("DBGrid->GetData Error: Type not found: " & TempData2.GetType.ToString)
                        ' A non-string cell ends the whole read: setting the loop variable to
                        ' RowCount stops the outer loop after the current, partly filled row has
                        ' been added.
                        TempRow = RowCount
                End Select
            Next
            TempData.Add(TempList)
        Next
        Return TempData
    End Function
    ''' <summary>
    ''' Binds the grid to property TempPropertyName of object TempParentWorkUID. Rows and old
    ''' monitors are cleared and the three location collections recreated before any monitor is
    ''' registered, because the callbacks and FillNewRow write into those collections.
    ''' </summary>
    Public Sub SetObjectToMonitor(ByVal TempParentWorkUID As Long, ByVal TempPropertyName As String)
        Me.RowCount = 0
        EventMonitorClass.RemoveMonitors(Me)
        CurrentMonitors.Clear()
        ComboCellWorkUIDs = New Collection
        WorkUIDLocations = New Collection
        SimpleWorkUIDLocations = New Collection
        MonitorWorkUID = TempParentWorkUID
        MonitorPropertyName = TempPropertyName
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, MonitorWorkUID, MonitorPropertyName, Name & "." & TempPropertyName, True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, MonitorWorkUID, MonitorPropertyName, Name & "." & TempPropertyName)
        Dim TempObject = Nothing
        ' The existing children are loaded once here; after this, only monitor callbacks change
        ' the rows.
        TempObject = Prg.DB.GetPropertyValue("ObjectFromWorkUID", MonitorWorkUID, MonitorPropertyName)
        If Not IsNothing(TempObject) Then
            If TempObject.Count > 0 Then
                FillNewRows(TempObject)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves each column's AutoSizeMode by index and turns auto sizing off; EnableAutoSize must
    ''' follow with the same columns, or the saved keys will not match.
    ''' </summary>
    Public Sub DisableAutoSize()
        AutoSizeMemory.Clear()
        For TempIndex As Integer = 0 To ColumnCount - 1
            AutoSizeMemory.Add(Columns(TempIndex).AutoSizeMode, TempIndex.ToString)
            Columns(TempIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Next
    End Sub
    Public Sub EnableAutoSize()
        For TempIndex As Integer = 0 To ColumnCount - 1
            Columns(TempIndex).AutoSizeMode = AutoSizeMemory(TempIndex.ToString)
        Next
    End Sub
    ''' <summary>
    ''' Writes only cells that do not already hold that exact image object, so repeated calls leave
    ''' unchanged cells alone.
    ''' </summary>
    Public Sub InitGridButtons(ByRef TempGrid As DataGridView, ByVal TempButtonColName As String, ByRef TempImage As Image, ByRef TempToolTipText As String)
        For TempRowIndex = 0 To TempGrid.RowCount - 1
            If TempGrid.Item(TempButtonColName, TempRowIndex).Value IsNot TempImage Then
                TempGrid.Item(TempButtonColName, TempRowIndex).Value = TempImage
                TempGrid.Item(TempButtonColName, TempRowIndex).ToolTipText = TempToolTipText
            End If
        Next
    End Sub
    Public Sub InitGridButtons(ByRef TempGrid As DataGridView, ByVal TempRow As Integer, ByVal TempButtonColName As String, ByRef TempImage As Image, ByRef TempToolTipText As String)
        If TempGrid.Item(TempButtonColName, TempRow).Value IsNot TempImage Then
            TempGrid.Item(TempButtonColName, TempRow).Value = TempImage
            TempGrid.Item(TempButtonColName, TempRow).ToolTipText = TempToolTipText
        End If
    End Sub
    '''<summary> Updates rows, sets the buttons, tool tip and row images </summary>
    Public Sub PrepareGrid(ByVal TempRowCount As Integer, ByVal TempClearRows As Boolean, Optional ByRef TempButtonImages As Dictionary(Of String, Object) = Nothing, Optional ByRef TempButtonToolTipTexts As Dictionary(Of String, Object) = Nothing)
        If TempClearRows Then Me.RowCount = 0
        If Me.RowCount <> TempRowCount Then Me.RowCount = TempRowCount
        If Not IsNothing(TempButtonImages) Then
            For Each TempButtonImage As KeyValuePair(Of String, Object) In TempButtonImages
                Dim TempImage As Image = TempButtonImage.Value
                Dim TempColName As String = TempButtonImage.Key
                For ColIndex As Integer = 0 To ColumnCount - 1
                    If Columns(ColIndex).Name.StartsWith(TempColName) Then InitGridButtons(Me, Columns(ColIndex).Name, TempImage, TempButtonToolTipTexts(TempColName))
                Next
            Next
        End If
    End Sub
    '''<summary> Updates a single row, sets the buttons, tool tip and row image </summary>
    Public Sub PrepareGrid(ByVal TempRow As Integer, Optional ByRef TempButtonImages As Dictionary(Of String, Object) = Nothing, Optional ByRef TempButtonToolTipTexts As Dictionary(Of String, Object) = Nothing)
        If TempRow > RowCount - 1 Then Me.RowCount = TempRow
        If Not IsNothing(TempButtonImages) Then
            For Each TempButtonImage As KeyValuePair(Of String, Object) In TempButtonImages
                Dim TempImage As Image = TempButtonImage.Value
                Dim TempColName As String = TempButtonImage.Key
                For ColIndex As Integer = 0 To ColumnCount - 1
                    If Columns(ColIndex).Name.StartsWith(TempColName) Then InitGridButtons(Me, TempRow, Columns(ColIndex).Name, TempImage, TempButtonToolTipTexts(TempColName))
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Replaces all rows with one per item of TempData, each filled through FillRow. Auto sizing is
    ''' suspended so columns are not remeasured after every cell, and the saved modes are restored
    ''' by index afterwards. A Microsoft.VisualBasic.Collection is not filled: an error is logged,
    ''' yet FillingGrid(100) and UpdatedGrid are still raised.
    ''' </summary>
    Public Sub FillGrid(ByRef TempData As Object, Optional ByVal TempPrefix As String = "", Optional ByVal TempReadOnly As Boolean = True)
        If TempData.GetType.ToString = "Microsoft.VisualBasic.Collection" Then
            Prg.ErrorManager.AddError("DBGrid->FillGrid Implement Collection Object in grid: " & Me.Name)
        Else
            Dim TempAutoSizeList As New List(Of DataGridViewAutoSizeColumnMode)
            For TempIndex As Integer = 0 To ColumnCount - 1
                TempAutoSizeList.Add(Columns(TempIndex).AutoSizeMode)
                Columns(TempIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next
            Dim TempTotal As Integer = TempData.Count
            Dim TempCount As Integer = 0
            RowCount = 0
            RowCount = TempTotal
            For TempCount = 0 To TempTotal - 1
                FillRow(TempCount, TempData(TempCount), TempPrefix, False, , TempReadOnly)
                ' The percentage is rounded to Integer: item 3 of 8 gives 37.5, which becomes 38.
                RaiseEvent FillingGrid(TempCount / TempTotal * 100)
            Next
            For TempIndex As Integer = 0 To ColumnCount - 1
                Columns(TempIndex).AutoSizeMode = TempAutoSizeList(TempIndex)
            Next
        End If
        RaiseEvent FillingGrid(100)
        RaiseEvent UpdatedGrid()
    End Sub
    ''' <summary>
    ''' Lists the names of non-button columns that have a data path, optionally only those whose
    ''' path, with underscores read as dots, starts with TempMustStartWith. Columns past the end of
    ''' ColDataProperty are left out.
    ''' </summary>
    Private Function GetColumnNames(Optional ByVal TempMustStartWith As String = "") As List(Of String)
        Dim TempList As New List(Of String)
        Dim TempIncreasedRow As Boolean = False
        ' Column kinds are read from the cells of row 0, so an empty grid gets a temporary row
        ' that is removed again before returning.
        If RowCount = 0 Then
            RowCount = RowCount + 1
            TempIncreasedRow = True
        End If
        For Col As Integer = 0 To ColumnCount - 1
            If Not Item(Col, 0).GetType.ToString.EndsWith(".ButtonCell") Then
                'ColDataProperty is sometimes not assigned the same amount of times as columns
                If ColDataProperty.Count - 1 >= Col _
                AndAlso (ColDataProperty(Col).Replace("_", ".").StartsWith(TempMustStartWith) _
                Or TempMustStartWith = "") Then
                    Dim TempColName As String = ""
                    TempColName = Columns(Col).Name
                    TempList.Add(TempColName)
                End If
            End If
        Next
        If TempIncreasedRow Then RowCount = RowCount - 1
        Return TempList
    End Function
    ''' <summary>
    ''' Clears one row before a full refill, judging column kinds from row 0. Text cells are
    ''' emptied, other non-button cells are replaced by empty text cells, and image columns get the
    ''' white square image.
    ''' </summary>
    Private Sub ResetRow(ByVal TempRow As Integer)
        For ColIndex As Integer = 0 To ColumnCount - 1
            ' Column 0 holds the row's WorkUID; its modified monitor is removed here, and FillRow
            ' adds it again when it reaches the WorkUID property.
            If ColIndex = 0 AndAlso Me.Item(ColIndex, TempRow).Value <> "" Then
                RemoveMonitor(Val(Me.Item(ColIndex, TempRow).Value))
            End If
            If Not Item(ColIndex, 0).GetType.ToString.EndsWith(".ButtonCell") Then
                If Not Item(ColIndex, 0).GetType.ToString.EndsWith("DataGridViewImageCell") Then
                    If Me.Item(ColIndex, TempRow).GetType.ToString.EndsWith("DataGridViewTextBoxCell") Then
                        Me.Item(ColIndex, TempRow).Value = ""
                    Else
                        Dim TempCell As New DataGridViewTextBoxCell
                        Me.Item(ColIndex, TempRow) = TempCell
                    End If
                Else
                    Dim TempImageCell As New DataGridViewImageCell
                    TempImageCell.Value = fHolder.picWhiteSquare.Image
                    Me.Item(ColIndex, TempRow) = TempImageCell
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills one row from an object or a Microsoft.VisualBasic.Collection. Each column's path comes
    ''' from ColDataProperty with underscores read as dots, and with TempRemovePrefix the prefix is
    ''' cut off first. Values whose Count is above 1 become editable combo cells holding each
    ''' element; all others become text cells. A non-empty TempMustStartWith refills only the
    ''' matching columns and leaves the rest of the row as it was.
    ''' </summary>
    Public Sub FillRow(ByVal TempRow As Integer, ByRef TempData As Object, Optional ByVal TempColNamePrefix As String = "", Optional ByVal TempRemovePrefix As Boolean = False, Optional ByRef TempMustStartWith As String = "", Optional ByVal TempReadOnly As Boolean = True)
        Dim TempColNames As New List(Of String)
        Dim TempUsingProperties As New List(Of String)
        Dim TempDataList As New List(Of String)
        TempColNames = GetColumnNames(TempMustStartWith)
        If TempMustStartWith = "" Then ResetRow(TempRow)
        PrepareGrid(TempRow, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
        For TempIndex As Integer = 0 To TempColNames.Count - 1
            Dim TempData2 As Object = Nothing
            Dim TempProperty As String = ""
            Dim TempDataType As String = ""
            Dim TempColName As String = TempColNames(TempIndex)
            Dim ColIndex As Integer = Columns(TempColName).Index
            If _ColDataProperty.Count - 1 >= ColIndex Then
                TempProperty = _ColDataProperty(ColIndex).Replace("_", ".")
                If _ColDataType.Count >= ColIndex + 1 Then
                    TempDataType = _ColDataType(ColIndex)
                End If
                If TempRemovePrefix Then
                    ' For example, the prefix "Address" turns "Address.City" into "City" by
                    ' cutting the prefix length plus one for the dot.
                    TempProperty = TempProperty.Substring(TempColNamePrefix.Length + 1)
                End If
            End If
            If TempProperty = "-" Then TempProperty = ""
            If TempDataType = "-" Then TempDataType = ""
            TempData2 = Nothing
            If TempProperty <> "" Then
                If Not IsNothing(TempData) Then
                    If TempData.GetType.ToString = "Microsoft.VisualBasic.Collection" Then
                        ' A Collection is read by key, so the key must equal the full path; a
                        ' missing key leaves the cell unchanged.
                        If TempData.Contains(TempProperty) Then
                            TempData2 = TempData(TempProperty)
                        End If
                    Else
                        TempData2 = General.GetPropertyValue(TempData, TempProperty, False, False)
                    End If
                Else
                    Prg.ErrorManager.AddError("DBGrid: " & Me.Name & ": FillRow: TempData is nothing.")
                End If
            End If
            If Not IsNothing(TempData2) Then
                If TempDataType = "Single" AndAlso TempData2.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
                    TempData2 = TempData2(0)
                End If
                'Empty dates (0001-01-01) are shown as blank.
                'The display format can be changed by specifying the DefaultCellStyle.Format in the columns collection.
                If Columns(TempColName).DefaultCellStyle.Format <> "" Then
                    TempData2 = Format(TempData2, Columns(TempColName).DefaultCellStyle.Format)
                    ' A format that renders the empty date as 0001-01-01 or 0001/01/01 gives a
                    ' blank cell instead.
                    If TempData2 = "0001/01/01" Or TempData2 = "0001-01-01" Then TempData2 = ""
                ElseIf TempData2.GetType.ToString = "System.DateTime" Then
                    ' Dates in a column without a format are shown as year-month-day and
                    ' hours-minutes; the empty date again becomes blank.
                    TempData2 = Format(TempData2, "yyyy-MM-dd HH:mm")
                    If TempData2 = "0001/01/01 00:00" Or TempData2 = "0001-01-01 00:00" Then TempData2 = ""
                End If
                ' While the grid is bound, the WorkUID property registers one modified monitor per
                ' row object.
                If TempProperty = "WorkUID" And MonitorWorkUID > 0 Then
                    If Not CurrentMonitors.Contains(TempData2) Then AddModifyMonitor(TempData2)
                End If
                Dim TempUseSimpleCombo As Boolean = True
                Dim TempDataString As String = ""
                ' A value with no Count that is not a list is shown as text. A collection with one
                ' element shows that element, or the first element of that element when it is
                ' neither String nor Decimal. An empty collection shows "".
                If IsNothing(General.GetPropertyValue(TempData2, "Count", False, False)) And Not TempData2.GetType.ToString.Contains("System.Collections.Generic.List`1") Then
                    TempDataString = TempData2
                Else
                    If General.GetPropertyValue(TempData2, "Count", False, False) > 1 Then
                        TempUseSimpleCombo = False
                    ElseIf TempData2.Count > 0 Then
                        If TempData2(0).GetType.ToString = "System.String" Or TempData2(0).GetType.ToString = "System.Decimal" Then
                            TempDataString = TempData2(0)
                        Else
                            TempDataString = TempData2(0)(0)
                        End If
                    Else
                        TempDataString = ""
                    End If
                End If
                If TempUseSimpleCombo Then
                    Dim TempCell As New DataGridViewTextBoxCell
                    TempCell.Value = TempDataString
                    Me.Item(ColIndex, TempRow) = TempCell
                    TempCell.ReadOnly = TempReadOnly
                Else
                    Dim TempComboCell As New DataGridViewComboBoxCell
                    For Each TempItem In TempData2
                        If TempItem.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                            TempComboCell.Items.Add(TempItem(0))
                        Else
                            TempComboCell.Items.Add(TempItem)
                        End If
                    Next
                    ' The combo starts on its first item and stays editable, so the user can pick
                    ' another item.
                    TempComboCell.Value = TempComboCell.Items.Item(0)
                    Me.Item(ColIndex, TempRow) = TempComboCell
                    TempComboCell.ReadOnly = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills a row by position: element n of TempData goes to column n, so the list needs at least
    ''' as many elements as there are columns. Element 0 is also taken as the row's WorkUID for
    ''' monitoring.
    ''' </summary>
    Public Sub FillRow(ByVal TempRow As Integer, ByRef TempData As List(Of Object))

        PrepareGrid(TempRow, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
        For TempIndex = 0 To ColumnCount - 1
            Dim TempColData As Object = Nothing
            TempColData = TempData(TempIndex)
            If Not IsNothing(TempColData) Then
                Dim TempUsingSimpleCombo As Boolean = True
                Dim TempDataString As String = ""
                If Not General.GetProperties(TempColData).Contains("Count") Then
                    ' A value with no Count whose type name contains "DBClasses." is left blank
                    ' rather than converted to text.
                    If Not TempColData.GetType.ToString.Contains("DBClasses.") Then
                        TempDataString = TempColData
                    End If
                Else
                    If General.GetPropertyValue(TempColData, "Count", False, False) > 1 Then
                        TempUsingSimpleCombo = False
                    ElseIf TempColData.Count > 0 Then
                        If TempColData(0).GetType.ToString = "System.String" Then
                            TempDataString = TempColData(0)
                        ElseIf TempColData.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
                            TempDataString = TempColData(0)
                        Else
                            TempDataString = TempColData(0)(0)
                        End If
                    Else
                        TempDataString = ""
                    End If
                End If
                If TempIndex = 0 And MonitorWorkUID > 0 Then
                    If Not CurrentMonitors.Contains(TempColData) Then AddModifyMonitor(TempColData)
                End If
                If TempUsingSimpleCombo Then
                    Dim TempCell As New DataGridViewTextBoxCell
                    TempCell.Value = TempDataString
                    Me.Item(TempIndex, TempRow) = TempCell
                    TempCell.ReadOnly = True
                Else
                    Dim TempComboCell As New DataGridViewComboBoxCell
                    For Each TempItem In TempColData
                        TempComboCell.Items.Add(TempItem)
                    Next
                    TempComboCell.Value = TempComboCell.Items.Item(0)
                    Me.Item(TempIndex, TempRow) = TempComboCell
                    TempComboCell.ReadOnly = False
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends a row for the object, then registers monitors for its child objects. For a child
    ''' list in a column's object part, each child is stored with its column and row in
    ''' WorkUIDLocations. A single child goes to SimpleWorkUIDLocations under its WorkUID, pointing
    ''' back to the row object's WorkUID.
    ''' </summary>
    Public Sub FillNewRow(ByRef TempObject As Object, Optional ByVal TempPrefix As String = "")
        RowCount = RowCount + 1
        FillRow(RowCount - 1, TempObject, TempPrefix, False, , True)
        Dim TempColNames As New List(Of String)
        For TempIndex As Integer = 0 To ColumnCount - 1
            If GetColumnObjectName(TempIndex) <> "" And Not TempColNames.Contains(GetColumnObjectName(TempIndex)) Then
                Dim TempData As Object = Nothing
                TempData = General.GetPropertyValue(TempObject, GetColumnObjectName(TempIndex), False, False)
                If Not IsNothing(TempData) Then
                    If TempData.GetType.ToString.StartsWith("System.Collections.Generic.List") Then
                        For Each TempItem In TempData
                            Dim TempChildWorkUID As Long = 0
                            TempChildWorkUID = TempItem.WorkUID
                            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedChildObjectDelegate, TempChildWorkUID, Name & "." & TempChildWorkUID.ToString, True)
                            Dim TempLocation As New GridLocationClass
                            TempLocation.Column = TempIndex
                            ' Location.Row here holds the grid row index of the new row.
                            ' FindRow reads SimpleWorkUIDLocations entries back as a
                            ' WorkUID.
                            TempLocation.Row = RowCount - 1
                            If WorkUIDLocations.Contains(TempChildWorkUID.ToString) Then
                                WorkUIDLocations(TempChildWorkUID.ToString).add(TempLocation)
                            Else
                                Dim TempList As New List(Of GridLocationClass)
                                TempList.Add(TempLocation)
                                WorkUIDLocations.Add(TempList, TempChildWorkUID.ToString)
                            End If
                        Next
                    Else
                        Dim TempChildWorkUID As Long = 0
                        TempChildWorkUID = TempData.WorkUID
                        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedChildObjectDelegate, TempChildWorkUID, Name & "." & TempChildWorkUID.ToString, False)
                        If Not SimpleWorkUIDLocations.Contains(TempChildWorkUID.ToString) Then
                            Dim TempLocation As New GridLocationClass
                            TempLocation.Column = -1
                            TempLocation.Row = TempObject.WorkUID
                            Dim TempList As New List(Of GridLocationClass)
                            TempList.Add(TempLocation)
                            SimpleWorkUIDLocations.Add(TempList, TempChildWorkUID.ToString)
                        Else
                            Dim TempLocation As New GridLocationClass
                            TempLocation.Column = -1
                            TempLocation.Row = TempObject.WorkUID
                            SimpleWorkUIDLocations(TempChildWorkUID.ToString).Add(TempLocation)
                        End If
                    End If
                End If
            End If
        Next
        ' Each "List" column gets added and removed monitors on the row object, and its current
        ' child WorkUIDs are stored under "column.row" in the same order as the combo items that
        ' FillRow built.
        For TempIndex As Integer = 0 To _ColDataType.Count - 1
            If _ColDataType(TempIndex) = "List" Then
                EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedChildObjectDelegate, TempObject.WorkUID, GetColumnObjectName(TempIndex), Name & "." & GetColumnObjectName(TempIndex), False)
                EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedChildObjectDelegate, TempObject.WorkUID, GetColumnObjectName(TempIndex), Name & "." & GetColumnObjectName(TempIndex))
                Dim TempData As Object = Nothing
                TempData = General.GetPropertyValue(TempObject, GetColumnObjectName(TempIndex), False, False)
                Dim TempList As New List(Of Long)
                Dim TempItem As Object = Nothing
                If Not IsNothing(TempData) Then
                    For Each TempItem In TempData
                        TempList.Add(TempItem.WorkUID)
                    Next
                End If
                Dim TempRowIndex As Integer = RowCount - 1
                ' An empty list stores no key; AddedChildObjectDelegate creates it when the first
                ' child arrives.
                If TempList.Count > 0 Then ComboCellWorkUIDs.Add(TempList, TempIndex.ToString & "." & TempRowIndex.ToString)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends one row per element, in enumeration order.
    ''' </summary>
    Public Sub FillNewRows(ByRef TempData As Object)
        For Each TempObject In TempData
            FillNewRow(TempObject)
        Next
    End Sub
    ''' <summary>
    ''' Resolves the column by name prefix; an unknown name gives -1, which the index overload
    ''' ignores.
    ''' </summary>
    Public Sub FillColumn(ByRef TempColName As String, ByRef TempData As Object, Optional ByVal TempReadOnly As Boolean = True)
        Dim ColIndex As Integer = FindColumnByName(TempColName)
        FillColumn(ColIndex, TempData, TempReadOnly)
    End Sub
    ''' <summary> TempCol must be an evaluated column index (not <= -1). </summary>
    Public Sub FillColumn(ByRef TempCol As Integer, ByRef TempData As Object, Optional ByVal TempReadOnly As Boolean = True)
        If TempCol > -1 Then
            Dim TempRow As Integer = 0
            For Each TempItem In TempData
                If Not IsNothing(TempItem) Then
                    Dim TempUsingSimpleCombo As Boolean = True
                    Dim TempDataString As String = ""
                    If IsNothing(General.GetPropertyValue(TempItem, "Count", False, False)) Then
                        TempDataString = TempItem
                    Else
                        If General.GetPropertyValue(TempItem, "Count", False, False) > 1 Then
                            TempUsingSimpleCombo = False
                        ElseIf TempItem.Count > 0 Then
                            TempDataString = TempItem(0)
                        Else
                            TempDataString = ""
                        End If
                    End If
                    If TempUsingSimpleCombo Then
                        Dim TempCell As New DataGridViewTextBoxCell
                        TempCell.Value = TempDataString
                        Me.Item(TempCol, TempRow) = TempCell
                        TempCell.ReadOnly = TempReadOnly
                    Else
                        Dim TempComboCell As New DataGridViewComboBoxCell
                        For Each TempTempItem In TempItem
                            TempComboCell.Items.Add(TempTempItem)
                        Next
                        TempComboCell.Value = TempComboCell.Items.Item(0)
                        Me.Item(TempCol, TempRow) = TempComboCell
                        TempComboCell.ReadOnly = False
                    End If
                End If
                TempRow += 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the first row whose value in the named column is contained in the list, or -1.
    ''' </summary>
    Public Function FindRow(ByVal TempColNameToSearch As String, ByVal TempItemsToFind As List(Of Long)) As Integer
        Dim TempFoundRow As Integer = -1
        Dim TempNumberOfRows As Integer = RowCount
        Dim TempRowIndex As Integer = 0
        Dim TempColIndex As Integer = -1
        TempColIndex = FindColumnByName(TempColNameToSearch)
        Dim TempFoundIndex As Integer = -1
        TempRowIndex = 0
        While TempRowIndex < TempNumberOfRows And TempFoundIndex < 0
            If TempItemsToFind.Contains(Item(TempColIndex, TempRowIndex).Value) Then
                TempFoundIndex = TempRowIndex
            End If
            TempRowIndex += 1
        End While
        TempFoundRow = TempFoundIndex
        Return TempFoundRow
    End Function
    ''' <summary>
    ''' Returns the first row whose value in the named column equals the text, or -1. When nothing
    ''' matches and the text is a single child's WorkUID, the search repeats with the owning row
    ''' object's WorkUID stored for that child. The repeat passes False, so it cannot recurse a
    ''' second time.
    ''' </summary>
    Public Function FindRow(ByVal TempColNameToSearch As String, ByVal TempItemToFind As String, Optional ByVal TempAllowRecursion As Boolean = True) As Integer
        Dim TempFoundRow As Integer = -1
        Dim TempNumberOfRows As Integer = RowCount
        Dim TempRowIndex As Integer = 0
        Dim TempColIndex As Integer = -1
        TempColIndex = FindColumnByName(TempColNameToSearch)
        Dim TempFoundIndex As Integer = -1
        TempRowIndex = 0
        While TempRowIndex < TempNumberOfRows And TempFoundIndex < 0
            If Item(TempColIndex, TempRowIndex).Value = TempItemToFind Then
                TempFoundIndex = TempRowIndex
            End If
            TempRowIndex += 1
        End While
        If TempFoundIndex = -1 Then
            If SimpleWorkUIDLocations.Contains(TempItemToFind.ToString) Then
                If TempAllowRecursion Then TempFoundIndex = FindRow("WorkUID", SimpleWorkUIDLocations(TempItemToFind.ToString)(0).Row, False)
            End If
        End If
        TempFoundRow = TempFoundIndex
        Return TempFoundRow
    End Function
    ''' <summary>
    ''' Moves the current cell to each matching row in turn, so the last match ends up current.
    ''' </summary>
    Public Sub SelectRow(ByVal TempColNameToSearch As String, ByVal TempValueToFind As Object)
        For TempIndex As Integer = 0 To RowCount - 1
            Dim TempColIndex As Integer = -1
            TempColIndex = FindColumnByName(TempColNameToSearch)
            If Item(TempColIndex, TempIndex).Value = TempValueToFind Then
                Dim TempLastColIndex As Integer
                ' The scan runs from the last column down, so the index kept is the leftmost
                ' visible column; with no visible column it stays 0.
                For TempCellIndex As Integer = Columns.Count - 1 To 0 Step -1
                    If Columns(TempCellIndex).Visible Then
                        TempLastColIndex = TempCellIndex
                    End If
                Next
                CurrentCell = Item(TempLastColIndex, TempIndex)
            End If
        Next
    End Sub
    Public Sub SetColumnsVisibility(ByVal TempVisible As Boolean, ByRef TempColumns() As String)
        For Each TempColName As String In TempColumns
            Dim ColIndex As Integer = 0
            ColIndex = FindColumnByName(TempColName)
            If ColIndex > -1 Then Columns(ColIndex).Visible = TempVisible
        Next
    End Sub
    ''' <summary>
    ''' Matches by case-insensitive prefix and keeps the last match: with columns "Edit" and
    ''' "Edit2", searching "edit" returns the index of "Edit2". Returns -1 when nothing matches.
    ''' </summary>
    Public Function FindColumnByName(ByVal TempName As String) As Integer
        Dim TempValue As Integer = -1
        TempName = TempName.ToLower
        For TempIndex As Integer = 0 To ColumnCount - 1
            If Columns(TempIndex).Name.ToLower.StartsWith(TempName) Then
                TempValue = TempIndex
            End If
        Next
        Return TempValue
    End Function
    ''' <summary>
    ''' Compares columns by reference, not by name.
    ''' </summary>
    Public Function FindColumn(ByVal TempColumn As DataGridViewTextBoxColumn) As Integer
        Dim TempValue As Integer = -1
        For TempIndex As Integer = 0 To ColumnCount - 1
            If Columns(TempIndex) Is TempColumn Then
                TempValue = TempIndex
            End If
        Next
        Return TempValue
    End Function
    Public Sub ChangeIconTo(ByVal TempColumnName As String, ByVal TempRow As Integer, ByRef TempImage As Image)
        Dim TempColIndex As Integer = -1
        TempColIndex = FindColumnByName(TempColumnName)
        If TempColIndex > -1 And TempRow > -1 Then Me.Item(TempColIndex, TempRow).Value = TempImage
    End Sub
    ''' <summary>
    ''' An empty text cell simply takes the text. A filled text cell becomes an editable combo with
    ''' the old value first and selected and the new value second. An existing combo gets the item
    ''' appended, and RefreshEdit makes an open editor show the change.
    ''' </summary>
    Public Sub ComboCellAddItem(ByVal TempColName As String, ByVal TempRow As Integer, ByVal TempItemToAdd As String)
        Dim TempColIndex As Integer = FindColumnByName(TempColName)
        If Me.Item(TempColIndex, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            If Me.Item(TempColIndex, TempRow).Value = "" Then
                Me.Item(TempColIndex, TempRow).Value = TempItemToAdd
            Else
                Dim TempValue As String = Me.Item(TempColIndex, TempRow).Value
                Dim TempComboCell As New DataGridViewComboBoxCell
                TempComboCell.Items.Add(TempValue)
                TempComboCell.Items.Add(TempItemToAdd)
                TempComboCell.Value = TempValue
                Me.Item(TempColIndex, TempRow) = TempComboCell
                TempComboCell.ReadOnly = False
            End If
        Else
            Dim TempComboCell As DataGridViewComboBoxCell = Me.Item(TempColIndex, TempRow)
            TempComboCell.Items.Add(TempItemToAdd)
        End If
        If IsCurrentCellInEditMode Then RefreshEdit()
    End Sub
    ''' <summary>
    ''' Replaces item TempItemIndex on a clone and assigns the clone back through Item, so the cell
    ''' is swapped and repainted. The selection follows the item only when it showed the old value:
    ''' with items "A" and "B" and "B" selected, replacing "B" by "C" selects "C", while replacing
    ''' "A" keeps "B". Without TempOldValue, the item's current text counts as the old value.
    ''' </summary>
    Public Sub ComboCellModifyItem(ByVal TempColName As String, ByVal TempRow As Integer, ByVal TempItemIndex As Integer, ByVal TempNewValue As String, Optional ByVal TempOldValue As String = "")
        Dim TempColIndex As Integer = FindColumnByName(TempColName)
        If Me.Item(TempColIndex, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            Me.Item(TempColIndex, TempRow).Value = TempNewValue
        Else
            Dim TempComboCell As DataGridViewComboBoxCell = Me.Item(TempColIndex, TempRow).Clone
            Dim TempComboText As String = Me.Item(TempColIndex, TempRow).Value
            If TempOldValue = "" Then TempOldValue = TempComboCell.Items.Item(TempItemIndex)
            TempComboCell.Items.Item(TempItemIndex) = TempNewValue
            If TempOldValue = TempComboText Then
                TempComboCell.Value = TempNewValue
            Else
                TempComboCell.Value = TempComboText
            End If
            Me.Item(TempColIndex, TempRow) = TempComboCell
            If IsCurrentCellInEditMode Then RefreshEdit()
        End If
    End Sub
    ''' <summary>
    ''' A text cell is blanked and made read-only. A combo with two items loses one and becomes a
    ''' read-only text cell holding the other. A larger combo loses the item and keeps its selection
    ''' when that text is still among the items.
    ''' </summary>
    Public Sub ComboCellRemoveItem(ByVal TempColName As String, ByVal TempRow As Integer, ByVal TempItemIndex As Integer)
        Dim TempColIndex As Integer = FindColumnByName(TempColName)
        If Me.Item(TempColIndex, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            Me.Item(TempColIndex, TempRow).Value = ""
            Me.Item(TempColIndex, TempRow).ReadOnly = True
        Else
            Dim TempComboCell As DataGridViewComboBoxCell = Me.Item(TempColIndex, TempRow).Clone
            Dim TempComboText As String
            If TempComboCell.Items.Count = 2 Then
                ' Editing ends first, because the open editor belongs to the combo cell that is
                ' about to be replaced.
                If IsCurrentCellInEditMode Then EndEdit()
                TempComboCell.Items.RemoveAt(TempItemIndex)
                Dim TempTextCell As New DataGridViewTextBoxCell
                TempTextCell.Value = TempComboCell.Items.Item(0)
                Me.Item(TempColIndex, TempRow) = TempTextCell
                Me.Item(TempColIndex, TempRow).ReadOnly = True
            Else
                If IsCurrentCellInEditMode Then
                    TempComboText = Me.Item(TempColIndex, TempRow).Value
                Else
                    TempComboText = Me.Item(TempColIndex, TempRow).Value
                End If
                TempComboCell.Items.RemoveAt(TempItemIndex)
                If TempComboCell.Items.Contains(TempComboText) Then
                    TempComboCell.Value = TempComboText
                End If
                Me.Item(TempColIndex, TempRow) = TempComboCell
                If IsCurrentCellInEditMode Then RefreshEdit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Location entries for the row are dropped before the row is removed, and while the grid is
    ''' bound the row's monitor is removed too.
    ''' </summary>
    Public Sub RemoveRowByItem(ByVal TempColName As String, ByVal TempValueToFind As Object)
        Dim TempRow As Integer = FindRow(TempColName, TempValueToFind)
        RemoveLocationsByRow(CInt(TempRow))
        If TempRow > -1 Then
            If MonitorWorkUID > 0 Then RemoveMonitor(Val(Me.Item(0, TempRow).Value))
            Rows.RemoveAt(TempRow)
        End If
    End Sub
    Public Sub ClearColumnImages(ByVal TempColumnName As String)
        Dim TempColIndex As Integer = -1
        TempColIndex = FindColumnByName(TempColumnName)
        If TempColIndex > -1 Then
            For TempRowIndex As Integer = 0 To RowCount - 1
                Me.Item(TempColIndex, TempRowIndex).Value = fHolder.picWhiteSquare.Image 'This is the wrong function for changing the image if you're trying to delete/revert a record.
            Next
        End If
    End Sub
#End Region
#End Region
    ''' <summary>
    ''' Records the open combo editor's selection for the current row, first growing both arrays to
    ''' RowCount + 1 elements and marking each new slot as -1 and "".
    ''' </summary>
    Private Sub ComboIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TempComboBox As ComboBox = CType(sender, ComboBox)
        If RowCount > _ComboSelectedIndex.GetUpperBound(0) Then
            Dim TempStart As Integer = _ComboSelectedIndex.GetUpperBound(0)
            ReDim Preserve _ComboSelectedIndex(RowCount)
            ReDim Preserve _ComboSelectedValue(RowCount)
            For TempIndex = TempStart To RowCount
                ComboSelectedIndex(TempIndex) = -1
                ComboSelectedValue(TempIndex) = ""
            Next
        End If
        ComboSelectedIndex(CurrentRow.Index) = TempComboBox.SelectedIndex
        ComboSelectedValue(CurrentRow.Index) = TempComboBox.SelectedItem
    End Sub
    ''' <summary>
    ''' Returns the part of the path before the last dot: "Order.Customer.Name" gives
    ''' "Order.Customer". A path without a dot, blank or "-" gives "", and underscores are not read
    ''' as dots here.
    ''' </summary>
    Private Function GetColumnObjectName(ByVal TempColumn As Integer) As String
        Dim TempReturn As String = ""
        Dim TempProp As String = ""
        TempProp = ""
        TempProp = _ColDataProperty(TempColumn)
        If TempProp <> "" And TempProp <> "-" Then
            If TempProp.Contains(".") Then
                TempReturn = TempProp.Substring(0, TempProp.LastIndexOf("."))
            End If
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Returns the part of the path after the last dot: "Order.Customer.Name" gives "Name"; a path
    ''' without a dot gives "".
    ''' </summary>
    Private Function GetColumnPropertyName(ByVal TempColumn As Integer) As String
        Dim TempReturn As String = ""
        Dim TempProp As String = ""
        TempProp = ""
        TempProp = _ColDataProperty(TempColumn)
        If TempProp <> "" And TempProp <> "-" Then
            If TempProp.Contains(".") Then
                TempReturn = TempProp.Substring(TempProp.LastIndexOf(".") + 1)
            End If
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Builds parallel lists of object parts and property parts for every column with a data path;
    ''' a path without a dot adds "" as its object part. Lists passed as Nothing are created.
    ''' </summary>
    Private Sub GetColumnProperties(ByRef TempObjectNames As List(Of String), ByRef TempPropertyNames As List(Of String))

        If IsNothing(TempObjectNames) Then TempObjectNames = New List(Of String)
        If IsNothing(TempPropertyNames) Then TempPropertyNames = New List(Of String)
        Dim TempColIndex As Integer = 0
        For TempColIndex = 0 To ColumnCount - 1
            Dim TempProp As String = ""
            TempProp = ""
            TempProp = _ColDataProperty(TempColIndex)
            If TempProp <> "" And TempProp <> "-" Then
                If TempProp.Contains(".") Then
                    TempObjectNames.Add(TempProp.Substring(0, TempProp.LastIndexOf(".")))
                    TempPropertyNames.Add(TempProp.Substring(TempProp.LastIndexOf(".") + 1))
                Else
                    TempObjectNames.Add("")
                    TempPropertyNames.Add(TempProp)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Removes entries whose Row equals the given value from both location collections. Indexes are
    ''' collected first and removed from the highest down, so each removal does not shift the ones
    ''' still pending.
    ''' </summary>
    Private Sub RemoveLocationsByRow(ByVal TempRow As Integer)
        For Each TempSimpleLocation As List(Of GridLocationClass) In SimpleWorkUIDLocations
            Dim TempRemove As New List(Of Integer)
            For TempIndex = 0 To TempSimpleLocation.Count - 1
                If TempSimpleLocation(TempIndex).Row = TempRow Then TempRemove.Add(TempIndex)
            Next
            For TempIndex = TempRemove.Count - 1 To 0 Step -1
                TempSimpleLocation.RemoveAt(TempRemove(TempIndex))
            Next
        Next
        For Each TempLocation As List(Of GridLocationClass) In WorkUIDLocations
            Dim TempRemove As New List(Of Integer)
            For TempIndex = 0 To TempLocation.Count - 1
                If TempLocation(TempIndex).Row = TempRow Then TempRemove.Add(TempIndex)
            Next
            For TempIndex = TempRemove.Count - 1 To 0 Step -1
                TempLocation.RemoveAt(TempRemove(TempIndex))
            Next
        Next
    End Sub
    ''' <summary>
    ''' Records the WorkUID so FillRow does not add a second monitor for the same object.
    ''' </summary>
    Private Sub AddModifyMonitor(ByVal TempWorkUID As Long)
        CurrentMonitors.Add(TempWorkUID)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, Name & "." & TempWorkUID.ToString, True)
    End Sub
    Private Sub RemoveMonitor(ByVal TempWorkUID As List(Of Long))
        For Each TempItem As Long In TempWorkUID
            EventMonitorClass.RemoveMonitors(Me, TempItem)
        Next
    End Sub
    ''' <summary>
    ''' Only WorkUIDs recorded by AddModifyMonitor are unregistered.
    ''' </summary>
    Private Sub RemoveMonitor(ByVal TempWorkUID As Long)
        If CurrentMonitors.Contains(TempWorkUID) Then
            CurrentMonitors.Remove(TempWorkUID)
            EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
        End If
    End Sub
    ''' <summary>
    ''' On click, raises ButtonClicked for button columns not listed in RaiseEventsOnMouseDown; a
    ''' header click (row -1) raises nothing.
    ''' </summary>
    Private Sub MyGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Me.CellClick
        Try
            If CurrentCell.DataGridView.Columns(e.ColumnIndex).CellType.ToString.EndsWith(".ButtonCell") Then
                If Not RaiseEventsOnMouseDown.Contains(Columns(e.ColumnIndex).Name) Then
                    If e.RowIndex > -1 Then
                        RaiseEvent ButtonClicked(Me.Item(0, e.RowIndex).Value, General.RemoveNumbers(Columns(e.ColumnIndex).Name))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unsubscribes the editor when editing ends; DataGridView reuses its editing control, so a
    ''' handler left attached would be added a second time at the next edit.
    ''' </summary>
    Private Sub MyGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Me.CellEndEdit
        If Not IsNothing(ComboEditingControl) Then
            RemoveHandler ComboEditingControl.SelectedIndexChanged, AddressOf ComboIndexChanged
            ComboEditingControl = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Button columns listed in RaiseEventsOnMouseDown raise ButtonClicked here; a press on a
    ''' non-button cell raises it with "RowChanged".
    ''' </summary>
    Private Sub MyGrid_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Me.CellMouseDown
        If Not IsNothing(CurrentCell) Then
            If CurrentCell.DataGridView.Columns(e.ColumnIndex).CellType.ToString.EndsWith(".ButtonCell") Then
                If RaiseEventsOnMouseDown.Contains(Columns(e.ColumnIndex).Name) Then
                    RaiseEvent ButtonClicked(Me.Item(0, e.RowIndex).Value, General.RemoveNumbers(Columns(e.ColumnIndex).Name))
                End If
            Else
                If e.RowIndex > -1 Then
                    RaiseEvent ButtonClicked(Me.Item(0, e.RowIndex).Value, "RowChanged")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only combo editors are subscribed, so ComboIndexChanged sees each selection change during
    ''' the edit.
    ''' </summary>
    Private Sub MyGrid_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Me.EditingControlShowing
        If e.Control.GetType.ToString = "System.Windows.Forms.DataGridViewComboBoxEditingControl" Then
            ComboEditingControl = e.Control
            AddHandler ComboEditingControl.SelectedIndexChanged, AddressOf ComboIndexChanged
        End If
    End Sub

    ''' <summary>
    ''' When a combo cell is clicked and no editor is open, F4 is sent so its drop-down opens on the
    ''' first click.
    ''' </summary>
    Private Sub gridData_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Me.CellMouseClick
        If e.RowIndex > -1 Then
            If Not IsNothing(Me.Item(e.ColumnIndex, e.RowIndex).EditType) Then
                If Me.Item(e.ColumnIndex, e.RowIndex).EditType.ToString = "System.Windows.Forms.DataGridViewComboBoxEditingControl" Then
                    If EditingControl Is Nothing Then SendKeys.Send("{F4}")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The pressed state is stored on the cell, and the cell is invalidated so it repaints as
    ''' pressed.
    ''' </summary>
    Private Sub gridData_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Me.CellMouseDown
        If Me.Columns(e.ColumnIndex).CellType.Name = "ButtonCell" And e.RowIndex > -1 Then
            Dim TempCell As ButtonCell = CType(Me.Item(e.ColumnIndex, e.RowIndex), ButtonCell)
            TempCell.MouseDown = True
            Me.InvalidateCell(TempCell)
        End If
    End Sub
    Private Sub gridData_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Me.CellMouseUp
        ' The row bound skips mouse-up events whose row index lies past the last row.
        If Me.Columns(e.ColumnIndex).CellType.Name = "ButtonCell" And e.RowIndex > -1 And e.RowIndex <= RowCount - 1 Then
            Dim TempCell As ButtonCell = CType(Me.Item(e.ColumnIndex, e.RowIndex), ButtonCell)
            TempCell.MouseDown = False
            Me.InvalidateCell(TempCell)
        End If
    End Sub
    ''' <summary>
    ''' Leaving a pressed button cell releases it, so it is not still drawn as pressed when the
    ''' mouse is released over another cell.
    ''' </summary>
    Private Sub gridData_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Me.CellMouseLeave
        If e.ColumnIndex > -1 Then
            If Me.Columns(e.ColumnIndex).CellType.Name = "ButtonCell" And e.RowIndex > -1 Then
                Dim TempCell As ButtonCell = CType(Me.Item(e.ColumnIndex, e.RowIndex), ButtonCell)
                If TempCell.MouseDown Then
                    TempCell.MouseDown = False
                    Me.InvalidateCell(TempCell)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unregisters every monitor of this grid, so EventMonitorClass keeps no callbacks into a
    ''' disposed control.
    ''' </summary>
    Private Sub DBGrid_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        EventMonitorClass.RemoveMonitors(Me)
        Me.CurrentMonitors.Clear()
    End Sub

    Public Sub New()
        ' Double buffering reduces flicker while cells are replaced and repainted.
        DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' Callback signatures used with EventMonitorClass; the delegate fields above are built only
    ''' from the added, modified and removed object types.
    ''' </summary>
    Public Delegate Sub Delegate_AddedChildObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_ModifiedChildObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_RemovedChildObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
End Class
