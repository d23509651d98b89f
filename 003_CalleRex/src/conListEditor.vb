''' <summary>
''' A list-editing control that loads a list-valued property of an object into a list box and lets
''' the user add or remove entries. Added entries must be non-empty and not already in the list. On
''' load it keeps an encoded snapshot of the original list. On OK it encodes the current list-box
''' contents and compares them with that snapshot. Both OK and Cancel raise an event carrying the
''' edited object's WorkUID.
''' </summary>
Public Class conListEditor
    Private ItemToEdit As Object
    Private ItemPropertyToEdit
    Private OldValue As String = ""

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(ByRef TempObject As Object, ByVal TempItemProperty As String)
        ' This call is required by the designer.
        InitializeComponent()
        Prg.SetCulture()
        ItemToEdit = TempObject
        ItemPropertyToEdit = TempItemProperty
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Both the snapshot and the new value go through EncodeMessage, so the OK check compares
        ' like with like.
        OldValue = General.EncodeMessage(General.GetPropertyValue(ItemToEdit, ItemPropertyToEdit, False, False))
        General.FillListBoxWithList(General.GetPropertyValue(ItemToEdit, ItemPropertyToEdit, False, False), listItems)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim NewValue As String
        Dim TempItem As String
        Dim OneUpdate As New List(Of String)
        Dim NewList = New List(Of String)
        Dim DBProps As Collection = Nothing

        DBProps = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        'fill the list with data from the listbox
        For Each TempItem In listItems.Items
            NewList.Add(TempItem)
        Next

        'look if we really changed smth
        NewValue = ""
        NewValue = General.EncodeMessage(NewList)
        If OldValue <> NewValue Then
            ' The update is a two-entry list: "=" plus the DBProps entry for the edited property,
            ' then the encoded new value.
            OneUpdate.Add("=" & DBProps(ItemPropertyToEdit).ToString)
            OneUpdate.Add(NewValue)
        End If

        ' Raised even when nothing changed; listeners then receive an empty list.
        RaiseEvent EditOK(ItemToEdit.WorkUID, OneUpdate)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddItem.Click
        Dim NewItem As String = ""

        NewItem = InputBox(Prg.Language.Translate("Enter new item name"))
        If NewItem <> "" Then
            ' A result of -1 means the name was not found, so only unique names are added.
            If General.FindItemInList(listItems, NewItem, False) = -1 Then
                listItems.Items.Add(NewItem)
            Else
                MsgBox(Prg.Language.Translate("This item is already in the list."))
            End If
        End If
    End Sub

    Private Sub bRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveItem.Click
        ' SelectedIndex is -1 when no row is selected.
        If listItems.SelectedIndex > -1 Then
            listItems.Items.RemoveAt(listItems.SelectedIndex)
        Else
            MsgBox(Prg.Language.Translate("Please select an item to remove first."))
        End If
    End Sub

End Class
