Imports DBClasses
''' <summary>
''' The Add Purchase page of conPurchases: the purchase editor on a new purchase. OK sends it to
''' the database, which gives it its ID; the page then starts again on a new purchase, as it does
''' each time its flow button is clicked (ClearData).
''' </summary>
Public Class conAddPurchase
    Inherits UserControl
    Private WithEvents PurchaseEditor As conPurchaseEditor = Nothing

    Public Sub Initialise()
        If IsNothing(PurchaseEditor) Then ClearData()
    End Sub

    Public Sub ClearData()
        If Not IsNothing(PurchaseEditor) Then PurchaseEditor.Dispose()
        PurchaseEditor = New conPurchaseEditor(New PurchaseClass With {.InvoiceDate = Today})
        PurchaseEditor.Dock = DockStyle.Fill
        Prg.Language.TranslateControls(PurchaseEditor)
        Controls.Add(PurchaseEditor)
    End Sub

    ''' <summary>
    ''' The new purchase gets a WorkUID of its own, so that the event telling of it reaches no
    ''' monitor of another object.
    ''' </summary>
    Private Sub PurchaseEditor_EditOK(ByVal TempWorkUID As Long, ByVal TempPurchase As Object) Handles PurchaseEditor.EditOK
        TempPurchase.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        Prg.DB.ModifyObject(TempPurchase.WorkUID, TempPurchase, "Purchases")
        ClearData()
    End Sub

    Private Sub PurchaseEditor_EditCanceled(ByVal TempWorkUID As Object) Handles PurchaseEditor.EditCanceled
        ClearData()
    End Sub
End Class
