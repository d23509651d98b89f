''' <summary>
''' Edits the amount and note of the deposit stored under the "Deposit" key of the collection given
''' to the constructor. Load fills the text boxes, OK writes them back and raises EditOK with the
''' collection, and Cancel raises EditCanceled.
''' </summary>
Public Class conPOSDepositEditor
    Dim ItemToEdit As Collection = Nothing
    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Dim Deposit As DBClasses.DepositClass = Nothing

    Public Sub New(Optional ByRef TempItemToEdit As Object = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ModGeneral.Prg.SetCulture()
        ModGeneral.Prg.Language.TranslateForm(Me)

        ItemToEdit = TempItemToEdit
        Deposit = New DBClasses.DepositClass
        If IsNothing(ItemToEdit) = False Then
            Deposit = ItemToEdit("Deposit")
            If IsNothing(Deposit) = True Then Deposit = New DBClasses.DepositClass
        End If
    End Sub

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        tAmount.Text = Deposit.Amount.ToString
        tNote.Text = Deposit.Note.ToString
    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        ' Val takes the leading number and ignores the rest, so "12.5abc" gives 12.5 and empty
        ' text gives 0.
        Deposit.Amount = Val(tAmount.Text)
        Deposit.Note = tNote.Text

        ' Collection.Add rejects a key that is already present, so the old entry is removed first.
        ItemToEdit.Remove("Deposit")
        ItemToEdit.Add(Deposit, "Deposit")

        RaiseEvent EditOK(0, ItemToEdit)
    End Sub
    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit)
    End Sub
End Class
