' Shows one deposit's amount, note and two invoice numbers for editing, and reports the result to
' the host through events instead of saving anything itself. On load the item's values fill the
' text boxes. OK compares each box with the item and sends only the changed fields, while Cancel
' sends just the item's WorkUID. Copy and Paste move the amount and note through the program
' clipboard under this control's name.
Imports DBClasses.DBClasses
Imports DBClasses.Tools
Imports DBClasses.ProgramData

Public Class conDepositEditor

    ''' <summary>
    ''' Set by the constructor and read by Load, OK and Cancel.
    ''' </summary>
    Private ItemToEdit As DBClasses.DepositClass
    Public Event EditCanceled(TempWorkUID)
    Public Event EditOK(TempWorkUID As Long, TempList As Object)

    Sub New(Optional ByRef TempItemToEdit As DBClasses.DepositClass = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit

    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        tAmount.Text = ItemToEdit.Amount.ToString
        tNote.Text = ItemToEdit.Note.ToString
        tInvoiceNumberEmitted.Text = ItemToEdit.InvoiceNumberEmitted
        tInvoiceNumberUsed.Text = ItemToEdit.InvoiceNumberUsed
    End Sub
    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        ' Flat list of pairs: "=" plus the field's short property name, then the new value as
        ' text. It stays empty when nothing changed.
        Dim TempUpdateRule As New List(Of String)
        Dim TempListOfShortProperties As Collection = Nothing
        Dim NewAmount As Decimal

        TempListOfShortProperties = GetShortProperties(ItemToEdit)

        NewAmount = New Decimal
        ' Val reads only the leading number and only a period as decimal point, so "12.5 EUR"
        ' gives 12.5 and "1,5" gives 1.
        NewAmount = Val(tAmount.Text)
        If ItemToEdit.Amount <> NewAmount Then
            TempUpdateRule.Add("=" & TempListOfShortProperties("Amount").ToString)
            TempUpdateRule.Add(NewAmount.ToString)
        End If
        If ItemToEdit.Note <> tNote.Text Then
            TempUpdateRule.Add("=" & TempListOfShortProperties("Note").ToString)
            TempUpdateRule.Add(tNote.Text)
        End If
        If ItemToEdit.InvoiceNumberEmitted <> tInvoiceNumberEmitted.Text Then
            TempUpdateRule.Add("=" & TempListOfShortProperties("InvoiceNumberEmitted").ToString)
            TempUpdateRule.Add(tInvoiceNumberEmitted.Text)
        End If
        If ItemToEdit.InvoiceNumberUsed <> tInvoiceNumberUsed.Text Then
            TempUpdateRule.Add("=" & TempListOfShortProperties("InvoiceNumberUsed").ToString)
            TempUpdateRule.Add(tInvoiceNumberUsed.Text)
        End If

        ' WorkUID tells the host which item the update list belongs to.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempUpdateRule)

    End Sub
    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click
        Dim TemppClipboard = New Collection

        ' Invoice numbers are not copied, and these keys must match those read in bPaste_Click.
        TemppClipboard.Add(tAmount.Text, "Amount")
        TemppClipboard.Add(tNote.Text, "Note")

        Prg.MyClipboard.SetData(TemppClipboard, Me.Name)

    End Sub
    Private Sub bPaste_Click(sender As System.Object, e As System.EventArgs) Handles bPaste.Click

        Dim TemppClipboard As Collection = Nothing

        TemppClipboard = Prg.MyClipboard.GetData(Me.Name)

        ' The boxes stay unchanged when the clipboard returns Nothing for this control's name.
        If Not IsNothing(TemppClipboard) Then
            tAmount.Text = TemppClipboard("Amount")
            tNote.Text = TemppClipboard("Note")
        End If

    End Sub

End Class
