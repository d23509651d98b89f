' Edits the name of a group object without touching the object itself. On load, the object is
' written to a string list and read back into a new instance of the same runtime type, giving a
' snapshot in OriginalItem, and its name is shown in tName. OK builds a change list, which is
' empty when the name is unchanged, and raises EditOK with the object's WorkUID. Cancel raises
' EditCanceled with only the WorkUID.
Imports DBClasses

Public Class conGroupEditor
    Dim IgnoreInput As Boolean = True
    Dim ItemToEdit As Object
    Dim OriginalItem As Object
    Dim PropertyDefinitionsNames As New Dictionary(Of String, Long)

    Public Delegate Sub EditCanceledEventHandler(ByVal TempWorkUID As Object)
    Public Event EditCanceled As EditCanceledEventHandler

    Public Delegate Sub EditOKEventHandler(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Public Event EditOK As EditOKEventHandler

    Public Sub New(Optional ByRef TempItemToEdit As Object = Nothing, Optional ByVal TempGroupType As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModGeneral.Prg.SetCulture()

        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ItemList As New List(Of String)

        ' Serialising into a list and then loading that list into a fresh instance of the same
        ' runtime type gives a separate snapshot object, so later edits to ItemToEdit do not alter
        ' OriginalItem.
        ItemToEdit.SaveToList(ItemList)

        OriginalItem = DBClasses.DBClasses.GetNewInstanceOf(ItemToEdit.GetType.ToString)
        OriginalItem.LoadFromList(ItemList)

        tName.Text = ItemToEdit.Name

        IgnoreInput = False

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim ItemList As New List(Of String)
        Dim DBComparer As Collection = Nothing
        DBComparer = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' Changes are sent as pairs: first "=" plus the short property key mapped to Name, then
        ' the new value. If the text is unchanged, EditOK still fires, but with an empty list.
        If ItemToEdit.Name <> tName.Text Then
            ItemList.Add("=" & DBComparer.Item("Name").ToString)
            ItemList.Add(tName.Text)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, ItemList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

End Class
