Imports DBClasses
Imports DBClasses.DBClasses

Public Class conLocationEditor

#Region " Variables "
    Private ItemToEdit As LocationClass
#End Region

#Region " Form Variables "

#End Region

#Region " Subs and Functions "
    Public Sub New(Optional ByRef TempItemToEdit As LocationClass = Nothing)
        
        InitializeComponent()
        ModGeneral.Prg.SetCulture()
        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The constructor accepts Nothing, but this dereferences ItemToEdit, so the host must
        ' supply an item.
        tName.Text = ItemToEdit.Name.ToString
        tScanCode.Text = ItemToEdit.ScanCode
    End Sub

#End Region

#Region " Control Event Handlers "
    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        'save whatever they want
        'get the list of changes
        'define the new var
        Dim MyList As New List(Of String)
        Dim MyShortProperties As Collection = Nothing
        'populate
        MyShortProperties = GetShortProperties(ItemToEdit)

        ' VB string comparison treats Nothing as empty, so a missing value left blank counts as
        ' unchanged.
        If ItemToEdit.Name <> tName.Text Then
            ' Entries go in pairs: "=" plus the field's short property key, then the new text.
            ' Unchanged fields add nothing, so no edits sends an empty list.
            MyList.Add("=" & MyShortProperties.Item("Name").ToString)
            MyList.Add(tName.Text)
        End If
        If ItemToEdit.ScanCode <> tScanCode.Text Then
            MyList.Add("=" & MyShortProperties.Item("ScanCode").ToString)
            MyList.Add(tScanCode.Text)
        End If

        'then pass the modified list back
        RaiseEvent EditOK(ItemToEdit.WorkUID, MyList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        'cancel edit
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        'to copy this screen all we need to do is transfer the values to the clipboard
        'the values are open so we can just store them in the clipboard as a collection of values
        Dim MyValues As New Collection
        ' These keys must match those read in bPaste_Click, where a missing key makes
        ' Collection.Item throw.
        MyValues.Add(tName.Text, "Name")
        MyValues.Add(tScanCode.Text, "ScanCode")

        ' This format name limits pasting to editors of this kind.
        ModGeneral.Prg.MyClipboard.SetData(MyValues, "conLocationEditor")
    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        'paste
        'get the data from the clipboard
        Dim MyValues As Collection = Nothing
        MyValues = ModGeneral.Prg.MyClipboard.GetData("conLocationEditor")
        'set the data return from clipboard
        If IsNothing(MyValues) = False Then
            tName.Text = MyValues.Item("Name")
            tScanCode.Text = MyValues.Item("ScanCode")
        End If

    End Sub
#End Region
End Class
