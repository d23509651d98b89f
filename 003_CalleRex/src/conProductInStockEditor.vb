' A control for editing one product's in-stock count: Load shows the current value, OK raises
' EditOK with any change, and Cancel raises EditCanceled with the product's WorkUID.
Imports DBClasses

Public Class conProductInStockEditor
    Dim ItemToEdit As ProductClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Sub New(ByRef TempItemToEdit As ProductClass)
        InitializeComponent()
        ModGeneral.Prg.SetCulture()
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        tInStock.Text = ItemToEdit.InStock.ToString
    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        Dim EditorList As New List(Of String)
        Dim ModifiedFieldList As Collection
        ModifiedFieldList = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' The check compares text, so "05" against 5 counts as a change; unchanged text raises
        ' EditOK with an empty list.
        If tInStock.Text <> ItemToEdit.InStock.ToString Then
            ' The change is a pair: "=" plus the value stored under key "InStock", then the new
            ' text.
            EditorList.Add("=" & ModifiedFieldList.Item("InStock").ToString)
            EditorList.Add(tInStock.Text)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, EditorList)
    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
End Class
