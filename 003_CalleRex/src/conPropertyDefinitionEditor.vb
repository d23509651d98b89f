' A user control that edits one property definition: on load it copies the item's per-tongue
' names, flags, default value and possible values into its controls. On OK it compares each
' control with the item and raises EditOK with the item's WorkUID and a list of only the changed
' fields. Cancel raises EditCanceled with the WorkUID. The item itself is never written here, so
' applying the changes is up to whoever handles EditOK. The add, remove and set-default buttons
' work only on the on-screen possible-values list.
Imports DBClasses.DBClasses
Public Class conPropertyDefinitionEditor

    ''' <summary>
    ''' Kept from the constructor; read on load and compared against on OK.
    ''' </summary>
    Private ItemToEdit As PropertyDefinitionClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(ByRef TempItemToEdit As PropertyDefinitionClass)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load

        General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")
        tabTongues.Initialise(New conPropertyDefinitionEditorLanguage().GetType, False, Nothing)
        tabTongues.FillTabs(ItemToEdit)

        chIsNumeric.Checked = ItemToEdit.IsNumeric
        chFormatNumber.Checked = ItemToEdit.UseNumberFormat
        chUsePossible.Checked = ItemToEdit.UsePossibleValues
        ' Set directly because assigning Checked raises CheckedChanged only when the value differs
        ' from the current one.
        groupAllowedValues.Enabled = chUsePossible.Checked

        tDefaultValue.Text = ItemToEdit.DefaultValue
        For Each Item As String In ItemToEdit.PossibleValues
            listPossibleValues.Items.Add(Item)
        Next
        chAllowNewValues.Checked = ItemToEdit.CanAddNewValues

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles bOK.Click

        ' Filled in pairs: "=" plus the field's key from GetShortProperties, then the new value,
        ' with flags as "1" or "0". For example, turning IsNumeric on and typing "5" as default
        ' gives four entries: "=" & IsNumeric key, "1", "=" & DefaultValue key, "5".
        Dim ChangeList As New List(Of String)
        Dim PropertiesList As Collection = GetShortProperties(ItemToEdit)
        Dim NewString As String
        ' Both sides are encoded before comparing, so a text change in any tongue tab counts as a
        ' name change.
        NewString = General.EncodeMessage(tabTongues.GetValues("tName", "Text"))

        If NewString <> General.EncodeMessage(ItemToEdit.Name) Then

            ChangeList.Add("=" & PropertiesList("Name").ToString)
            ChangeList.Add(NewString)

        End If

        If chIsNumeric.Checked <> ItemToEdit.IsNumeric Then

            ChangeList.Add("=" & PropertiesList("IsNumeric").ToString)
            If chIsNumeric.Checked Then
                ChangeList.Add("1")
            Else
                ChangeList.Add("0")
            End If

        End If

        If chFormatNumber.Checked <> ItemToEdit.UseNumberFormat Then

            ChangeList.Add("=" & PropertiesList("UseNumberFormat").ToString)
            If chFormatNumber.Checked Then
                ChangeList.Add("1")
            Else
                ChangeList.Add("0")
            End If

        End If

        If chUsePossible.Checked <> ItemToEdit.UsePossibleValues Then

            ChangeList.Add("=" & PropertiesList("UsePossibleValues").ToString)
            If chUsePossible.Checked Then
                ChangeList.Add("1")
            Else
                ChangeList.Add("0")
            End If

        End If

        If ItemToEdit.DefaultValue <> tDefaultValue.Text Then

            ChangeList.Add("=" & PropertiesList("DefaultValue").ToString)
            ChangeList.Add(tDefaultValue.Text)

        End If

        ' Containment is checked both ways so that both added and removed values are caught. Order
        ' is not compared, so the lists A,B and B,A count as unchanged.
        Dim TempString As String = ""
        Dim DidChange As Boolean = False
        For Each TempString In ItemToEdit.PossibleValues
            If Not listPossibleValues.Items.Contains(TempString) Then
                DidChange = True
            End If
        Next
        For Each TempString In listPossibleValues.Items
            If Not ItemToEdit.PossibleValues.Contains(TempString) Then
                DidChange = True
            End If
        Next

        ' When anything differs, the whole current list is sent in encoded form.
        If DidChange Then
            Dim TempList As New List(Of String)
            For Each TempString In listPossibleValues.Items
                TempList.Add(TempString)
            Next
            ChangeList.Add("=" & PropertiesList("PossibleValues").ToString)
            ChangeList.Add(General.EncodeMessage(TempList))
        End If

        If chAllowNewValues.Checked <> ItemToEdit.CanAddNewValues Then
            ChangeList.Add("=" & PropertiesList("CanAddNewValues").ToString)
            If chAllowNewValues.Checked Then
                ChangeList.Add("1")
            Else
                ChangeList.Add("0")
            End If
        End If

        ' Raised even when ChangeList is empty, meaning nothing was changed.
        RaiseEvent EditOK(ItemToEdit.WorkUID, ChangeList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles bCancel.Click

        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub

    Private Sub chUsePossible_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chUsePossible.CheckedChanged

        ' Keeps the allowed-values controls usable only while possible values are in use.
        groupAllowedValues.Enabled = chUsePossible.Checked

    End Sub

    Private Sub bSetDefault_Click(sender As Object, e As System.EventArgs) _
        Handles bSetDefault.Click

        ' An index of -1 means nothing is selected, so the default is left unchanged.
        If listPossibleValues.SelectedIndex > -1 Then
            tDefaultValue.Text = listPossibleValues.SelectedItem
        End If

    End Sub

    Private Sub bAdd_Click(sender As Object, e As System.EventArgs) _
        Handles bAdd.Click

        Dim TempString As String = ""
        TempString = InputBox(Prg.Language.Translate("Please enter the value to add"))
        ' InputBox returns an empty string both for blank input and for Cancel, so both are
        ' ignored.
        If TempString <> "" Then
            ' A value is added only when it is not already in the list, which keeps the list free
            ' of duplicates.
            If General.FindItemInList(listPossibleValues, TempString, False) = -1 Then
                listPossibleValues.Items.Add(TempString)
            Else
                MsgBox(Prg.Language.Translate("This value already is in the list."))

            End If

        End If
    End Sub

    Private Sub bRemove_Click(sender As Object, e As System.EventArgs) _
        Handles bRemove.Click

        ' Removing does nothing when no item is selected.
        If listPossibleValues.SelectedIndex > -1 Then
            listPossibleValues.Items.RemoveAt(listPossibleValues.SelectedIndex)
        End If

    End Sub

End Class
