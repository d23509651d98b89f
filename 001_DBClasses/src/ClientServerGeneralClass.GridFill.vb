Option Explicit On
Option Infer Off

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DBClasses
Imports System.IO
Imports System.Net.Mail
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Web
Imports System.Security.Cryptography

Partial Public Class ClientServerGeneralClass


#Region "Grid Methods"

    ''' <summary>
    ''' uses Gridview and needs Column index(0-based) and Row index (0-based)
    ''' Fill ComboBox Cell ItemList
    ''' </summary>
    ''' <param name="TempItemToAdd">Item to be added in the ComboBox items revealed when the cell is in edit mode</param>
    Public Sub GridComboCellAddItem(ByRef TempGrid As Object, ByVal TempCol As Integer, ByVal TempRow As Integer, ByVal TempItemToAdd As String)
        ' The column index is resolved to its name and the name-based overload does the work.
        GridComboCellAddItem(TempGrid, TempGrid.Columns(TempCol).Name, TempRow, TempItemToAdd)
    End Sub


    ''' <summary>
    ''' uses Gridview and needs Column Name and Row index (0-based)
    ''' Fill ComboBox Cell ItemList
    ''' </summary>
    ''' <param name="TempItemToAdd">Item to be added in the ComboBox items revealed when the cell is in edit mode</param>
    Public Sub GridComboCellAddItem(ByRef TempGrid As Object, ByVal TempCol As String, ByVal TempRow As Integer, ByVal TempItemToAdd As String)
        Dim CurrentComboCell As DataGridViewComboBoxCell
        Dim NewComboCell As DataGridViewComboBoxCell
        Dim CurrentValue As String
        ' A text cell holds one choice. Adding a second turns it into a combo holding the old
        ' value and the new item, with the old value still selected.
        If TempGrid.Item(TempCol, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            ' An empty text cell takes the item directly, so a cell with a single choice stays a
            ' plain text cell.
            If TempGrid.Item(TempCol, TempRow).Value = "" Then
                TempGrid.Item(TempCol, TempRow).Value = TempItemToAdd
            Else
                CurrentValue = TempGrid.Item(TempCol, TempRow).Value
                NewComboCell = New DataGridViewComboBoxCell
                NewComboCell.Items.Add(CurrentValue)
                NewComboCell.Items.Add(TempItemToAdd)
                NewComboCell.Value = CurrentValue
                TempGrid.Item(TempCol, TempRow) = NewComboCell
                NewComboCell.ReadOnly = False
            End If
        Else
            ' Any cell that is not a text cell is cast to a combo cell, and the cast fails for
            ' other cell types.
            CurrentComboCell = TempGrid.Item(TempCol, TempRow)
            CurrentComboCell.Items.Add(TempItemToAdd)
        End If
        ' The open editor is refreshed so a drop-down being edited shows the new item.
        If TempGrid.IsCurrentCellInEditMode Then TempGrid.RefreshEdit()
    End Sub

    ''' <summary>
    ''' uses Gridview and needs Column index(0-based) and Row index (0-based)
    ''' Modify ComboBox Cell ItemList By Removing the old Item and Adding a new one
    ''' </summary>
    ''' <param name="TempItemIndex">Index of the Item in the Cell's Items List</param>
    ''' <param name="TempNewValue">New Item Value</param>
    ''' <param name="TempOldValue">For adding old value again if needed(use only if the old value is current value)</param>
    Public Sub GridComboModifyItem(ByRef TempGrid As DataGridView, ByVal TempCol As Integer, ByVal TempRow As Integer, _
                                   ByVal TempItemIndex As Integer, ByVal TempNewValue As String, Optional ByVal TempOldValue As String = "")
        GridComboModifyItem(TempGrid, TempGrid.Columns(TempCol).Name, TempRow, TempItemIndex, TempNewValue, TempOldValue)
    End Sub

    ''' <summary>
    ''' uses Gridview and needs Column Name and Row index (0-based)
    ''' Modify ComboBox Cell ItemList By Removing the old Item and Adding a new one
    ''' </summary>
    ''' <param name="TempItemIndex">Index of the Item in the Cell's Items List</param>
    ''' <param name="TempNewValue">New Item Value</param>
    ''' <param name="TempOldValue">For adding old value again if needed(use only if the old value is current value)</param>
    Public Sub GridComboModifyItem(ByRef TempGrid As DataGridView, ByVal TempCol As String, ByVal TempRow As Integer, _
                                   ByVal TempItemIndex As Integer, ByVal TempNewValue As String, Optional ByVal TempOldValue As String = "")
        Dim I As Integer
        Dim CurrentValue As String
        Dim CurrentComboCell As DataGridViewComboBoxCell
        Dim NewComboCell As DataGridViewComboBoxCell

        ' A text cell has no item list, so its text is replaced and TempItemIndex is ignored.
        If TempGrid.Item(TempCol, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            TempGrid.Item(TempCol, TempRow).Value = TempNewValue
            Exit Sub
        End If
        ' Items are copied into a fresh combo cell instead of being edited in place, with the item
        ' at TempItemIndex swapped for TempNewValue. For example, items A,B,C with index 1 and new
        ' value X give A,X,C. An index outside the list changes no item, but the cell is still
        ' replaced.
        NewComboCell = New DataGridViewComboBoxCell
        CurrentComboCell = CType(TempGrid.Item(TempCol, TempRow), DataGridViewComboBoxCell)
        CurrentValue = ""
        ' The selected value is read before the cell is replaced, because the new combo cell
        ' starts with no value.
        CurrentValue = CType(TempGrid.Item(TempCol, TempRow).Value, String)
        For I = 0 To CurrentComboCell.Items.Count - 1
            If I = TempItemIndex Then
                NewComboCell.Items.Add(TempNewValue)
            Else
                NewComboCell.Items.Add(CurrentComboCell.Items.Item(I))
            End If
        Next
        TempGrid.Item(TempCol, TempRow) = NewComboCell
        ' For example, items A,B,C with B selected and index 1 changed to X: B no longer exists,
        ' so X becomes the selection.
        If NewComboCell.Items.Contains(CurrentValue) Then
            'keep current value
            NewComboCell.Value = CurrentValue
        Else
            'current value is the old modified one ---> set the new value
            NewComboCell.Value = TempNewValue
        End If
    End Sub

    ''' <summary>
    ''' uses Gridview and needs Column index(0-based) and Row index (0-based)
    ''' Remove ComboBox Cell Item
    ''' </summary>
    ''' <param name="TempItemIndex">Index of the Item to be removed in the Cell's Items List</param>
    Public Sub GridComboRemoveItem(ByRef TempGrid As DataGridView, ByVal TempCol As Integer, ByVal TempRow As Integer, _
                                   ByVal TempItemIndex As Integer)
        GridComboRemoveItem(TempGrid, TempGrid.Columns(TempCol).Name, TempRow, TempItemIndex)
    End Sub


    ''' <summary>
    ''' uses Gridview and needs Column Name and Row index (0-based)
    ''' Remove ComboBox Cell Item
    ''' </summary>
    ''' <param name="TempItemIndex">Index of the Item to be removed in the Cell's Items List</param>
    Public Sub GridComboRemoveItem(ByRef TempGrid As DataGridView, ByVal TempCol As String, ByVal TempRow As Integer, _
                                   ByVal TempItemIndex As Integer)
        Dim CurrentComboCell As DataGridViewComboBoxCell
        Dim CurrentValue As String
        Dim NewTextCell As DataGridViewTextBoxCell

        ' Removing from a text cell clears it and locks it, leaving no choice in that cell.
        If TempGrid.Item(TempCol, TempRow).GetType.ToString.EndsWith(".DataGridViewTextBoxCell") Then
            TempGrid.Item(TempCol, TempRow).Value = ""
            TempGrid.Item(TempCol, TempRow).ReadOnly = True
            Exit Sub
        End If
        ' The clone is edited, so the grid's cell is swapped only once, after the item is removed.
        CurrentComboCell = CType(TempGrid.Item(TempCol, TempRow).Clone, DataGridViewComboBoxCell)
        ' With exactly two items only one survives, and a combo with a single choice becomes a
        ' read-only text cell holding that survivor. For example, items A,B with index 0 removed
        ' leave a text cell "B".
        If CurrentComboCell.Items.Count = 2 Then
            'the last item is to be removed so turn the combobox into a textbox item
            If TempGrid.IsCurrentCellInEditMode Then TempGrid.EndEdit()
            CurrentComboCell.Items.RemoveAt(TempItemIndex)
            NewTextCell = New DataGridViewTextBoxCell
            NewTextCell.Value = CurrentComboCell.Items.Item(0)
            TempGrid.Item(TempCol, TempRow) = NewTextCell
            TempGrid.Item(TempCol, TempRow).ReadOnly = True
            Exit Sub
        End If

        If TempGrid.IsCurrentCellInEditMode Then
            CurrentValue = CType(TempGrid.Item(TempCol, TempRow).Value, String)
        Else
            CurrentValue = CType(TempGrid.Item(TempCol, TempRow).Value, String)
        End If
        CurrentComboCell.Items.RemoveAt(TempItemIndex)
        ' The selection is reassigned only when it survives the removal.
        If CurrentComboCell.Items.Contains(CurrentValue) Then
            CurrentComboCell.Value = CurrentValue
        End If
        TempGrid.Item(TempCol, TempRow) = CurrentComboCell
        If TempGrid.IsCurrentCellInEditMode Then TempGrid.RefreshEdit()
    End Sub

    Public Sub SelectGridRow(ByRef TempGrid As DataGridView, ByVal TempColNameToSearch As String, ByVal TempValueToFind As Object)
        Dim I As Integer
        Dim J As Integer
        Dim VisCol As Integer
        ' Every row is scanned, so with duplicate values the last matching row ends up current.
        ' Values are compared with late-bound VB equality.
        For I = 0 To TempGrid.RowCount - 1
            If TempGrid.Item(TempColNameToSearch, I).Value = TempValueToFind Then
                ' CurrentCell must lie in a visible column. The loop keeps the last visible column
                ' index, or 0 when none is visible.
                For J = 0 To TempGrid.Columns.Count - 1
                    If TempGrid.Columns(J).Visible Then
                        VisCol = J
                    End If
                Next
                TempGrid.CurrentCell = TempGrid.Item(VisCol, I)
            End If
        Next
    End Sub

    ''' <summary>
    ''' write button image in all column rows if not already
    ''' </summary>
    ''' <param name="TempImage">name and path</param>
    ''' <param name="TempToolTipText">ToolTipText</param>
    Public Sub InitGridButtons(ByRef TempGrid As DataGridView, ByVal TempButtonColName As String, ByRef TempImage As Image, ByRef TempToolTipText As String)
        Dim I As Integer
        For I = 0 To TempGrid.RowCount - 1
            ' IsNot compares object references, so a cell is rewritten unless it already holds
            ' this same Image object. A different Image object with an identical picture is still
            ' written again, along with its tooltip.
            If TempGrid.Item(TempButtonColName, I).Value IsNot TempImage Then
                'fill button image in all rows (takes time)
                TempGrid.Item(TempButtonColName, I).Value = TempImage
                TempGrid.Item(TempButtonColName, I).ToolTipText = TempToolTipText
            End If
        Next
    End Sub

    ''' <summary>
    ''' write button image in specific column rows if not already
    ''' </summary>
    ''' <param name="TempImage">name and path</param>
    ''' <param name="TempToolTipText">ToolTipText</param>
    Public Sub InitGridButtons(ByRef TempGrid As DataGridView, ByVal TempRow As Integer, ByVal TempButtonColName As String, ByRef TempImage As Image, ByRef TempToolTipText As String)
        If TempGrid.Item(TempButtonColName, TempRow).Value IsNot TempImage Then
            'fill button image in the row
            TempGrid.Item(TempButtonColName, TempRow).Value = TempImage
            TempGrid.Item(TempButtonColName, TempRow).ToolTipText = TempToolTipText
        End If
    End Sub

    ''' <summary>
    ''' works for grids not binded to a datasource
    ''' </summary>
    ''' <param name="TempColumnsData">Object properties related to the grid columns or Headers in general</param>
    Public Sub GridAddRow(ByRef TempGrid As DataGridView, ByRef TempColumnsData As List(Of String), ByRef TempObject As Object)
        Dim Prop As String 'used in object
        Dim GridCol As Integer
        Dim GridRow As Integer

        ' A Nothing object adds no row.
        If IsNothing(TempObject) Then Exit Sub

        ' Rows are added by raising RowCount, so the new row is always the last one.
        TempGrid.RowCount += 1
        GridRow = TempGrid.RowCount - 1

        GridCol = 0
        For Each Prop In TempColumnsData
            ' A property named "index", in any case, gets the 1-based row number instead of a
            ' property value, e.g. the third row gets 1-based 3.
            If LCase(Prop) = "index" Then
                TempGrid.Item(GridCol, GridRow).Value = GridRow + 1
                GridCol += 1
                Continue For
            End If


            ' Names map to grid columns by position, so list entry i fills column i. More names
            ' than columns fails.
            TempGrid.Item(GridCol, GridRow).Value = TempObject.GetPropertyValue(Prop)
            GridCol += 1
        Next
    End Sub


    ''' <summary>
    ''' works for grids not binded to a datasource
    ''' </summary>
    ''' <param name="TempColValues">Object properties related to the grid columns or Headers in general</param>
    Public Sub GridAddRow(ByRef TempGrid As DataGridView, ByRef TempColValues As List(Of String))
        Dim Value As String
        Dim GridCol As Integer
        Dim GridRow As Integer


        TempGrid.RowCount += 1
        GridRow = TempGrid.RowCount - 1

        GridCol = 0
        ' Values map to columns by position, and columns past the last value are left untouched.
        For Each Value In TempColValues
            TempGrid.Item(GridCol, GridRow).Value = Value
            GridCol += 1
        Next
    End Sub

    Private Sub MyGridFill(ByRef TempGrid As DataGridView, ByRef TempList As Object, ByRef TempColNames As List(Of String), ByRef TempRowList As Object, Optional ByVal TempReadOnly As Boolean = False)
        Dim ValueCell As Object
        Dim GridCol As Integer
        Dim GridRow As Integer
        Dim NewTextCell As DataGridViewTextBoxCell
        Dim NewComboCell As DataGridViewComboBoxCell
        Dim ValueItem As Object

        ' The grid only grows, so rows beyond the list keep their old contents.
        If TempGrid.RowCount < TempList.Count Then TempGrid.RowCount = TempList.Count
        GridRow = 0
        GridCol = 0
        ' Each item of TempList is one row, and its elements map by position to the names in
        ' TempColNames.
        For Each TempRowList In TempList
            GridCol = 0
            For Each ValueCell In TempRowList
                ' Values with a Count property are treated as item lists. More than one item gives
                ' an editable combo with the first item selected. Otherwise a text cell holds
                ' the first item, or an empty text when there is none.
                If GetProperties(ValueCell).Contains("Count") Then
                    If GetPropertyValue(ValueCell, "Count", False, False) > 1 Then
                        NewComboCell = New DataGridViewComboBoxCell
                        For Each ValueItem In ValueCell
                            NewComboCell.Items.Add(ValueItem)
                        Next
                        NewComboCell.Value = NewComboCell.Items.Item(0)
                        TempGrid.Item(TempColNames(GridCol), GridRow) = NewComboCell
                        NewComboCell.ReadOnly = False
                    Else
                        NewTextCell = New DataGridViewTextBoxCell
                        NewTextCell.Value = FirstItemOrEmpty(ValueCell)
                        TempGrid.Item(TempColNames(GridCol), GridRow) = NewTextCell
                        NewTextCell.ReadOnly = TempReadOnly
                    End If
                Else
                    ' An empty column name skips its value but still moves on to the next name.
                    If TempColNames(GridCol) <> "" Then

                        ' A non-list value is written into the existing cell. Nothing instead
                        ' replaces the cell with an empty text cell, which also turns an earlier
                        ' combo back into text.
                        If Not IsNothing(ValueCell) Then
                            TempGrid.Item(TempColNames(GridCol), GridRow).Value = ValueCell
                        Else
                            NewTextCell = New DataGridViewTextBoxCell
                            NewTextCell.Value = ""
                            TempGrid.Item(TempColNames(GridCol), GridRow) = NewTextCell
                            NewTextCell.ReadOnly = TempReadOnly
                        End If

                    End If
                End If
                GridCol += 1
            Next
            GridRow += 1
        Next

    End Sub

    Private Function FirstItemOrEmpty(ByVal TempItems As Object) As Object
        Dim Item As Object
        For Each Item In TempItems
            Return Item
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Only works on List of Collection/ List of List of Collection
    ''' </summary>
    ''' <param name="TempList">list of Collection or a list of string collections. music related datgridview content</param>
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of Collection), ByRef TempColNamesArray As String(), Optional ByVal TempReadOnly As Boolean = False)
        Dim I As Integer
        Dim MyColNames As New List(Of String)
        ' The names are copied using the array's own bounds, so any lower bound works.
        For I = TempColNamesArray.GetLowerBound(0) To TempColNamesArray.GetUpperBound(0)
            MyColNames.Add(TempColNamesArray(I))
        Next
        MyGridFill(TempGrid, TempList, MyColNames, New Collection, TempReadOnly)
    End Sub
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of Collection), ByRef TempColNames As List(Of String), Optional ByVal TempReadOnly As Boolean = False)
        MyGridFill(TempGrid, TempList, TempColNames, New Collection, TempReadOnly)
    End Sub

    ''' <summary>
    ''' Only works on List of string / List of List of string
    ''' </summary>
    ''' <param name="TempList">list of strings or a list of string lists. generic</param>
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of Object), ByRef TempColNamesArray As String(), Optional ByVal TempReadOnly As Boolean = False)
        Dim I As Integer
        Dim MyColNames As New List(Of String)
        For I = TempColNamesArray.GetLowerBound(0) To TempColNamesArray.GetUpperBound(0)
            MyColNames.Add(TempColNamesArray(I))
        Next
        MyGridFill(TempGrid, TempList, MyColNames, New List(Of Object), TempReadOnly)
    End Sub
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of Object), ByRef TempColNames As List(Of String), Optional ByVal TempReadOnly As Boolean = False)
        MyGridFill(TempGrid, TempList, TempColNames, New List(Of Object), TempReadOnly)
    End Sub

    ''' <summary>
    ''' Only works on List of string / List of List of string
    ''' </summary>
    ''' <param name="TempList">list of strings or a list of string lists. generic</param>
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of List(Of Object)), ByRef TempColNamesArray As String(), Optional ByVal TempReadOnly As Boolean = False)
        Dim I As Integer
        Dim MyColNames As New List(Of String)
        For I = TempColNamesArray.GetLowerBound(0) To TempColNamesArray.GetUpperBound(0)
            MyColNames.Add(TempColNamesArray(I))
        Next
        MyGridFill(TempGrid, TempList, MyColNames, New List(Of Object), TempReadOnly)
    End Sub
    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempList As List(Of List(Of Object)), ByRef TempColNames As List(Of String), Optional ByVal TempReadOnly As Boolean = False)
        MyGridFill(TempGrid, TempList, TempColNames, New List(Of Object), TempReadOnly)
    End Sub



    'works for grids not binded to a datasource
    'accepts only list of Strings and Collection

    Public Sub GridFill(ByRef TempGrid As DataGridView, ByRef TempColumnsData As List(Of String), ByRef TempObject As Collection)
        Dim Prop As String 'used in object
        Dim Value As Object
        Dim GridCol As Integer
        Dim GridRow As Integer


        ' Rows are cleared first, so an empty collection leaves the grid empty.
        TempGrid.Rows.Clear()
        If TempObject.Count < 1 Then Exit Sub

        TempGrid.RowCount = TempObject.Count
        GridRow = 0

        For Each Value In TempObject
            GridCol = 0
            For Each Prop In TempColumnsData
                ' Unlike GridAddRow, the index here is 0-based, e.g. the third row gets 2.
                If LCase(Prop) = "index" Then
                    TempGrid.Item(GridCol, GridRow).Value = GridRow
                    GridCol += 1
                    Continue For
                End If
                TempGrid.Item(GridCol, GridRow).Value = Value.GetPropertyValue(Prop)
                GridCol += 1
            Next
            GridRow += 1
        Next
    End Sub

    Public Sub GridFillColumn(ByRef TempGrid As DataGridView, ByVal TempColumn As Integer, ByRef TempColumnData As List(Of String))
        Dim Value As Object
        Dim GridRow As Integer = 0

        ' An empty list leaves the grid untouched. Otherwise the grid only grows to fit the list.
        If TempColumnData.Count < 1 Then Exit Sub

        If TempGrid.RowCount < TempColumnData.Count Then TempGrid.RowCount = TempColumnData.Count
        For Each Value In TempColumnData
            TempGrid.Item(TempColumn, GridRow).Value = Value
            GridRow += 1
        Next
    End Sub

    Public Sub GridFillColumnByIndex(ByRef TempGrid As DataGridView, ByVal TempColumn As Integer, ByRef TempColumnData As List(Of String))
        Dim GridRow As Integer
        Dim Index As Integer 'represents the first column value 
        Dim I As Integer = 0

        ' The grid is hidden while rows are added and filled, and shown again at the end.
        TempGrid.Visible = False
        If TempColumnData.Count >= 1 Then
            For GridRow = 0 To TempColumnData.Count - 1
                ' Entry i is matched to the row whose first column holds the text i+1. A result of
                ' -1 or past the last row appends a row numbered with the new row count, e.g. the
                ' fourth row gets "4".
                Index = GridFindIndex(TempGrid, Format(GridRow + 1)) 'index starts at 1
                If Index > TempGrid.RowCount - 1 Or Index = -1 Then
                    'new index
                    TempGrid.RowCount += 1
                    TempGrid.Item(0, TempGrid.RowCount - 1).Value = Format(TempGrid.RowCount)
                    Index = TempGrid.RowCount - 1
                End If
                ' A Nothing entry leaves the cell unchanged, but its numbered row is still
                ' created.
                If IsNothing(TempColumnData(GridRow)) = False Then TempGrid.Item(TempColumn, Index).Value = TempColumnData(GridRow)
                I += 1
                ' Every 50 entries pending window messages are processed, so other event handlers
                ' can run in the middle of the fill.
                If I = 50 Then
                    I = 0
                    Application.DoEvents()
                End If
            Next
        End If
        TempGrid.Visible = True
    End Sub


#End Region

End Class
