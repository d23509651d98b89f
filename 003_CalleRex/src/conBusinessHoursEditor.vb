' Edits a business-hours record by passing it to an embedded editor control and docking a
' conModifyLater control into a panel. On OK, the embedded control applies its changes, then
' Enabled, OpeningHour and ClosingHour are sent with the record's WorkUID through EditOK as a flat
' list. Cancel raises EditCanceled with only the WorkUID.
Partial Public Class conBusinessHoursEditor

    Private DataEdit As DBClasses.BusinessHoursClass

    Dim ModifyLaterControl As conModifyLater = Nothing

    Public Sub New(ByRef TempData As DBClasses.BusinessHoursClass)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModGeneral.Prg.SetCulture()

        DataEdit = TempData

        ConBusinessHoursEditorControl1.BusinessHours = DataEdit

        ModifyLaterControl = New conModifyLater

        ModifyLaterControl.Dock = DockStyle.Fill

        panelModifyLater.Controls.Add(ModifyLaterControl)

    End Sub

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim TempColumnsList As Collections.Generic.List(Of String) = New Collections.Generic.List(Of String)
        Dim TempCollection As Collection = Nothing

        TempCollection = DBClasses.DBClasses.GetShortProperties(DataEdit)

        ' DataEdit's values are read after this call, so the list carries whatever ApplyChanges
        ' leaves in the record.
        ConBusinessHoursEditorControl1.ApplyChanges()

        ' Entries alternate between "=" plus a short property name and that property's encoded
        ' value, giving six entries for three properties.
        TempColumnsList.Add("=" & TempCollection("Enabled").ToString)
        TempColumnsList.Add(ModGeneral.General.EncodeMessage(DataEdit.Enabled))
        TempColumnsList.Add("=" & TempCollection("OpeningHour").ToString)
        TempColumnsList.Add(ModGeneral.General.EncodeMessage(DataEdit.OpeningHour))
        TempColumnsList.Add("=" & TempCollection("ClosingHour").ToString)
        TempColumnsList.Add(ModGeneral.General.EncodeMessage(DataEdit.ClosingHour))

        RaiseEvent EditOK(DataEdit.WorkUID, TempColumnsList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(DataEdit.WorkUID)
    End Sub

End Class
