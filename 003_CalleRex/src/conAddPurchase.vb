''' <summary>
''' The Add Purchase page of conPurchases. ClearData empties it for a new purchase each time its
''' flow button is clicked. Only the members its callers use are here.
''' </summary>
Public Class conAddPurchase
    Inherits UserControl
    Private lAddPurchase As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Controls.Add(lAddPurchase)
    End Sub

    Public Sub Initialise()
        lAddPurchase.Text = Prg.Language.Translate("Add Purchase")
    End Sub

    Public Sub ClearData()
        Initialise()
    End Sub
End Class
