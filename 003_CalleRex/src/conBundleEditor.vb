' Edits one bundle's per-language names, quantity, stock count and scan codes, then reports only
' the fields that changed. On load it snapshots the item into OriginalItem and fills the controls.
' Only after that does it clear IgnoreInput, so control events start writing back. Name edits go
' straight into ItemToEdit for the selected language, while quantity, stock and scan codes stay in
' the controls until OK. OK builds a list of "=property" markers followed by new values and raises
' EditOK; copy and paste move control contents through the program clipboard under the key
' "conBundleEditor".
Imports DBClasses

Public Class conBundleEditor
    ''' <summary>
    ''' Stays True until Me_Load finishes, so change events raised while the controls are being
    ''' filled do not write into the item; paste sets it again while it rewrites the controls.
    ''' </summary>
    Private IgnoreInput As Boolean = True
    Private ItemToEdit As BundleClass
    ''' <summary>
    ''' Holds the values as loaded; bOK_Click compares names against it, because name edits have
    ''' already changed ItemToEdit.
    ''' </summary>
    Private OriginalItem As New BundleClass

    Public Sub ShowObjectByLanguage()
        tName.Text = ItemToEdit.Name(comboTongues.SelectedIndex)
    End Sub
    Sub New(ByRef TempItemToEdit As BundleClass)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim TempList As List(Of String)

        General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")

        TempList = New List(Of String)
        ' The round trip through a string list fills OriginalItem from ItemToEdit's current values
        ' for the later comparison.
        ItemToEdit.SaveToList(TempList, False, Nothing, Nothing, False)
        OriginalItem.LoadFromList(TempList, 0, Nothing, Nothing, False, False, True)


        ' Language 0 is shown first because comboTongues is only filled afterwards.
        tName.Text = ItemToEdit.Name(0)
        tQuantity.Text = ItemToEdit.Quantity.ToString()
        tInStock.Text = ItemToEdit.InStock.ToString

        General.FillListBoxWithList(ItemToEdit.ScanCodes, listScanCodes, False)

        'comboTongues
        General.FillListBoxWithList(General.GetPropertyValuesFromObject(Prg.DB.Business.Tongues, "Name"), comboTongues, True)

        ' From here on, typing in tName and switching language write into or reload from
        ' ItemToEdit.
        IgnoreInput = False
    End Sub
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    
    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        Dim i As Integer
        Dim FoundDiff As Boolean
        Dim TempCol As Collection = Nothing
        Dim TempList As New List(Of String)
        Dim TempString As String

        TempCol = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        FoundDiff = False
        ' With three tongues and only Name(2) edited, FoundDiff becomes True and the whole encoded
        ' name list is sent.
        For i = 0 To Prg.DB.Business.Tongues.Count - 1
            If ItemToEdit.Name(i) <> OriginalItem.Name(i) Then
                FoundDiff = True
            End If
        Next i
        If FoundDiff = True Then
            ' Each changed field adds two entries: "=" plus the short property name from
            ' GetShortProperties, then the new value.
            TempList.Add("=" & TempCol("Name").ToString)
            TempList.Add(General.EncodeMessage(ItemToEdit.Name))
        End If
        ' Val reads only the leading number of the text, so "12abc" gives 12 and non-numeric text
        ' gives 0; that number is both compared and sent.
        If ItemToEdit.Quantity <> Val(tQuantity.Text) Then
            TempList.Add("=" & TempCol("Quantity").ToString)
            TempList.Add(Val(tQuantity.Text).ToString)
        End If
        If ItemToEdit.InStock <> Val(tInStock.Text) Then
            TempList.Add("=" & TempCol("InStock").ToString)
            TempList.Add(Val(tInStock.Text).ToString)
        End If

        TempString = ""
        ' The list box and the item's scan codes are compared as encoded strings, so any add,
        ' removal or reorder counts as a change.
        TempString = General.EncodeMessage(listScanCodes.Items)
        If General.EncodeMessage(ItemToEdit.ScanCodes) <> TempString Then
            TempList.Add("=" & TempCol("ScanCodes").ToString)
            TempList.Add(TempString)
        End If

        ' ItemToEdit itself keeps its old quantity, stock and scan codes; the EditOK handler
        ' receives those changes only through the list.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub comboTongues_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboTongues.SelectedIndexChanged
        If IgnoreInput = True Then Exit Sub
        ShowObjectByLanguage()
    End Sub

    Private Sub tName_TextChanged(sender As Object, e As System.EventArgs) Handles tName.TextChanged
        If IgnoreInput = True Then Exit Sub
        ' Writes straight into the item under the language currently chosen in the combo.
        ItemToEdit.Name(comboTongues.SelectedIndex) = tName.Text
    End Sub

    Private Sub bAddScanCode_Click(sender As System.Object, e As System.EventArgs) Handles bAddScanCode.Click
        Dim TempString As String = ""

        TempString = InputBox(Prg.Language.Translate("Enter the code"))
        If TempString <> "" Then
            listScanCodes.Items.Add(TempString)
        End If
    End Sub

    Private Sub bRemoveScanCode_Click(sender As System.Object, e As System.EventArgs) Handles bRemoveScanCode.Click
        If listScanCodes.SelectedIndex > -1 Then
            listScanCodes.Items.RemoveAt(listScanCodes.SelectedIndex)
        End If
    End Sub

    Private Sub listScanCodes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listScanCodes.SelectedIndexChanged
        If listScanCodes.SelectedIndex > -1 Then
            bRemoveScanCode.Enabled = True
        Else
            bRemoveScanCode.Enabled = False
        End If
    End Sub

    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click
        Dim i As Integer
        Dim TempCol As New Collection
        Dim TempString As String
        Dim TempList As List(Of String)

        TempList = New List(Of String)
        ' Names are copied for as many languages as the combo lists.
        For i = 0 To comboTongues.Items.Count - 1
            TempList.Add(ItemToEdit.Name(i))
        Next i
        TempCol.Add(TempList, "Names")

        TempCol.Add(tQuantity.Text, "Quantity")

        TempCol.Add(tInStock.Text, "InStock")

        TempList = New List(Of String)
        For Each TempString In listScanCodes.Items
            TempList.Add(TempString)
        Next

        TempCol.Add(TempList, "Scans")

        ' The keys "Names", "Quantity", "InStock" and "Scans" must match the ones read in
        ' bPaste_Click.
        Prg.MyClipboard.SetData(TempCol, "conBundleEditor")
    End Sub

    Private Sub bPaste_Click(sender As System.Object, e As System.EventArgs) Handles bPaste.Click
        Dim TempCol As Collection = Nothing
        Dim i As Integer
        Dim TempString As String
        Dim TempList As List(Of String)

        TempCol = Prg.MyClipboard.GetData("conBundleEditor")
        ' Nothing means no data is stored under this key, so the editor is left unchanged.
        If IsNothing(TempCol) = True Then
            Exit Sub
        End If

        ' Prevents tName_TextChanged from writing back while the name list is replaced wholesale
        ' below.
        IgnoreInput = True
        ItemToEdit.Name.Clear()
        For i = 0 To TempCol("Names").count - 1
            ItemToEdit.Name.Add(TempCol("Names")(i))
        Next i
        tName.Text = ItemToEdit.Name(comboTongues.SelectedIndex)


        ' Pasted quantity and stock only fill the text boxes; they reach the item's change list
        ' when OK compares them.
        tQuantity.Text = TempCol("Quantity")
        tInStock.Text = TempCol("InStock")

        TempList = New List(Of String)
        TempList = TempCol("Scans")
        listScanCodes.Items.Clear()
        For Each TempString In TempList
            listScanCodes.Items.Add(TempString)
        Next
        IgnoreInput = False
    End Sub
End Class
