' Edits one property value: the stored item fills the text box with its current value and the list
' with the allowed values. Picking from the list copies the choice into the box. OK or Cancel
' reports back to the caller through an event tagged with the item's WorkUID.
Imports DBClasses

Public Class conPropertyValueEditor
    Private ItemToEdit As PropertyValueClass

    Public Sub New(Optional ByRef TempItemToEdit As PropertyValueClass = Nothing, Optional ByVal TempGroupType As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Prg.SetCulture()

        ' Add any initialization after the InitializeComponent() call.
        ItemToEdit = TempItemToEdit
    End Sub

    ''' <summary>
    ''' Event Declarations
    ''' </summary>
    ''' <remarks></remarks>
    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        tValue.Text = ItemToEdit.Value


        General.FillListBoxWithList(ItemToEdit.Definition.PossibleValues, listValues, True)

        ' Unless the definition allows new values, the box is read-only, so the value can only
        ' come from the list.
        tValue.ReadOnly = Not (ItemToEdit.Definition.CanAddNewValues)

    End Sub

    Private Sub listValues_DoubleClick(sender As Object, e As EventArgs) Handles listValues.DoubleClick
        tValue.Text = listValues.SelectedItem
    End Sub

    Private Sub bSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelect.Click
        If listValues.SelectedItem Is Nothing Then Exit Sub
        tValue.Text = listValues.SelectedItem
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim Changes As New List(Of String)
        Dim StringCollection As Collection = Nothing

        StringCollection = GetShortProperties(ItemToEdit)

        ' Changes holds a pair, "=" plus the collection's "Value" entry and then the new text,
        ' only when the value differs. Otherwise it stays empty.
        If ItemToEdit.Value <> tValue.Text Then
            Changes.Add("=" & StringCollection("Value").ToString)
            Changes.Add(tValue.Text)
        End If

        ' EditOK is raised even when Changes is empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, Changes)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
End Class
