' Edits one ProductClass in a form where name and description are kept per language, alongside
' notes, flags, release date, special-order delay and scan codes. Me_Load snapshots the item into
' OriginalItem, fills the controls and only then clears IgnoreInput. From that point, name and
' description edits are written straight into ItemToEdit. The other controls are read only when OK
' is pressed. bOK_Click compares everything against the snapshot or the item and raises EditOK
' with alternating "=key" and value lines for changed fields only. Cancel just raises EditCanceled
' with the item's WorkUID.
Imports DBClasses

Public Class conProductEditor

    Event EditCanceled(ByVal TempWorkUID As Object)
    Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    ''' <summary>
    ''' Starts True so that TextChanged and SelectedIndexChanged events fired while the controls are
    ''' being filled do not write into ItemToEdit.
    ''' </summary>
    Private IgnoreInput As Boolean = True
    Private ItemToEdit As ProductClass
    Private OriginalItem As New ProductClass
    ''' <summary>
    ''' The picker value as it stood after loading, used by bOK_Click instead of
    ''' ItemToEdit.ReleaseDate.
    ''' </summary>
    Private LoadedReleaseDate As Date

    ''' <summary>
    ''' Requires comboTongues to have a selection; an index of -1 would be out of range for both
    ''' lists.
    ''' </summary>
    Public Sub ShowProductByLanguage()
        tName.Text = ItemToEdit.Name.Item(comboTongues.SelectedIndex)
        tDescription.Text = ItemToEdit.Description.Item(comboTongues.SelectedIndex)
    End Sub

    Public Sub New(ByRef TempItemToEdit As ProductClass)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Prg.SetCulture()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim CreatingString As List(Of String)
        Dim ErrorFound As Exception

        ' Both lists are indexed by tongue position everywhere else, so they are sized to the
        ' tongue count before any control reads them.
        General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")
        General.MakeCount(ItemToEdit.Description, Prg.DB.Business.Tongues.Count, "")

        CreatingString = New List(Of String)
        ' Writes the item to a string list and reads it back into OriginalItem, giving the
        ' baseline that bOK_Click compares name and description against.
        ItemToEdit.SaveToList(CreatingString, False, Nothing, Nothing, False)
        OriginalItem.LoadFromList(CreatingString, 0, Nothing, Nothing, False, False, True)

        tName.Text = ItemToEdit.Name.Item(0)
        tID.Text = ItemToEdit.ID
        tDescription.Text = ItemToEdit.Description.Item(0)
        tNotes.Text = ItemToEdit.Notes
        tInvoiceNotes.Text = ItemToEdit.InvoiceNotes


        chShowOnWebSite.Checked = ItemToEdit.ShowOnWebSite
        chSoldOnlyInStore.Checked = ItemToEdit.SoldOnlyInStore
        chReleaseDate.Checked = ItemToEdit.UseReleaseDate
        ' If the item's date cannot be assigned, the picker keeps its current value and loading
        ' carries on.
        Try
            datepickerReleaseDate.Value = ItemToEdit.ReleaseDate
        Catch ex As Exception
            ErrorFound = ex
        End Try
        ' Read back from the picker, not the item, so a date that failed to load is not later
        ' reported as a change.
        LoadedReleaseDate = datepickerReleaseDate.Value
        tSpecialOrderDelayWeeks.Text = ItemToEdit.SpecialOrderDelayWeeks

        General.FillListBoxWithList(General.GetPropertyValuesFromObject(Prg.DB.Business.Tongues, "Name"), comboTongues, True)

        General.FillListBoxWithList(ItemToEdit.ScanCodes, listScanCodes, False)

        ' Must come after the combo is filled; earlier, the tName assignment above would have
        ' written to Name.Item(-1).
        IgnoreInput = False

    End Sub

    Private Sub comboTongues_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles comboTongues.SelectedIndexChanged
        If IgnoreInput = True Then Exit Sub
        ' Setting tName.Text here fires tName_TextChanged, which writes the same text back to the
        ' new index, so nothing changes.
        ShowProductByLanguage()
    End Sub

    Private Sub tName_TextChanged(sender As Object, e As System.EventArgs) Handles tName.TextChanged
        If IgnoreInput = True Then Exit Sub
        ' Edits go straight into the item, which is why bOK_Click needs OriginalItem to detect
        ' them.
        ItemToEdit.Name.Item(comboTongues.SelectedIndex) = tName.Text
    End Sub

    Private Sub tDescription_TextChanged(sender As Object, e As System.EventArgs) Handles tDescription.TextChanged
        If IgnoreInput = True Then Exit Sub
        ItemToEdit.Description.Item(comboTongues.SelectedIndex) = tDescription.Text
    End Sub

    Private Sub bAddScanCode_Click(sender As System.Object, e As System.EventArgs) Handles bAddScanCode.Click
        Dim MyCode As String = ""
        MyCode = InputBox(Prg.Language.Translate("Enter the code"))
        ' An empty reply, as InputBox returns on Cancel, adds nothing; duplicate codes are
        ' accepted.
        If MyCode <> "" Then
            listScanCodes.Items.Add(MyCode)
        End If
    End Sub

    Private Sub bRemoveScanCode_Click(sender As System.Object, e As System.EventArgs) Handles bRemoveScanCode.Click
        If listScanCodes.SelectedIndex > -1 Then listScanCodes.Items.RemoveAt(listScanCodes.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Keeps Remove enabled only while a code is selected.
    ''' </summary>
    Private Sub listScanCodes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listScanCodes.SelectedIndexChanged
        If listScanCodes.SelectedIndex > -1 Then
            bRemoveScanCode.Enabled = True
        Else
            bRemoveScanCode.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds pairs of lines, a property key prefixed with "=" followed by its new value. For
    ''' example, changing only Notes to "abc" gives two lines: "=" plus the Notes key, then "abc".
    ''' When nothing changed, an empty list is still raised.
    ''' </summary>
    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        Dim CreatingString As New List(Of String)
        Dim PropertiesList As Collection
        Dim h As Integer
        Dim ThereWasAChange As Boolean
        Dim NewScanCodesList As String

        PropertiesList = GetShortProperties(ItemToEdit)

        ThereWasAChange = False
        ' Any differing language marks the whole Name list as changed, and it is then sent encoded
        ' in full.
        For h = 0 To Prg.DB.Business.Tongues.Count - 1
            If ItemToEdit.Name.Item(h) <> OriginalItem.Name.Item(h) Then ThereWasAChange = True
        Next
        If ThereWasAChange Then
            CreatingString.Add("=" & PropertiesList("Name").ToString)
            CreatingString.Add(General.EncodeMessage(ItemToEdit.Name))
        End If

        ThereWasAChange = False
        For h = 0 To Prg.DB.Business.Tongues.Count - 1
            If ItemToEdit.Description.Item(h) <> OriginalItem.Description.Item(h) Then ThereWasAChange = True
        Next
        If ThereWasAChange Then
            CreatingString.Add("=" & PropertiesList("Description").ToString)
            CreatingString.Add(General.EncodeMessage(ItemToEdit.Description))
        End If

        ' Notes and the other plain fields are never written back while editing, so the item
        ' itself still holds the loaded value.
        If tNotes.Text <> ItemToEdit.Notes Then
            CreatingString.Add("=" & PropertiesList("Notes").ToString)
            CreatingString.Add(tNotes.Text)
        End If

        If tInvoiceNotes.Text <> ItemToEdit.InvoiceNotes Then
            CreatingString.Add("=" & PropertiesList("InvoiceNotes").ToString)
            CreatingString.Add(tInvoiceNotes.Text)
        End If


        ' Booleans are sent as "1" or "0".
        If chReleaseDate.Checked <> ItemToEdit.UseReleaseDate Then
            If chReleaseDate.Checked = True Then
                CreatingString.Add("=" & PropertiesList("UseReleaseDate").ToString)
                CreatingString.Add("1")
            Else
                CreatingString.Add("=" & PropertiesList("UseReleaseDate").ToString)
                CreatingString.Add("0")
            End If
        End If

        ' Compared with the value seen right after loading, so a date the picker could not take
        ' from the item is not sent unless the user changes it.
        If datepickerReleaseDate.Value <> LoadedReleaseDate Then
            CreatingString.Add("=" & PropertiesList("ReleaseDate").ToString)
            CreatingString.Add(General.GetStandardStringFromObject(datepickerReleaseDate.Value, datepickerReleaseDate.Value))
        End If


        If tSpecialOrderDelayWeeks.Text <> ItemToEdit.SpecialOrderDelayWeeks Then
            CreatingString.Add("=" & PropertiesList("SpecialOrderDelayWeeks").ToString)
            CreatingString.Add(tSpecialOrderDelayWeeks.Text)
        End If

        NewScanCodesList = ""
        NewScanCodesList = General.EncodeMessage(listScanCodes.Items)
        ' Both sides go through EncodeMessage, so the comparison uses the same form as the value
        ' that is sent.
        If General.EncodeMessage(ItemToEdit.ScanCodes) <> NewScanCodesList Then
            CreatingString.Add("=" & PropertiesList("ScanCodes").ToString)
            CreatingString.Add(NewScanCodesList)
        End If


        If chShowOnWebSite.Checked <> ItemToEdit.ShowOnWebSite Then
            If chShowOnWebSite.Checked = True Then
                CreatingString.Add("=" & PropertiesList("ShowOnWebSite").ToString)
                CreatingString.Add("1")
            Else
                CreatingString.Add("=" & PropertiesList("ShowOnWebSite").ToString)
                CreatingString.Add("0")
            End If
        End If

        If chSoldOnlyInStore.Checked <> ItemToEdit.SoldOnlyInStore Then
            If chSoldOnlyInStore.Checked = True Then
                CreatingString.Add("=" & PropertiesList("SoldOnlyInStore").ToString)
                CreatingString.Add("1")
            Else
                CreatingString.Add("=" & PropertiesList("SoldOnlyInStore").ToString)
                CreatingString.Add("0")
            End If
        End If


        ' WorkUID tells the listener which item the change list belongs to.
        RaiseEvent EditOK(ItemToEdit.WorkUID, CreatingString)

    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    ''' <summary>
    ''' Puts all language names and the listed scan codes under the "conProductEditor" clipboard
    ''' key; description and the other fields are not copied.
    ''' </summary>
    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click

        Dim h As Integer
        Dim MyData As Collection = New Collection

        Dim MyNames As List(Of String) = New List(Of String)
        For h = 0 To comboTongues.Items.Count - 1
            MyNames.Add(ItemToEdit.Name.Item(h))
        Next
        MyData.Add(MyNames, "Names")

        Dim MyScans As List(Of String) = New List(Of String)
        Dim MyScan As String
        For Each MyScan In listScanCodes.Items
            MyScans.Add(MyScan)
        Next
        MyData.Add(MyScans, "Scans")

        Prg.MyClipboard.SetData(MyData, "conProductEditor")

    End Sub

    Private Sub bPaste_Click(sender As System.Object, e As System.EventArgs) Handles bPaste.Click
        Dim h As Integer
        Dim MyData As Collection = Nothing

        ' Returns nothing usable if nothing was copied under this key, and the paste is then
        ' skipped.
        MyData = CType(Prg.MyClipboard.GetData("conProductEditor"), Collection)

        If IsNothing(MyData) = False Then
            ' Stops tName_TextChanged from writing the refreshed text back while the lists are
            ' replaced.
            IgnoreInput = True

            ' The name list takes the copied count, which matches the tongue count of the editor
            ' the data was copied from.
            ItemToEdit.Name.Clear()
            For h = 0 To MyData.Item("Names").count - 1
                ItemToEdit.Name.Add(MyData.Item("Names")(h))
            Next
            ' Needs a language selected; it shows the pasted name for the current language.
            tName.Text = ItemToEdit.Name.Item(comboTongues.SelectedIndex)

            Dim MyScans As List(Of String) = New List(Of String)
            Dim MyScan As String
            MyScans = CType(MyData.Item("Scans"), List(Of String))
            listScanCodes.Items.Clear()
            For Each MyScan In MyScans
                listScanCodes.Items.Add(MyScan)
            Next


            IgnoreInput = False
        End If
    End Sub

    Private Sub mConvertToLowerCase_Click(sender As Object, e As EventArgs) Handles mConvertToLowerCase.Click
        Dim MyTextBox As TextBox = Nothing

        ' Finds the TextBox the context menu was opened on by going from the menu item to its
        ' strip and then to the strip's SourceControl.
        MyTextBox = CType(CType(CType(sender.Owner, ToolStrip).TopLevelControl, ContextMenuStrip).SourceControl, TextBox)

        ' With no selection the whole text is lowercased; otherwise only the selected part is. For
        ' tName or tDescription, TextChanged then stores the result.
        If MyTextBox.SelectionLength = 0 Then
            MyTextBox.Text = MyTextBox.Text.ToLower
        Else
            MyTextBox.SelectedText = MyTextBox.SelectedText.ToLower
        End If

    End Sub


    ''' <summary>
    ''' Inserts a five-item HTML list at the caret without replacing any selection, and TextChanged
    ''' stores it for the current language.
    ''' </summary>
    Private Sub bAddBullets_Click(sender As Object, e As EventArgs) Handles bAddBullets.Click
        Dim MyPos As Integer = 0
        Dim Temp As String

        MyPos = tDescription.SelectionStart

        Temp = "<ul><li>ITEM</li><li>ITEM</li><li>ITEM</li><li>ITEM</li><li>ITEM</li></ul>"

        tDescription.Text = tDescription.Text.Insert(MyPos, Temp)

        tDescription.Focus()

        ' Puts the caret just after the insert; for example, from position 10 the 74-character
        ' template leaves it at 84.
        tDescription.SelectionStart = MyPos + Temp.Length
        tDescription.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Same as bAddBullets_Click but with an ordered list, also 74 characters.
    ''' </summary>
    Private Sub bAddNumbering_Click(sender As Object, e As EventArgs) Handles bAddNumbering.Click

        Dim MyPos As Integer = 0
        Dim Temp As String

        MyPos = tDescription.SelectionStart

        Temp = "<ol><li>ITEM</li><li>ITEM</li><li>ITEM</li><li>ITEM</li><li>ITEM</li></ol>"

        tDescription.Text = tDescription.Text.Insert(MyPos, Temp)

        tDescription.Focus()

        tDescription.SelectionStart = MyPos + Temp.Length
        tDescription.SelectionLength = 0

    End Sub
End Class
