Imports DBClasses
''' <summary>
''' Edits a product list's name, as the other editors of conEditorContainer do: OK sends the
''' changed fields as short-property pairs.
''' </summary>
Public Class conProductListEditor
    Inherits UserControl
    ''' <summary>
    ''' ItemToEdit is only read here: OK compares the box against its Name and both events report
    ''' its WorkUID.
    ''' </summary>
    Private ItemToEdit As ProductListClass
    Private tName As New TextBox With {.Dock = DockStyle.Top}
    Private WithEvents bOK As New Button With {.Dock = DockStyle.Top, .Text = "OK"}
    Private WithEvents bCancel As New Button With {.Dock = DockStyle.Top, .Text = "Cancel"}
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(ByRef TempObject As ProductListClass)
        ItemToEdit = TempObject
        tName.Text = ItemToEdit.Name
        ' Top-docked controls added later sit higher, so the label is on top, then the name box,
        ' then OK, then Cancel.
        Controls.Add(bCancel)
        Controls.Add(bOK)
        Controls.Add(tName)
        Controls.Add(New Label With {.Dock = DockStyle.Top, .Text = Prg.Language.Translate("Name")})
    End Sub

    Private Sub bOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bOK.Click
        Dim SendData As New List(Of String)
        ' Only a changed name is sent, so OK with an unchanged name still raises EditOK but with
        ' an empty list.
        If tName.Text <> ItemToEdit.Name Then
            ' Each change is two entries: "=" plus the key GetShortProperties gives for "Name",
            ' then the new value; renaming to "Fruit" gives {"=" & that key, "Fruit"}.
            SendData.Add("=" & GetShortProperties(ItemToEdit)("Name").ToString)
            SendData.Add(tName.Text)
        End If
        RaiseEvent EditOK(ItemToEdit.WorkUID, SendData)
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
End Class
