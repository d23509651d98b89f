''' <summary>
''' One name and amount line (the invoice's tax lines): Enter in either box raises EnterKeyPressed.
''' The labels hold the same text as the boxes.
''' </summary>
Public Class NameValueItemControl
    Inherits UserControl
    Public WithEvents tDescription As New TextBox With {.Dock = DockStyle.Fill}
    Public WithEvents tAmount As New TextBox With {.Dock = DockStyle.Right, .Width = 90, .TextAlign = HorizontalAlignment.Right}
    Public lDescription As New Label With {.Visible = False}
    Public lAmount As New Label With {.Visible = False}
    Public Event EnterKeyPressed()

    Public Sub New()
        Height = tDescription.Height
        Controls.Add(tDescription)
        Controls.Add(tAmount)
    End Sub

    Private Sub Text_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tDescription.TextChanged, tAmount.TextChanged
        lDescription.Text = tDescription.Text
        lAmount.Text = tAmount.Text
    End Sub

    Private Sub Text_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tDescription.KeyUp, tAmount.KeyUp
        If e.KeyCode = Keys.Enter Then
            RaiseEvent EnterKeyPressed()
        End If
    End Sub
End Class
