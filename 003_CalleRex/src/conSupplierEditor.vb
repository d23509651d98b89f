' Edits a supplier's name and tax-name list and reports the result to its host through events,
' without writing to the supplier itself. The constructor stores the supplier, Me_Load copies its
' values into the controls, and the add and remove buttons change only the list box. OK compares
' the controls with the supplier and raises EditOK with the changes, while Cancel raises
' EditCanceled with only the work UID. Copy and Paste move the name through the program clipboard
' under the key "conSupplierEditor".
Imports DBClasses

Public Class conSupplierEditor

    Private ItemToEdit As SupplierClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    ''' <summary>
    ''' A supplier must be passed, because Me_Load and every button read ItemToEdit without a
    ''' Nothing check.
    ''' </summary>
    Public Sub New(Optional ByRef TempItemToEdit As SupplierClass = Nothing)
        InitializeComponent()

        Call Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tName.Text = ItemToEdit.Name

        General.FillListBoxWithList(ItemToEdit.TaxNames, listTaxNames, False)
    End Sub

    Private Sub bAddTaxName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTaxName.Click
        Dim TheName As String = ""

        TheName = InputBox(Prg.Language.Translate("Enter tax name to add"), "", "")

        ' InputBox returns an empty string on Cancel, so cancelling adds nothing.
        If TheName <> "" Then
            If General.FindItemInList(listTaxNames, TheName, False) = -1 Then
                listTaxNames.Items.Add(TheName)
            Else
                MsgBox(Prg.Language.Translate("This item is already in the list."))
            End If
        End If
    End Sub

    Private Sub bRemoveTaxName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveTaxName.Click
        If listTaxNames.SelectedIndex > -1 Then
            If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                listTaxNames.Items.Remove(listTaxNames.SelectedItem)
            End If
        Else
            MsgBox(Prg.Language.Translate("Please select an item to remove first."))
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim TempList As New List(Of String)
        Dim TempShortProps As Collection
        Dim TempNameList As String

        TempShortProps = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' Each changed field adds two entries: "=" with its short property, then the new value. If
        ' only the name goes from "A" to "B", TempList holds that short property and "B". With no
        ' changes EditOK still fires, with an empty list.
        If ItemToEdit.Name <> tName.Text Then
            TempList.Add("=" & TempShortProps("Name").ToString)
            TempList.Add(tName.Text)
        End If

        ' Both lists are encoded the same way, so one string compare detects a change.
        TempNameList = CStr(General.EncodeMessage(listTaxNames.Items))
        If TempNameList <> General.EncodeMessage(ItemToEdit.TaxNames) Then
            TempList.Add("=" & TempShortProps("TaxNames").ToString)
            TempList.Add(TempNameList)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        Dim TheClipboardData As New Collection

        TheClipboardData.Add(tName.Text, "Name")

        Prg.MyClipboard.SetData(TheClipboardData, "conSupplierEditor")
    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim TheClipboardData As Collection = Nothing

        TheClipboardData = CType(Prg.MyClipboard.GetData("conSupplierEditor"), Collection)

        ' If nothing was copied under this key, the name stays as it is.
        If Not IsNothing(TheClipboardData) Then
            tName.Text = CStr(TheClipboardData.Item("Name"))
        End If
    End Sub

End Class
