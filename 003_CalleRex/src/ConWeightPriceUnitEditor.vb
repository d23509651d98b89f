' Shows a weight-price unit's Name, Price, RoundToClosest and Note in text boxes and reports edits
' to the host through events. OK raises EditOK with the item's WorkUID and entries for changed
' fields only, while Cancel raises EditCanceled. Copy and Paste move the four box values through a
' shared clipboard keyed by this control's name.
Imports DBClasses
Imports DBClasses.DBClasses


Public Class conWeightPriceUnitEditor

    Private ItemToEdit As WeightPriceUnitClass

    Public Sub New(Optional ByRef TempItemToEdit As WeightPriceUnitClass = Nothing)
        MyBase.New()
        InitializeComponent()
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tName.Text = ItemToEdit.Name.ToString
        tPrice.Text = ItemToEdit.Price.ToString
        tRoundTo.Text = ItemToEdit.RoundToClosest.ToString
        tNote.Text = ItemToEdit.Note.ToString
    End Sub


#Region "events"

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' Entries come in pairs: "=" plus the field's key taken from the collection, then the new
        ' text. Unchanged fields add nothing, so an unedited form raises EditOK with an empty
        ' list.
        Dim lTempList As New List(Of String)
        Dim aCollection As Collection = Nothing
        aCollection = GetShortProperties(ItemToEdit)

        If ItemToEdit.Name <> tName.Text Then
            lTempList.Add("=" & aCollection.Item("Name").ToString)
            lTempList.Add(tName.Text)
        End If

        Dim lTempPrice As Decimal = New Decimal
        ' Val reads only the leading number and takes a period as the decimal separator, so "3.50"
        ' gives 3.5 and "abc" gives 0. The raw text, not this parsed value, is what goes into the
        ' list.
        lTempPrice = Val(tPrice.Text)
        If ItemToEdit.Price <> lTempPrice Then
            lTempList.Add("=" & aCollection.Item("Price").ToString)
            lTempList.Add(tPrice.Text)
        End If

        Dim lTempRoundToClosest As Decimal = New Decimal
        lTempRoundToClosest = Val(tRoundTo.Text)
        If ItemToEdit.RoundToClosest <> lTempRoundToClosest Then
            lTempList.Add("=" & aCollection.Item("RoundToClosest").ToString)
            lTempList.Add(tRoundTo.Text)
        End If

        If ItemToEdit.Note <> tNote.Text Then
            lTempList.Add("=" & aCollection.Item("Note").ToString)
            lTempList.Add(tNote.Text)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, lTempList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Private Sub bCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCopy.Click
        Dim tempCol As New Collection
        With tempCol
            .Add(tName.Text, "Name")
            .Add(tPrice.Text, "Price")
            .Add(tRoundTo.Text, "RoundToClosest")
            .Add(tNote.Text, "Note")
        End With
        ' Storing under Me.Name lets Paste on a control with the same name get this Collection
        ' back.
        Prg.MyClipboard.SetData(tempCol, Me.Name)
    End Sub

    Private Sub bPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPaste.Click
        Dim tempCol As Collection = Nothing
        tempCol = Prg.MyClipboard.GetData(Me.Name)
        ' Nothing means no copy is stored under this name. The keys read below must match those
        ' written in bCopy_Click.
        If IsNothing(tempCol) = False Then

            tName.Text = tempCol.Item("Name")
            tPrice.Text = tempCol.Item("Price")
            tRoundTo.Text = tempCol.Item("RoundToClosest")
            tNote.Text = tempCol.Item("Note")
        End If

    End Sub

#End Region

End Class
