''' <summary>
''' Edits the Code of one supplier-code item and reports the outcome through events, leaving the
''' item itself unchanged. On load the text box is filled from the item passed to the constructor.
''' OK raises EditOK with the item's WorkUID and a change list, Cancel raises EditCanceled, and Copy
''' and Paste move the code through a shared clipboard under this control's own key.
''' </summary>
Public Class conSupplierCodeEditor
    Private ItemToEdit As DBClasses.SupplierCodeClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.SupplierCodeClass = Nothing)

        InitializeComponent()

        Call Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tCode.Text = ItemToEdit.Code
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim ModifiedList As New List(Of String)
        Dim Item As Collection = Nothing

        Item = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' Changes are recorded as a pair: "=" plus the item's short-properties Code value, then
        ' the new text. An unchanged code leaves the list empty.
        If ItemToEdit.Code <> tCode.Text Then
            ModifiedList.Add("=" & Item.Item("Code").ToString)
            ModifiedList.Add(tCode.Text)
        End If

        ' EditOK is raised even when the list is empty, so a listener must handle that case.
        RaiseEvent EditOK(ItemToEdit.WorkUID, ModifiedList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub


    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        Dim PropList As Collection

        PropList = New Collection
        PropList.Add(tCode.Text, "Code")

        Call Prg.MyClipboard.SetData(PropList, "conSupplierCodeEditor")
    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim PropList As Collection

        PropList = Prg.MyClipboard.GetData("conSupplierCodeEditor")

        ' Paste does nothing unless the clipboard holds data stored under this control's key.
        If IsNothing(PropList) = False Then
            tCode.Text = PropList.Item("Code")
        End If
    End Sub


End Class
