''' <summary>
''' A Windows Forms editor for a shipping location's per-language name and the zone names it uses,
''' with zones picked from the shipping grid's zone names. The item passed to the constructor is
''' read by Load and by every button handler, so it must be supplied before the editor loads. The
''' editor does not change the item itself: OK compares the edited values with the item and raises
''' EditOK with the item's WorkUID and a list of changes, while Cancel raises EditCanceled.
''' </summary>
Public Class conShippingLocationEditor

    Dim ItemToEdit As DBClasses.ShippingLocationClass
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)


    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.ShippingLocationClass = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModGeneral.Prg.SetCulture()

        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ListObject As String
        ModGeneral.General.MakeCount(ItemToEdit.Name, ModGeneral.Prg.DB.Business.Tongues.Count, "")
        tabTongues.Initialise((New conNameEditorLanguage).GetType(), False, Nothing)
        tabTongues.FillTabs(ItemToEdit)
        listZoneNames.Items.Clear()
        For Each ListObject In ItemToEdit.ZoneNamesToUse
            listZoneNames.Items.Add(ListObject)
        Next
        ' The combo is fed from the shipping grid's ZoneNames, so only zones defined there can be
        ' added. The first zone is preselected only when the combo has items, since setting index
        ' 0 on an empty list would fail.
        comboZones.SetObjectToMonitor(ModGeneral.Prg.DB.Business.ShippingGrid.WorkUID, "ZoneNames", "")
        If comboZones.Items.Count > 0 Then
            comboZones.SelectedIndex = 0
        End If
    End Sub

    Private Sub bAddZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddZone.Click
        If comboZones.SelectedIndex > -1 Then
            ' FindItemInList returns -1 when the zone is absent, which keeps the list free of
            ' duplicates.
            If ModGeneral.General.FindItemInList(listZoneNames, CStr(comboZones.SelectedItem), False) = -1 Then
                listZoneNames.Items.Add(comboZones.SelectedItem)
            Else
                MsgBox(ModGeneral.Prg.Language.Translate("This item is already in the list."))
            End If
        End If
    End Sub

    Private Sub bRemoveZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveZone.Click
        If listZoneNames.SelectedIndex > -1 Then
            If MsgBox(ModGeneral.Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                listZoneNames.Items.Remove(listZoneNames.SelectedItem)
            End If
        Else
            MsgBox(ModGeneral.Prg.Language.Translate("Please select an item to remove first."))
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim Changed As Boolean
        Dim NewName As String
        Dim CurrentValue As String
        Dim ToSend As New List(Of String)
        Dim ValuesOld As Collection = Nothing
        Dim Value1 As Object
        Dim ValuesNew As List(Of String)
        ' Each change is sent as a pair: "=" followed by the item's old short property value, then
        ' the new encoded value. If nothing changed, ToSend is empty, but EditOK is still raised.
        ValuesOld = DBClasses.DBClasses.GetShortProperties(ItemToEdit)
        Value1 = tabTongues.GetValues("tName", "Text")
        NewName = ModGeneral.General.EncodeMessage(Value1)
        If NewName <> ModGeneral.General.EncodeMessage(ItemToEdit.Name) Then
            ToSend.Add("=" & ValuesOld.Item("Name").ToString)
            ToSend.Add(NewName)
        End If
        CurrentValue = ""
        Changed = False
        ' Containment is checked both ways, so a reorder alone is not a change. For example, old
        ' {A, B} against list {B, A} leaves Changed False.
        For Each CurrentValue In ItemToEdit.ZoneNamesToUse
            If listZoneNames.Items.Contains(CurrentValue) = False Then
                Changed = True
            End If
        Next
        For Each CurrentValue In listZoneNames.Items
            If ItemToEdit.ZoneNamesToUse.Contains(CurrentValue) = False Then
                Changed = True
            End If
        Next
        If Changed Then
            ValuesNew = New List(Of String)
            For Each CurrentValue In listZoneNames.Items
                ValuesNew.Add(CurrentValue)
            Next
            ToSend.Add("=" & ValuesOld.Item("ZoneNamesToUse").ToString)
            ToSend.Add(ModGeneral.General.EncodeMessage(ValuesNew))
        End If
        RaiseEvent EditOK(ItemToEdit.WorkUID, ToSend)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click

        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub


End Class
