''' <summary>
''' Lets the user edit one dimensions record (length, height, width, weight and the metric or
''' imperial flag) and reports the result through events instead of saving it. The constructor
''' stores the item, and Load fills the boxes and radio buttons from it. OK compares each box with
''' the stored value and raises EditOK with the item's WorkUID and a list of changes. Cancel raises
''' EditCanceled. Copy and Paste pass the form's current values through Prg.MyClipboard under this
''' control's own key.
''' </summary>
Public Class conDimensionsEditor
    Private ItemToEdit As DBClasses.DimensionsClass
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.DimensionsClass = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Prg.SetCulture()

        ' Load, OK and Cancel all read ItemToEdit without a null check, so an item must be passed
        ' in even though the parameter is optional.
        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        tLength.Text = ItemToEdit.Length.ToString
        tHeight.Text = ItemToEdit.Height.ToString
        tWidth.Text = ItemToEdit.Width.ToString
        tWeight.Text = ItemToEdit.Weight.ToString
        rMetric.Checked = ItemToEdit.IsMetric
        rImperial.Checked = Not ItemToEdit.IsMetric

    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click

        ' SQLs is filled in pairs: "=" joined to the short name from GetShortProperties, then the
        ' new value text. Only changed fields are added, so an unchanged form sends an empty list.
        Dim SQLs As New List(Of String)
        Dim Col As Collection = Nothing
        Col = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        Dim L As Decimal = 0.0
        ' Val reads only the leading number and uses a period as the decimal point. For example,
        ' "12.0" against a stored 12 adds nothing, and "12abc" counts as 12. The list still
        ' receives the raw box text, not L.
        L = Val(tLength.Text)
        If ItemToEdit.Length <> L Then ' Check if this is a different value than before
            SQLs.Add("=" & Col.Item("Length").ToString)
            SQLs.Add(tLength.Text)
        End If

        Dim H As Decimal = 0.0
        H = Val(tHeight.Text)
        If ItemToEdit.Height <> H Then ' Check if this is a different value than before
            SQLs.Add("=" & Col.Item("Height").ToString)
            SQLs.Add(tHeight.Text)
        End If

        Dim W As Decimal = 0.0
        W = Val(tWidth.Text)
        If ItemToEdit.Width <> W Then ' Check if this is a different value than before
            SQLs.Add("=" & Col.Item("Width").ToString)
            SQLs.Add(tWidth.Text)
        End If

        Dim Wg As Decimal = 0.0
        Wg = Val(tWeight.Text)
        If ItemToEdit.Weight <> Wg Then ' Check if this is a different value than before
            SQLs.Add("=" & Col.Item("Weight").ToString)
            SQLs.Add(tWeight.Text)
        End If

        ' The unit flag is sent as "1" or "0" rather than as text from a box.
        If rMetric.Checked <> ItemToEdit.IsMetric Then ' Check if this is a different value than before
            If rMetric.Checked = True Then
                SQLs.Add("=" & Col.Item("IsMetric").ToString)
                SQLs.Add("1")
            Else
                SQLs.Add("=" & Col.Item("IsMetric").ToString)
                SQLs.Add("0")
            End If
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, SQLs)

    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click

        Dim Col As New Collection
        Col.Add(tLength.Text, "Length")
        Col.Add(tWidth.Text, "Width")
        Col.Add(tHeight.Text, "Height")
        Col.Add(tWeight.Text, "Weight")
        Col.Add(rMetric.Checked, "IsMetric")
        ' The raw box texts and the flag are stored under this key so that Paste can look them up.
        Prg.MyClipboard.SetData(Col, "conDimensionsEditor")

    End Sub

    Private Sub bPaste_Click(sender As System.Object, e As System.EventArgs) Handles bPaste.Click

        Dim Col As Collection = Nothing
        Col = Prg.MyClipboard.GetData("conDimensionsEditor")

        ' If nothing was copied under this key, the form is left unchanged.
        If IsNothing(Col) = False Then
            tLength.Text = Col.Item("Length")
            tWidth.Text = Col.Item("Width")
            tHeight.Text = Col.Item("Height")
            tWeight.Text = Col.Item("Weight")
            If Col.Item("IsMetric") Then
                rMetric.Checked = True
            Else
                rImperial.Checked = True
            End If
        End If

    End Sub
End Class
