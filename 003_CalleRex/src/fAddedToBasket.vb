''' <summary>
''' Tells for a moment that an item went to the basket, then closes itself.
''' </summary>
Public Class fAddedToBasket
    Inherits Form
    Private WithEvents timerUnload As New Timer With {.Interval = 1000}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        TopMost = True
        Size = New Size(220, 60)
        Controls.Add(New Label With {.Text = Prg.Language.Translate("Added to basket"), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 12.0!)})
        timerUnload.Enabled = True
    End Sub

    Private Sub timerUnload_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timerUnload.Tick
        timerUnload.Enabled = False
        Close()
    End Sub
End Class
