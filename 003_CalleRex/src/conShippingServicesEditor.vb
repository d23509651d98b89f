' A user control that edits a shipping service. On load it copies the item's per-language names,
' weight limit, unit system, tracking and air flags and delivery-day range into its controls. OK
' compares each control with the item and raises EditOK with the item's WorkUID and a flat list of
' changes. Cancel raises EditCanceled. Copy and paste pass the control values through the program
' clipboard, and the pasted values still go through OK to become changes.
Imports DBClasses

Public Class conShippingServicesEditor
    Dim ItemToEdit As ShippingServiceClass
    Sub New(Optional ByRef TempItemToEdit As ShippingServiceClass = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()
        ItemToEdit = TempItemToEdit
    End Sub
    Public Event EditCanceled(TempWorkUID As Object)
    Public Event EditOK(TempWorkUID As Long, TempList As Object)



    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")
        tabTongues.Initialise((New conNameEditorLanguage).GetType, False, Nothing)
        tabTongues.FillTabs(ItemToEdit)
        tMaxWeight.Text = ItemToEdit.MaxWeight
        rMetric.Checked = ItemToEdit.IsMetric
        rImperial.Checked = Not ItemToEdit.IsMetric
        chTracking.Checked = ItemToEdit.HasTrackingNumber
        chAir.Checked = ItemToEdit.ShippedByAir

        tMinDays.Text = ItemToEdit.MinDeliveryDays.ToString
        tMaxDays.Text = ItemToEdit.MaxDeliveryDays.ToString
    End Sub

    Private Sub bOK_Click(sender As Object, e As System.EventArgs) Handles bOK.Click
        Dim tmp As String
        Dim MyList As New List(Of String)
        Dim Msg As Collection = Nothing


        ' Msg maps property names to their short keys. Each change is added as a pair: "=" plus
        ' the key, then the new value. If only tracking goes from checked to unchecked, the list
        ' is just the HasTrackingNumber pair followed by "0".
        Msg = GetShortProperties(ItemToEdit)
        Dim TempValue = tabTongues.GetValues("tName", "Text")
        tmp = General.EncodeMessage(TempValue)

        ' Both sides are encoded, so the edited names and the stored list are compared as single
        ' strings.
        If tmp <> General.EncodeMessage(ItemToEdit.Name) Then
            MyList.Add("=" & Msg("Name").ToString)
            MyList.Add(tmp)
        End If
        ' Val reads the leading number and gives 0 for text with no number. So "12.5kg" against a
        ' stored 12.5 counts as unchanged. When a change is found, the raw text is sent, not the
        ' parsed number.
        If CDbl(ItemToEdit.MaxWeight) <> Val(tMaxWeight.Text) Then
            MyList.Add("=" & Msg("MaxWeight").ToString)
            MyList.Add(tMaxWeight.Text)
        End If

        ' Booleans are sent as "1" or "0".
        If rMetric.Checked <> ItemToEdit.IsMetric Then
            If rMetric.Checked Then
                MyList.Add("=" & Msg("IsMetric").ToString)
                MyList.Add("1")
            Else
                MyList.Add("=" & Msg("IsMetric").ToString)
                MyList.Add("0")
            End If
        End If

        If chTracking.Checked <> ItemToEdit.HasTrackingNumber Then
            MyList.Add("=" & Msg("HasTrackingNumber").ToString)
            If chTracking.Checked Then
                MyList.Add("1")
            Else
                MyList.Add("0")
            End If
        End If
        If chAir.Checked <> ItemToEdit.ShippedByAir Then
            MyList.Add("=" & Msg("ShippedByAir").ToString)
            If chAir.Checked Then
                MyList.Add("1")
            Else
                MyList.Add("0")
            End If
        End If

        ' The delivery days use the same Val comparison, and the typed text is what gets sent.
        If Val(tMinDays.Text) <> ItemToEdit.MinDeliveryDays Then
            MyList.Add("=" & Msg("MinDeliveryDays").ToString)
            MyList.Add(tMinDays.Text)
        End If
        If Val(tMaxDays.Text) <> ItemToEdit.MaxDeliveryDays Then
            MyList.Add("=" & Msg("MaxDeliveryDays").ToString)
            MyList.Add(tMaxDays.Text)
        End If
        RaiseEvent EditOK(ItemToEdit.WorkUID, MyList)
    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(sender As Object, e As System.EventArgs) Handles bCopy.Click
        Dim MyColl As New Collection

        ' These keys differ from the property names ("Tracking", "MinDays"). bPaste reads the same
        ' keys, so both methods must change together.
        MyColl.Add(tabTongues.GetValues("tName", "Text"), "Name")

        MyColl.Add(rMetric.Checked, "IsMetric")
        MyColl.Add(chTracking.Checked, "Tracking")
        MyColl.Add(chAir.Checked, "Air")

        MyColl.Add(tMaxWeight.Text, "MaxWeight")
        MyColl.Add(tMinDays.Text, "MinDays")
        MyColl.Add(tMaxDays.Text, "MaxDays")

        ' This format string must match the one bPaste reads.
        Prg.MyClipboard.SetData(MyColl, "conShippingServiceEditor")

    End Sub

    Private Sub bPaste_Click(sender As Object, e As System.EventArgs) Handles bPaste.Click
        Dim MyColl As Collection = Nothing
        MyColl = Prg.MyClipboard.GetData("conShippingServiceEditor")

        If Not IsNothing(MyColl) Then
            ' A scratch item holds only the names, so FillTabs can be reused. ItemToEdit is left
            ' alone, so OK still compares against the stored values.
            Dim TempItem As New ShippingServiceClass
            TempItem.Name = CType(MyColl("Name"), List(Of String))
            tabTongues.FillTabs(TempItem)
            tMaxWeight.Text = MyColl("MaxWeight")
            tMinDays.Text = MyColl("MinDays")
            tMaxDays.Text = MyColl("MaxDays")
            chTracking.Checked = MyColl("Tracking")
            chAir.Checked = MyColl("Air")
            If MyColl("IsMetric") Then
                rMetric.Checked = True
            Else
                rImperial.Checked = True
            End If
        End If

    End Sub

End Class
