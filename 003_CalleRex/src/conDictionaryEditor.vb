' Edits one property of an object, a list of encoded lines, as a grid with one column per language
' and one row per line. The constructor stores the object and property name, and Load snapshots
' the property's encoded value before filling the grid. OK re-encodes each row's cells into a
' line, then all lines into one string. Only if that string differs from the snapshot does the
' change list get filled, but EditOK is raised either way. Cancel raises EditCanceled, and
' clicking a row's first cell deletes that row.
Option Explicit On

Imports DBClasses

Public Class conDictionaryEditor

#Region " Vars "

    'To edit
    Private ItemToEdit As Object
    Private ItemPropertyToEdit As Object
    Private OldValue As String = ""

    'Used with changing prop's
    Private CurrentCol As Integer = -1
    Private CurrentRow As Integer = -1

#End Region

#Region " Events "

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

#End Region

#Region " New "

    Private Sub ShowDictionary(ByRef TempObject As Object)

        ' Column 0 is kept for the row-delete click, so language columns start at index 1 and
        ' follow the order of Tongues.
        gridDictionary.ColumnCount = 1 + Prg.DB.Business.Tongues.Count
        Dim i As Integer = 1

        'Names first
        For Each aTongue As TongueClass In Prg.DB.Business.Tongues
            gridDictionary.Columns(i).HeaderText = aTongue.Name
            gridDictionary.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            i += 1
        Next

        'Data
        Dim RowIndex As Integer = 0
        Dim Line As String = ""
        ' The property value is cast to List(Of String), so the edited property must hold that
        ' type.
        Dim Lines As List(Of String) = CType(General.GetPropertyValue(TempObject, CStr(ItemPropertyToEdit), False, False), List(Of String))
        gridDictionary.PrepareGrid(Lines.Count, True, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
        For Each Line In Lines
            Dim Cols As List(Of String) = New List(Of String)
            Cols = General.DecodeMessage(Line)
            For i = 1 To gridDictionary.ColumnCount - 1
                ' A stored line may decode into fewer parts than there are languages; missing
                ' parts leave the cell empty.
                If i - 1 < Cols.Count Then gridDictionary.Item(i, RowIndex).Value = Cols(i - 1)
            Next
            RowIndex += 1
        Next

    End Sub

    Public Sub New(ByRef TempObject As Object, _
                    ByVal TempItemProperty As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        'Set who we are editing
        ItemToEdit = TempObject
        ItemPropertyToEdit = TempItemProperty

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The snapshot uses the same EncodeMessage as bOK, so the two results can be compared as
        ' plain strings.
        OldValue = CStr(General.EncodeMessage(CType(General.GetPropertyValue(ItemToEdit, CStr(ItemPropertyToEdit), False, False), List(Of String))))
        ShowDictionary(ItemToEdit)
    End Sub

#End Region

#Region " Grid "

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim ChangeList As List(Of String) = New List(Of String)
        Dim ShortProp As Collection = Nothing
        ShortProp = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        Dim Prop As Integer = 0
        Dim i As Integer = 1
        Dim List As New List(Of String)
        For Prop = 0 To gridDictionary.RowCount - 1
            Dim Cols As List(Of String) = New List(Of String)
            For i = 1 To gridDictionary.ColumnCount - 1
                Cols.Add(CStr(gridDictionary.Item(i, Prop).Value))
            Next
            ' Each row becomes one encoded line whose parts follow the column order, the same
            ' order ShowDictionary decodes them into.
            List.Add(CStr(General.EncodeMessage(Cols)))
        Next

        Dim NewValue As String = ""
        NewValue = CStr(General.EncodeMessage(List))

        'Replace/save data only if values changed
        If OldValue <> NewValue Then
            ' The change list holds two entries: "=" plus the property's short name, looked up by
            ' its full name, and then the new encoded value. When nothing changed, EditOK still
            ' fires with an empty list.
            ChangeList.Add("=" & ShortProp.Item(ItemPropertyToEdit).ToString)
            ChangeList.Add(NewValue)
        End If

        RaiseEvent EditOK(CLng(ItemToEdit.WorkUID), ChangeList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bAddDictionaryItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddDictionaryItem.Click
        gridDictionary.RowCount += 1
        ' Only the new row, at index RowCount - 1, is prepared, so existing rows keep their cell
        ' values.
        gridDictionary.PrepareGrid(gridDictionary.RowCount - 1, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
    End Sub

    Private Sub gridDictionary_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDictionary.CellClick
        ' RowIndex >= 0 ignores clicks on the column header.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then gridDictionary.Rows.RemoveAt(e.RowIndex)
    End Sub

#End Region

    End Class
