''' <summary>
''' A panel that covers a control while it loads or waits for the database.
''' </summary>
Public Class conWaitPanel
    Inherits UserControl
    Private lWait As New Label

    Public Sub New()
        BackgroundImage = My.Resources.Gradient
        BackgroundImageLayout = ImageLayout.Stretch
        lWait.Dock = DockStyle.Fill
        lWait.BackColor = Color.Transparent
        lWait.TextAlign = ContentAlignment.MiddleCenter
        lWait.Font = New Font("Arial", 12.0!)
        lWait.Text = Prg.Language.Translate("Please wait...")
        Controls.Add(lWait)
    End Sub
End Class
